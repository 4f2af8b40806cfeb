<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmImgSetting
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
        Me.GbUpdate = New System.Windows.Forms.GroupBox
        Me.TBSec = New System.Windows.Forms.TextBox
        Me.LblSampling = New System.Windows.Forms.Label
        Me.LblSec = New System.Windows.Forms.Label
        Me.CbUpdate = New System.Windows.Forms.CheckBox
        Me.GBType = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblNote1 = New System.Windows.Forms.Label
        Me.LblNote2 = New System.Windows.Forms.Label
        Me.RbType2 = New System.Windows.Forms.RadioButton
        Me.LblCapSizeNote = New System.Windows.Forms.Label
        Me.RbType1 = New System.Windows.Forms.RadioButton
        Me.GPCapSize = New System.Windows.Forms.GroupBox
        Me.RbCapOther = New System.Windows.Forms.RadioButton
        Me.RbCapMobile = New System.Windows.Forms.RadioButton
        Me.RbCapPC = New System.Windows.Forms.RadioButton
        Me.LblHeightPixel = New System.Windows.Forms.Label
        Me.TbCHeight = New System.Windows.Forms.TextBox
        Me.LblCapHeight = New System.Windows.Forms.Label
        Me.LblWidthPixel = New System.Windows.Forms.Label
        Me.TbCWidth = New System.Windows.Forms.TextBox
        Me.LblCapWidth = New System.Windows.Forms.Label
        Me.GBSave = New System.Windows.Forms.GroupBox
        Me.LblUrl = New System.Windows.Forms.Label
        Me.TbUrl = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.PBase.SuspendLayout()
        Me.GbUpdate.SuspendLayout()
        Me.GBType.SuspendLayout()
        Me.GPCapSize.SuspendLayout()
        Me.GBSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'PBase
        '
        Me.PBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBase.Controls.Add(Me.GbUpdate)
        Me.PBase.Controls.Add(Me.GBType)
        Me.PBase.Controls.Add(Me.GPCapSize)
        Me.PBase.Controls.Add(Me.GBSave)
        Me.PBase.Location = New System.Drawing.Point(14, 18)
        Me.PBase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PBase.Name = "PBase"
        Me.PBase.Size = New System.Drawing.Size(577, 446)
        Me.PBase.TabIndex = 3
        '
        'GbUpdate
        '
        Me.GbUpdate.Controls.Add(Me.TBSec)
        Me.GbUpdate.Controls.Add(Me.LblSampling)
        Me.GbUpdate.Controls.Add(Me.LblSec)
        Me.GbUpdate.Controls.Add(Me.CbUpdate)
        Me.GbUpdate.Location = New System.Drawing.Point(10, 72)
        Me.GbUpdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GbUpdate.Name = "GbUpdate"
        Me.GbUpdate.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GbUpdate.Size = New System.Drawing.Size(553, 59)
        Me.GbUpdate.TabIndex = 6
        Me.GbUpdate.TabStop = False
        Me.GbUpdate.Text = "更新時間間隔"
        '
        'TBSec
        '
        Me.TBSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TBSec.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TBSec.Location = New System.Drawing.Point(234, 18)
        Me.TBSec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBSec.Name = "TBSec"
        Me.TBSec.Size = New System.Drawing.Size(63, 25)
        Me.TBSec.TabIndex = 1
        Me.TBSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSampling
        '
        Me.LblSampling.AutoSize = True
        Me.LblSampling.Location = New System.Drawing.Point(174, 24)
        Me.LblSampling.Name = "LblSampling"
        Me.LblSampling.Size = New System.Drawing.Size(56, 18)
        Me.LblSampling.TabIndex = 7
        Me.LblSampling.Text = "更新間隔"
        '
        'LblSec
        '
        Me.LblSec.AutoSize = True
        Me.LblSec.Location = New System.Drawing.Point(300, 24)
        Me.LblSec.Name = "LblSec"
        Me.LblSec.Size = New System.Drawing.Size(45, 18)
        Me.LblSec.TabIndex = 6
        Me.LblSec.Text = "分 > 0"
        '
        'CbUpdate
        '
        Me.CbUpdate.AutoSize = True
        Me.CbUpdate.Location = New System.Drawing.Point(22, 22)
        Me.CbUpdate.Name = "CbUpdate"
        Me.CbUpdate.Size = New System.Drawing.Size(111, 22)
        Me.CbUpdate.TabIndex = 0
        Me.CbUpdate.Text = "個別に設定する"
        Me.CbUpdate.UseVisualStyleBackColor = True
        '
        'GBType
        '
        Me.GBType.Controls.Add(Me.Label1)
        Me.GBType.Controls.Add(Me.LblNote1)
        Me.GBType.Controls.Add(Me.LblNote2)
        Me.GBType.Controls.Add(Me.RbType2)
        Me.GBType.Controls.Add(Me.LblCapSizeNote)
        Me.GBType.Controls.Add(Me.RbType1)
        Me.GBType.Location = New System.Drawing.Point(10, 278)
        Me.GBType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBType.Name = "GBType"
        Me.GBType.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBType.Size = New System.Drawing.Size(553, 156)
        Me.GBType.TabIndex = 5
        Me.GBType.TabStop = False
        Me.GBType.Text = "イメージ保存方法"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(58, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "　更新時間間隔毎に、変更の有無がチェックされます。"
        '
        'LblNote1
        '
        Me.LblNote1.AutoSize = True
        Me.LblNote1.Location = New System.Drawing.Point(48, 59)
        Me.LblNote1.Name = "LblNote1"
        Me.LblNote1.Size = New System.Drawing.Size(271, 18)
        Me.LblNote1.TabIndex = 3
        Me.LblNote1.Text = "※1 保存先のディスク容量に注意してください。"
        '
        'LblNote2
        '
        Me.LblNote2.AutoSize = True
        Me.LblNote2.Location = New System.Drawing.Point(48, 78)
        Me.LblNote2.Name = "LblNote2"
        Me.LblNote2.Size = New System.Drawing.Size(497, 18)
        Me.LblNote2.TabIndex = 2
        Me.LblNote2.Text = "※2 HTMLを構成するテキストが変化した場合で、画像が変化した場合は検知できません。"
        '
        'RbType2
        '
        Me.RbType2.AutoSize = True
        Me.RbType2.Checked = True
        Me.RbType2.Location = New System.Drawing.Point(314, 26)
        Me.RbType2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RbType2.Name = "RbType2"
        Me.RbType2.Size = New System.Drawing.Size(213, 22)
        Me.RbType2.TabIndex = 1
        Me.RbType2.TabStop = True
        Me.RbType2.Text = "サイトが変更された時に保存　※2"
        Me.RbType2.UseVisualStyleBackColor = True
        '
        'LblCapSizeNote
        '
        Me.LblCapSizeNote.AutoSize = True
        Me.LblCapSizeNote.Location = New System.Drawing.Point(49, 113)
        Me.LblCapSizeNote.Name = "LblCapSizeNote"
        Me.LblCapSizeNote.Size = New System.Drawing.Size(356, 36)
        Me.LblCapSizeNote.TabIndex = 9
        Me.LblCapSizeNote.Text = "※3 保存されるイメージは全体がキャプチャされます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　（ただしフレームを使用しているサイト切れてしまいます。）"
        '
        'RbType1
        '
        Me.RbType1.AutoSize = True
        Me.RbType1.Location = New System.Drawing.Point(31, 26)
        Me.RbType1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RbType1.Name = "RbType1"
        Me.RbType1.Size = New System.Drawing.Size(189, 22)
        Me.RbType1.TabIndex = 0
        Me.RbType1.Text = "更新時間間隔で強制保存　※1"
        Me.RbType1.UseVisualStyleBackColor = True
        '
        'GPCapSize
        '
        Me.GPCapSize.Controls.Add(Me.RbCapOther)
        Me.GPCapSize.Controls.Add(Me.RbCapMobile)
        Me.GPCapSize.Controls.Add(Me.RbCapPC)
        Me.GPCapSize.Controls.Add(Me.LblHeightPixel)
        Me.GPCapSize.Controls.Add(Me.TbCHeight)
        Me.GPCapSize.Controls.Add(Me.LblCapHeight)
        Me.GPCapSize.Controls.Add(Me.LblWidthPixel)
        Me.GPCapSize.Controls.Add(Me.TbCWidth)
        Me.GPCapSize.Controls.Add(Me.LblCapWidth)
        Me.GPCapSize.Location = New System.Drawing.Point(10, 141)
        Me.GPCapSize.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GPCapSize.Name = "GPCapSize"
        Me.GPCapSize.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GPCapSize.Size = New System.Drawing.Size(553, 122)
        Me.GPCapSize.TabIndex = 4
        Me.GPCapSize.TabStop = False
        Me.GPCapSize.Text = "サイトイメージキャプチャサイズ(画面表示のみ対象）"
        '
        'RbCapOther
        '
        Me.RbCapOther.AutoSize = True
        Me.RbCapOther.Location = New System.Drawing.Point(386, 36)
        Me.RbCapOther.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RbCapOther.Name = "RbCapOther"
        Me.RbCapOther.Size = New System.Drawing.Size(86, 22)
        Me.RbCapOther.TabIndex = 2
        Me.RbCapOther.Text = "個別に指定"
        Me.RbCapOther.UseVisualStyleBackColor = True
        '
        'RbCapMobile
        '
        Me.RbCapMobile.AutoSize = True
        Me.RbCapMobile.Location = New System.Drawing.Point(209, 36)
        Me.RbCapMobile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RbCapMobile.Name = "RbCapMobile"
        Me.RbCapMobile.Size = New System.Drawing.Size(98, 22)
        Me.RbCapMobile.TabIndex = 1
        Me.RbCapMobile.Text = "携帯電話標準"
        Me.RbCapMobile.UseVisualStyleBackColor = True
        '
        'RbCapPC
        '
        Me.RbCapPC.AutoSize = True
        Me.RbCapPC.Checked = True
        Me.RbCapPC.Location = New System.Drawing.Point(48, 36)
        Me.RbCapPC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RbCapPC.Name = "RbCapPC"
        Me.RbCapPC.Size = New System.Drawing.Size(65, 22)
        Me.RbCapPC.TabIndex = 0
        Me.RbCapPC.TabStop = True
        Me.RbCapPC.Text = "PC標準"
        Me.RbCapPC.UseVisualStyleBackColor = True
        '
        'LblHeightPixel
        '
        Me.LblHeightPixel.AutoSize = True
        Me.LblHeightPixel.Location = New System.Drawing.Point(464, 82)
        Me.LblHeightPixel.Name = "LblHeightPixel"
        Me.LblHeightPixel.Size = New System.Drawing.Size(56, 18)
        Me.LblHeightPixel.TabIndex = 8
        Me.LblHeightPixel.Text = "ピクセル"
        '
        'TbCHeight
        '
        Me.TbCHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbCHeight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TbCHeight.Location = New System.Drawing.Point(372, 76)
        Me.TbCHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbCHeight.MaxLength = 9999
        Me.TbCHeight.Name = "TbCHeight"
        Me.TbCHeight.ReadOnly = True
        Me.TbCHeight.Size = New System.Drawing.Size(84, 25)
        Me.TbCHeight.TabIndex = 4
        Me.TbCHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCapHeight
        '
        Me.LblCapHeight.AutoSize = True
        Me.LblCapHeight.Location = New System.Drawing.Point(330, 82)
        Me.LblCapHeight.Name = "LblCapHeight"
        Me.LblCapHeight.Size = New System.Drawing.Size(32, 18)
        Me.LblCapHeight.TabIndex = 6
        Me.LblCapHeight.Text = "高さ"
        '
        'LblWidthPixel
        '
        Me.LblWidthPixel.AutoSize = True
        Me.LblWidthPixel.Location = New System.Drawing.Point(215, 82)
        Me.LblWidthPixel.Name = "LblWidthPixel"
        Me.LblWidthPixel.Size = New System.Drawing.Size(56, 18)
        Me.LblWidthPixel.TabIndex = 5
        Me.LblWidthPixel.Text = "ピクセル"
        '
        'TbCWidth
        '
        Me.TbCWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbCWidth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TbCWidth.Location = New System.Drawing.Point(122, 76)
        Me.TbCWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbCWidth.MaxLength = 9999
        Me.TbCWidth.Name = "TbCWidth"
        Me.TbCWidth.ReadOnly = True
        Me.TbCWidth.Size = New System.Drawing.Size(84, 25)
        Me.TbCWidth.TabIndex = 3
        Me.TbCWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCapWidth
        '
        Me.LblCapWidth.AutoSize = True
        Me.LblCapWidth.Location = New System.Drawing.Point(80, 82)
        Me.LblCapWidth.Name = "LblCapWidth"
        Me.LblCapWidth.Size = New System.Drawing.Size(20, 18)
        Me.LblCapWidth.TabIndex = 3
        Me.LblCapWidth.Text = "幅"
        '
        'GBSave
        '
        Me.GBSave.Controls.Add(Me.LblUrl)
        Me.GBSave.Controls.Add(Me.TbUrl)
        Me.GBSave.Location = New System.Drawing.Point(10, 9)
        Me.GBSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBSave.Name = "GBSave"
        Me.GBSave.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBSave.Size = New System.Drawing.Size(553, 55)
        Me.GBSave.TabIndex = 3
        Me.GBSave.TabStop = False
        Me.GBSave.Text = "サイト"
        '
        'LblUrl
        '
        Me.LblUrl.AutoSize = True
        Me.LblUrl.Location = New System.Drawing.Point(21, 24)
        Me.LblUrl.Name = "LblUrl"
        Me.LblUrl.Size = New System.Drawing.Size(32, 18)
        Me.LblUrl.TabIndex = 3
        Me.LblUrl.Text = "URL"
        '
        'TbUrl
        '
        Me.TbUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbUrl.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TbUrl.Location = New System.Drawing.Point(58, 19)
        Me.TbUrl.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbUrl.Name = "TbUrl"
        Me.TbUrl.Size = New System.Drawing.Size(476, 25)
        Me.TbUrl.TabIndex = 0
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(158, 484)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.BtnCancel.Location = New System.Drawing.Point(350, 484)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(87, 26)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FmImgSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 528)
        Me.Controls.Add(Me.PBase)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmImgSetting"
        Me.ShowInTaskbar = False
        Me.Text = "個別のプロパティ"
        Me.PBase.ResumeLayout(False)
        Me.GbUpdate.ResumeLayout(False)
        Me.GbUpdate.PerformLayout()
        Me.GBType.ResumeLayout(False)
        Me.GBType.PerformLayout()
        Me.GPCapSize.ResumeLayout(False)
        Me.GPCapSize.PerformLayout()
        Me.GBSave.ResumeLayout(False)
        Me.GBSave.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PBase As System.Windows.Forms.Panel
    Friend WithEvents GBSave As System.Windows.Forms.GroupBox
    Friend WithEvents LblUrl As System.Windows.Forms.Label
    Friend WithEvents TbUrl As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GPCapSize As System.Windows.Forms.GroupBox
    Friend WithEvents LblWidthPixel As System.Windows.Forms.Label
    Friend WithEvents TbCWidth As System.Windows.Forms.TextBox
    Friend WithEvents LblCapWidth As System.Windows.Forms.Label
    Friend WithEvents LblHeightPixel As System.Windows.Forms.Label
    Friend WithEvents TbCHeight As System.Windows.Forms.TextBox
    Friend WithEvents LblCapHeight As System.Windows.Forms.Label
    Friend WithEvents GBType As System.Windows.Forms.GroupBox
    Friend WithEvents RbType2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbType1 As System.Windows.Forms.RadioButton
    Friend WithEvents LblNote2 As System.Windows.Forms.Label
    Friend WithEvents LblNote1 As System.Windows.Forms.Label
    Friend WithEvents LblCapSizeNote As System.Windows.Forms.Label
    Friend WithEvents RbCapOther As System.Windows.Forms.RadioButton
    Friend WithEvents RbCapMobile As System.Windows.Forms.RadioButton
    Friend WithEvents RbCapPC As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GbUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents CbUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents TBSec As System.Windows.Forms.TextBox
    Friend WithEvents LblSampling As System.Windows.Forms.Label
    Friend WithEvents LblSec As System.Windows.Forms.Label
End Class
