<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmSetting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PBase = New System.Windows.Forms.Panel
        Me.GBGrid = New System.Windows.Forms.GroupBox
        Me.LblColumns = New System.Windows.Forms.Label
        Me.CBColumns = New System.Windows.Forms.ComboBox
        Me.LblRows = New System.Windows.Forms.Label
        Me.CBRows = New System.Windows.Forms.ComboBox
        Me.LblGridNote = New System.Windows.Forms.Label
        Me.GbUpdate = New System.Windows.Forms.GroupBox
        Me.LblSampling = New System.Windows.Forms.Label
        Me.TBSec = New System.Windows.Forms.TextBox
        Me.LblSec = New System.Windows.Forms.Label
        Me.GBSave = New System.Windows.Forms.GroupBox
        Me.CbImgSave = New System.Windows.Forms.CheckBox
        Me.LblFormat = New System.Windows.Forms.Label
        Me.CBFormat = New System.Windows.Forms.ComboBox
        Me.LblSaveCommon = New System.Windows.Forms.Label
        Me.TbSaveCommon = New System.Windows.Forms.TextBox
        Me.LblDocCommon = New System.Windows.Forms.Label
        Me.TbDocCommon = New System.Windows.Forms.TextBox
        Me.GBMail = New System.Windows.Forms.GroupBox
        Me.CbMailUse = New System.Windows.Forms.CheckBox
        Me.LblMailSmtp = New System.Windows.Forms.Label
        Me.TbMailSmtp = New System.Windows.Forms.TextBox
        Me.LblMailSubject = New System.Windows.Forms.Label
        Me.TbMailSubject = New System.Windows.Forms.TextBox
        Me.LblMailFrom = New System.Windows.Forms.Label
        Me.TbMailFrom = New System.Windows.Forms.TextBox
        Me.LblMailTo = New System.Windows.Forms.Label
        Me.TbMailTo = New System.Windows.Forms.TextBox
        Me.LblMailCc = New System.Windows.Forms.Label
        Me.TbMailCc = New System.Windows.Forms.TextBox
        Me.LblMailBcc = New System.Windows.Forms.Label
        Me.TbMailBcc = New System.Windows.Forms.TextBox
        Me.LblMailUser = New System.Windows.Forms.Label
        Me.TbMailUser = New System.Windows.Forms.TextBox
        Me.TbMailPassword = New System.Windows.Forms.TextBox
        Me.GBFtp = New System.Windows.Forms.GroupBox
        Me.CbFtpUse = New System.Windows.Forms.CheckBox
        Me.CbFtpPasv = New System.Windows.Forms.CheckBox
        Me.LblFtpServer = New System.Windows.Forms.Label
        Me.TbFtpServer = New System.Windows.Forms.TextBox
        Me.LblFtpDir = New System.Windows.Forms.Label
        Me.TbFtpDir = New System.Windows.Forms.TextBox
        Me.LblFtpUser = New System.Windows.Forms.Label
        Me.TbFtpUser = New System.Windows.Forms.TextBox
        Me.LblFtpPw = New System.Windows.Forms.Label
        Me.TbFtpPw = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.PBase.SuspendLayout()
        Me.GBGrid.SuspendLayout()
        Me.GbUpdate.SuspendLayout()
        Me.GBSave.SuspendLayout()
        Me.GBMail.SuspendLayout()
        Me.GBFtp.SuspendLayout()
        Me.SuspendLayout()
        '
        'PBase
        '
        Me.PBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBase.Controls.Add(Me.GBGrid)
        Me.PBase.Controls.Add(Me.GbUpdate)
        Me.PBase.Controls.Add(Me.GBSave)
        Me.PBase.Controls.Add(Me.GBMail)
        Me.PBase.Controls.Add(Me.GBFtp)
        Me.PBase.Location = New System.Drawing.Point(14, 18)
        Me.PBase.Name = "PBase"
        Me.PBase.Size = New System.Drawing.Size(577, 540)
        Me.PBase.TabIndex = 2
        '
        'GBGrid
        '
        Me.GBGrid.Controls.Add(Me.LblColumns)
        Me.GBGrid.Controls.Add(Me.CBColumns)
        Me.GBGrid.Controls.Add(Me.LblRows)
        Me.GBGrid.Controls.Add(Me.CBRows)
        Me.GBGrid.Controls.Add(Me.LblGridNote)
        Me.GBGrid.Location = New System.Drawing.Point(10, 8)
        Me.GBGrid.Name = "GBGrid"
        Me.GBGrid.Size = New System.Drawing.Size(555, 56)
        Me.GBGrid.TabIndex = 0
        Me.GBGrid.TabStop = False
        Me.GBGrid.Text = "画面構成"
        '
        'LblColumns
        '
        Me.LblColumns.AutoSize = True
        Me.LblColumns.Location = New System.Drawing.Point(20, 24)
        Me.LblColumns.Name = "LblColumns"
        Me.LblColumns.TabIndex = 0
        Me.LblColumns.Text = "列数"
        '
        'CBColumns
        '
        Me.CBColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBColumns.Location = New System.Drawing.Point(60, 20)
        Me.CBColumns.Name = "CBColumns"
        Me.CBColumns.Size = New System.Drawing.Size(60, 25)
        Me.CBColumns.TabIndex = 1
        '
        'LblRows
        '
        Me.LblRows.AutoSize = True
        Me.LblRows.Location = New System.Drawing.Point(150, 24)
        Me.LblRows.Name = "LblRows"
        Me.LblRows.TabIndex = 2
        Me.LblRows.Text = "行数"
        '
        'CBRows
        '
        Me.CBRows.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRows.Location = New System.Drawing.Point(190, 20)
        Me.CBRows.Name = "CBRows"
        Me.CBRows.Size = New System.Drawing.Size(60, 25)
        Me.CBRows.TabIndex = 3
        '
        'LblGridNote
        '
        Me.LblGridNote.AutoSize = True
        Me.LblGridNote.Location = New System.Drawing.Point(270, 24)
        Me.LblGridNote.Name = "LblGridNote"
        Me.LblGridNote.TabIndex = 4
        Me.LblGridNote.Text = "(1～16)"
        '
        'GbUpdate
        '
        Me.GbUpdate.Controls.Add(Me.LblSampling)
        Me.GbUpdate.Controls.Add(Me.TBSec)
        Me.GbUpdate.Controls.Add(Me.LblSec)
        Me.GbUpdate.Location = New System.Drawing.Point(10, 70)
        Me.GbUpdate.Name = "GbUpdate"
        Me.GbUpdate.Size = New System.Drawing.Size(555, 56)
        Me.GbUpdate.TabIndex = 1
        Me.GbUpdate.TabStop = False
        Me.GbUpdate.Text = "更新時間間隔"
        '
        'LblSampling
        '
        Me.LblSampling.AutoSize = True
        Me.LblSampling.Location = New System.Drawing.Point(20, 24)
        Me.LblSampling.Name = "LblSampling"
        Me.LblSampling.TabIndex = 0
        Me.LblSampling.Text = "更新間隔"
        '
        'TBSec
        '
        Me.TBSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TBSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBSec.Location = New System.Drawing.Point(90, 20)
        Me.TBSec.Name = "TBSec"
        Me.TBSec.Size = New System.Drawing.Size(63, 25)
        Me.TBSec.TabIndex = 1
        '
        'LblSec
        '
        Me.LblSec.AutoSize = True
        Me.LblSec.Location = New System.Drawing.Point(158, 24)
        Me.LblSec.Name = "LblSec"
        Me.LblSec.TabIndex = 2
        Me.LblSec.Text = "分 > 0"
        '
        'GBSave
        '
        Me.GBSave.Controls.Add(Me.CbImgSave)
        Me.GBSave.Controls.Add(Me.LblFormat)
        Me.GBSave.Controls.Add(Me.CBFormat)
        Me.GBSave.Controls.Add(Me.LblSaveCommon)
        Me.GBSave.Controls.Add(Me.TbSaveCommon)
        Me.GBSave.Controls.Add(Me.LblDocCommon)
        Me.GBSave.Controls.Add(Me.TbDocCommon)
        Me.GBSave.Location = New System.Drawing.Point(10, 132)
        Me.GBSave.Name = "GBSave"
        Me.GBSave.Size = New System.Drawing.Size(555, 118)
        Me.GBSave.TabIndex = 2
        Me.GBSave.TabStop = False
        Me.GBSave.Text = "イメージ保存"
        '
        'CbImgSave
        '
        Me.CbImgSave.AutoSize = True
        Me.CbImgSave.Location = New System.Drawing.Point(20, 22)
        Me.CbImgSave.Name = "CbImgSave"
        Me.CbImgSave.TabIndex = 0
        Me.CbImgSave.Text = "イメージを保存する"
        Me.CbImgSave.UseVisualStyleBackColor = True
        '
        'LblFormat
        '
        Me.LblFormat.AutoSize = True
        Me.LblFormat.Location = New System.Drawing.Point(300, 24)
        Me.LblFormat.Name = "LblFormat"
        Me.LblFormat.TabIndex = 1
        Me.LblFormat.Text = "形式"
        '
        'CBFormat
        '
        Me.CBFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFormat.Location = New System.Drawing.Point(350, 20)
        Me.CBFormat.Name = "CBFormat"
        Me.CBFormat.Size = New System.Drawing.Size(90, 25)
        Me.CBFormat.TabIndex = 2
        '
        'LblSaveCommon
        '
        Me.LblSaveCommon.AutoSize = True
        Me.LblSaveCommon.Location = New System.Drawing.Point(20, 54)
        Me.LblSaveCommon.Name = "LblSaveCommon"
        Me.LblSaveCommon.TabIndex = 3
        Me.LblSaveCommon.Text = "画像"
        '
        'TbSaveCommon
        '
        Me.TbSaveCommon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbSaveCommon.Location = New System.Drawing.Point(90, 50)
        Me.TbSaveCommon.Name = "TbSaveCommon"
        Me.TbSaveCommon.Size = New System.Drawing.Size(440, 25)
        Me.TbSaveCommon.TabIndex = 4
        '
        'LblDocCommon
        '
        Me.LblDocCommon.AutoSize = True
        Me.LblDocCommon.Location = New System.Drawing.Point(20, 86)
        Me.LblDocCommon.Name = "LblDocCommon"
        Me.LblDocCommon.TabIndex = 5
        Me.LblDocCommon.Text = "HTML"
        '
        'TbDocCommon
        '
        Me.TbDocCommon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbDocCommon.Location = New System.Drawing.Point(90, 82)
        Me.TbDocCommon.Name = "TbDocCommon"
        Me.TbDocCommon.Size = New System.Drawing.Size(440, 25)
        Me.TbDocCommon.TabIndex = 6
        '
        'GBMail
        '
        Me.GBMail.Controls.Add(Me.CbMailUse)
        Me.GBMail.Controls.Add(Me.LblMailSmtp)
        Me.GBMail.Controls.Add(Me.TbMailSmtp)
        Me.GBMail.Controls.Add(Me.LblMailSubject)
        Me.GBMail.Controls.Add(Me.TbMailSubject)
        Me.GBMail.Controls.Add(Me.LblMailFrom)
        Me.GBMail.Controls.Add(Me.TbMailFrom)
        Me.GBMail.Controls.Add(Me.LblMailTo)
        Me.GBMail.Controls.Add(Me.TbMailTo)
        Me.GBMail.Controls.Add(Me.LblMailCc)
        Me.GBMail.Controls.Add(Me.TbMailCc)
        Me.GBMail.Controls.Add(Me.LblMailBcc)
        Me.GBMail.Controls.Add(Me.TbMailBcc)
        Me.GBMail.Controls.Add(Me.LblMailUser)
        Me.GBMail.Controls.Add(Me.TbMailUser)
        Me.GBMail.Controls.Add(Me.TbMailPassword)
        Me.GBMail.Location = New System.Drawing.Point(10, 256)
        Me.GBMail.Name = "GBMail"
        Me.GBMail.Size = New System.Drawing.Size(555, 152)
        Me.GBMail.TabIndex = 3
        Me.GBMail.TabStop = False
        Me.GBMail.Text = "メール"
        '
        'CbMailUse
        '
        Me.CbMailUse.AutoSize = True
        Me.CbMailUse.Location = New System.Drawing.Point(20, 22)
        Me.CbMailUse.Name = "CbMailUse"
        Me.CbMailUse.TabIndex = 0
        Me.CbMailUse.Text = "変更時にメールを送信する"
        Me.CbMailUse.UseVisualStyleBackColor = True
        '
        'LblMailSmtp
        '
        Me.LblMailSmtp.AutoSize = True
        Me.LblMailSmtp.Location = New System.Drawing.Point(20, 54)
        Me.LblMailSmtp.Name = "LblMailSmtp"
        Me.LblMailSmtp.TabIndex = 1
        Me.LblMailSmtp.Text = "SMTP"
        '
        'TbMailSmtp
        '
        Me.TbMailSmtp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailSmtp.Location = New System.Drawing.Point(90, 50)
        Me.TbMailSmtp.Name = "TbMailSmtp"
        Me.TbMailSmtp.Size = New System.Drawing.Size(180, 25)
        Me.TbMailSmtp.TabIndex = 2
        '
        'LblMailSubject
        '
        Me.LblMailSubject.AutoSize = True
        Me.LblMailSubject.Location = New System.Drawing.Point(290, 54)
        Me.LblMailSubject.Name = "LblMailSubject"
        Me.LblMailSubject.TabIndex = 3
        Me.LblMailSubject.Text = "件名"
        '
        'TbMailSubject
        '
        Me.TbMailSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailSubject.Location = New System.Drawing.Point(350, 50)
        Me.TbMailSubject.Name = "TbMailSubject"
        Me.TbMailSubject.Size = New System.Drawing.Size(180, 25)
        Me.TbMailSubject.TabIndex = 4
        '
        'LblMailFrom
        '
        Me.LblMailFrom.AutoSize = True
        Me.LblMailFrom.Location = New System.Drawing.Point(20, 86)
        Me.LblMailFrom.Name = "LblMailFrom"
        Me.LblMailFrom.TabIndex = 5
        Me.LblMailFrom.Text = "差出人"
        '
        'TbMailFrom
        '
        Me.TbMailFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailFrom.Location = New System.Drawing.Point(90, 82)
        Me.TbMailFrom.Name = "TbMailFrom"
        Me.TbMailFrom.Size = New System.Drawing.Size(180, 25)
        Me.TbMailFrom.TabIndex = 6
        '
        'LblMailTo
        '
        Me.LblMailTo.AutoSize = True
        Me.LblMailTo.Location = New System.Drawing.Point(290, 86)
        Me.LblMailTo.Name = "LblMailTo"
        Me.LblMailTo.TabIndex = 7
        Me.LblMailTo.Text = "宛先"
        '
        'TbMailTo
        '
        Me.TbMailTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailTo.Location = New System.Drawing.Point(350, 82)
        Me.TbMailTo.Name = "TbMailTo"
        Me.TbMailTo.Size = New System.Drawing.Size(180, 25)
        Me.TbMailTo.TabIndex = 8
        '
        'LblMailCc
        '
        Me.LblMailCc.AutoSize = True
        Me.LblMailCc.Location = New System.Drawing.Point(20, 118)
        Me.LblMailCc.Name = "LblMailCc"
        Me.LblMailCc.TabIndex = 9
        Me.LblMailCc.Text = "CC"
        '
        'TbMailCc
        '
        Me.TbMailCc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailCc.Location = New System.Drawing.Point(90, 114)
        Me.TbMailCc.Name = "TbMailCc"
        Me.TbMailCc.Size = New System.Drawing.Size(80, 25)
        Me.TbMailCc.TabIndex = 10
        '
        'LblMailBcc
        '
        Me.LblMailBcc.AutoSize = True
        Me.LblMailBcc.Location = New System.Drawing.Point(180, 118)
        Me.LblMailBcc.Name = "LblMailBcc"
        Me.LblMailBcc.TabIndex = 11
        Me.LblMailBcc.Text = "BCC"
        '
        'TbMailBcc
        '
        Me.TbMailBcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailBcc.Location = New System.Drawing.Point(215, 114)
        Me.TbMailBcc.Name = "TbMailBcc"
        Me.TbMailBcc.Size = New System.Drawing.Size(55, 25)
        Me.TbMailBcc.TabIndex = 12
        '
        'LblMailUser
        '
        Me.LblMailUser.AutoSize = True
        Me.LblMailUser.Location = New System.Drawing.Point(290, 118)
        Me.LblMailUser.Name = "LblMailUser"
        Me.LblMailUser.TabIndex = 13
        Me.LblMailUser.Text = "ユーザー"
        '
        'TbMailUser
        '
        Me.TbMailUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailUser.Location = New System.Drawing.Point(350, 114)
        Me.TbMailUser.Name = "TbMailUser"
        Me.TbMailUser.Size = New System.Drawing.Size(80, 25)
        Me.TbMailUser.TabIndex = 14
        '
        'TbMailPassword
        '
        Me.TbMailPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbMailPassword.UseSystemPasswordChar = True
        Me.TbMailPassword.Location = New System.Drawing.Point(440, 114)
        Me.TbMailPassword.Name = "TbMailPassword"
        Me.TbMailPassword.Size = New System.Drawing.Size(90, 25)
        Me.TbMailPassword.TabIndex = 15
        '
        'GBFtp
        '
        Me.GBFtp.Controls.Add(Me.CbFtpUse)
        Me.GBFtp.Controls.Add(Me.CbFtpPasv)
        Me.GBFtp.Controls.Add(Me.LblFtpServer)
        Me.GBFtp.Controls.Add(Me.TbFtpServer)
        Me.GBFtp.Controls.Add(Me.LblFtpDir)
        Me.GBFtp.Controls.Add(Me.TbFtpDir)
        Me.GBFtp.Controls.Add(Me.LblFtpUser)
        Me.GBFtp.Controls.Add(Me.TbFtpUser)
        Me.GBFtp.Controls.Add(Me.LblFtpPw)
        Me.GBFtp.Controls.Add(Me.TbFtpPw)
        Me.GBFtp.Location = New System.Drawing.Point(10, 414)
        Me.GBFtp.Name = "GBFtp"
        Me.GBFtp.Size = New System.Drawing.Size(555, 118)
        Me.GBFtp.TabIndex = 4
        Me.GBFtp.TabStop = False
        Me.GBFtp.Text = "FTP"
        '
        'CbFtpUse
        '
        Me.CbFtpUse.AutoSize = True
        Me.CbFtpUse.Location = New System.Drawing.Point(20, 22)
        Me.CbFtpUse.Name = "CbFtpUse"
        Me.CbFtpUse.TabIndex = 0
        Me.CbFtpUse.Text = "変更時にFTPで転送する"
        Me.CbFtpUse.UseVisualStyleBackColor = True
        '
        'CbFtpPasv
        '
        Me.CbFtpPasv.AutoSize = True
        Me.CbFtpPasv.Location = New System.Drawing.Point(290, 22)
        Me.CbFtpPasv.Name = "CbFtpPasv"
        Me.CbFtpPasv.TabIndex = 1
        Me.CbFtpPasv.Text = "パッシブモード"
        Me.CbFtpPasv.UseVisualStyleBackColor = True
        '
        'LblFtpServer
        '
        Me.LblFtpServer.AutoSize = True
        Me.LblFtpServer.Location = New System.Drawing.Point(20, 54)
        Me.LblFtpServer.Name = "LblFtpServer"
        Me.LblFtpServer.TabIndex = 2
        Me.LblFtpServer.Text = "サーバー"
        '
        'TbFtpServer
        '
        Me.TbFtpServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbFtpServer.Location = New System.Drawing.Point(90, 50)
        Me.TbFtpServer.Name = "TbFtpServer"
        Me.TbFtpServer.Size = New System.Drawing.Size(180, 25)
        Me.TbFtpServer.TabIndex = 3
        '
        'LblFtpDir
        '
        Me.LblFtpDir.AutoSize = True
        Me.LblFtpDir.Location = New System.Drawing.Point(290, 54)
        Me.LblFtpDir.Name = "LblFtpDir"
        Me.LblFtpDir.TabIndex = 4
        Me.LblFtpDir.Text = "フォルダ"
        '
        'TbFtpDir
        '
        Me.TbFtpDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbFtpDir.Location = New System.Drawing.Point(350, 50)
        Me.TbFtpDir.Name = "TbFtpDir"
        Me.TbFtpDir.Size = New System.Drawing.Size(180, 25)
        Me.TbFtpDir.TabIndex = 5
        '
        'LblFtpUser
        '
        Me.LblFtpUser.AutoSize = True
        Me.LblFtpUser.Location = New System.Drawing.Point(20, 86)
        Me.LblFtpUser.Name = "LblFtpUser"
        Me.LblFtpUser.TabIndex = 6
        Me.LblFtpUser.Text = "ユーザー"
        '
        'TbFtpUser
        '
        Me.TbFtpUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbFtpUser.Location = New System.Drawing.Point(90, 82)
        Me.TbFtpUser.Name = "TbFtpUser"
        Me.TbFtpUser.Size = New System.Drawing.Size(180, 25)
        Me.TbFtpUser.TabIndex = 7
        '
        'LblFtpPw
        '
        Me.LblFtpPw.AutoSize = True
        Me.LblFtpPw.Location = New System.Drawing.Point(290, 86)
        Me.LblFtpPw.Name = "LblFtpPw"
        Me.LblFtpPw.TabIndex = 8
        Me.LblFtpPw.Text = "パスワード"
        '
        'TbFtpPw
        '
        Me.TbFtpPw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbFtpPw.UseSystemPasswordChar = True
        Me.TbFtpPw.Location = New System.Drawing.Point(350, 82)
        Me.TbFtpPw.Name = "TbFtpPw"
        Me.TbFtpPw.Size = New System.Drawing.Size(180, 25)
        Me.TbFtpPw.TabIndex = 9
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(158, 578)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(87, 26)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(350, 578)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(87, 26)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FmSetting
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(603, 622)
        Me.Controls.Add(Me.PBase)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmSetting"
        Me.ShowInTaskbar = False
        Me.Text = "プロパティ"
        Me.PBase.ResumeLayout(False)
        Me.GBGrid.ResumeLayout(False)
        Me.GBGrid.PerformLayout()
        Me.GbUpdate.ResumeLayout(False)
        Me.GbUpdate.PerformLayout()
        Me.GBSave.ResumeLayout(False)
        Me.GBSave.PerformLayout()
        Me.GBMail.ResumeLayout(False)
        Me.GBMail.PerformLayout()
        Me.GBFtp.ResumeLayout(False)
        Me.GBFtp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PBase As System.Windows.Forms.Panel
    Friend WithEvents GBGrid As System.Windows.Forms.GroupBox
    Friend WithEvents LblColumns As System.Windows.Forms.Label
    Friend WithEvents CBColumns As System.Windows.Forms.ComboBox
    Friend WithEvents LblRows As System.Windows.Forms.Label
    Friend WithEvents CBRows As System.Windows.Forms.ComboBox
    Friend WithEvents LblGridNote As System.Windows.Forms.Label
    Friend WithEvents GbUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents LblSampling As System.Windows.Forms.Label
    Friend WithEvents TBSec As System.Windows.Forms.TextBox
    Friend WithEvents LblSec As System.Windows.Forms.Label
    Friend WithEvents GBSave As System.Windows.Forms.GroupBox
    Friend WithEvents CbImgSave As System.Windows.Forms.CheckBox
    Friend WithEvents LblFormat As System.Windows.Forms.Label
    Friend WithEvents CBFormat As System.Windows.Forms.ComboBox
    Friend WithEvents LblSaveCommon As System.Windows.Forms.Label
    Friend WithEvents TbSaveCommon As System.Windows.Forms.TextBox
    Friend WithEvents LblDocCommon As System.Windows.Forms.Label
    Friend WithEvents TbDocCommon As System.Windows.Forms.TextBox
    Friend WithEvents GBMail As System.Windows.Forms.GroupBox
    Friend WithEvents CbMailUse As System.Windows.Forms.CheckBox
    Friend WithEvents LblMailSmtp As System.Windows.Forms.Label
    Friend WithEvents TbMailSmtp As System.Windows.Forms.TextBox
    Friend WithEvents LblMailSubject As System.Windows.Forms.Label
    Friend WithEvents TbMailSubject As System.Windows.Forms.TextBox
    Friend WithEvents LblMailFrom As System.Windows.Forms.Label
    Friend WithEvents TbMailFrom As System.Windows.Forms.TextBox
    Friend WithEvents LblMailTo As System.Windows.Forms.Label
    Friend WithEvents TbMailTo As System.Windows.Forms.TextBox
    Friend WithEvents LblMailCc As System.Windows.Forms.Label
    Friend WithEvents TbMailCc As System.Windows.Forms.TextBox
    Friend WithEvents LblMailBcc As System.Windows.Forms.Label
    Friend WithEvents TbMailBcc As System.Windows.Forms.TextBox
    Friend WithEvents LblMailUser As System.Windows.Forms.Label
    Friend WithEvents TbMailUser As System.Windows.Forms.TextBox
    Friend WithEvents TbMailPassword As System.Windows.Forms.TextBox
    Friend WithEvents GBFtp As System.Windows.Forms.GroupBox
    Friend WithEvents CbFtpUse As System.Windows.Forms.CheckBox
    Friend WithEvents CbFtpPasv As System.Windows.Forms.CheckBox
    Friend WithEvents LblFtpServer As System.Windows.Forms.Label
    Friend WithEvents TbFtpServer As System.Windows.Forms.TextBox
    Friend WithEvents LblFtpDir As System.Windows.Forms.Label
    Friend WithEvents TbFtpDir As System.Windows.Forms.TextBox
    Friend WithEvents LblFtpUser As System.Windows.Forms.Label
    Friend WithEvents TbFtpUser As System.Windows.Forms.TextBox
    Friend WithEvents LblFtpPw As System.Windows.Forms.Label
    Friend WithEvents TbFtpPw As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
