<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmSwMi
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
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnLicense = New System.Windows.Forms.Button()
        Me.BtnReg = New System.Windows.Forms.Button()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblMail = New System.Windows.Forms.Label()
        Me.PSwMi = New System.Windows.Forms.Panel()
        Me.PSwMi.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(356, 181)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 26)
        Me.BtnCancel.TabIndex = 6
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnLicense
        '
        Me.BtnLicense.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLicense.Location = New System.Drawing.Point(12, 147)
        Me.BtnLicense.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnLicense.Name = "BtnLicense"
        Me.BtnLicense.Size = New System.Drawing.Size(240, 26)
        Me.BtnLicense.TabIndex = 5
        Me.BtnLicense.Text = "①ライセンス発行センターで購入手続き"
        Me.BtnLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLicense.UseVisualStyleBackColor = True
        '
        'BtnReg
        '
        Me.BtnReg.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnReg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReg.Location = New System.Drawing.Point(12, 181)
        Me.BtnReg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnReg.Name = "BtnReg"
        Me.BtnReg.Size = New System.Drawing.Size(170, 26)
        Me.BtnReg.TabIndex = 4
        Me.BtnReg.Text = "②ライセンス番号の入力..."
        Me.BtnReg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReg.UseVisualStyleBackColor = True
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Location = New System.Drawing.Point(21, 19)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(422, 36)
        Me.LblTitle.TabIndex = 7
        Me.LblTitle.Text = "「 Professional 」または「 Corporate 」Edition として継続使用する場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ライセンス" & _
            "発行センターまで送金をお願いします。"
        '
        'LblMail
        '
        Me.LblMail.AutoSize = True
        Me.LblMail.Location = New System.Drawing.Point(244, 79)
        Me.LblMail.Name = "LblMail"
        Me.LblMail.Size = New System.Drawing.Size(199, 18)
        Me.LblMail.TabIndex = 8
        Me.LblMail.Text = "Email : info@vendor.example"
        '
        'PSwMi
        '
        Me.PSwMi.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PSwMi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PSwMi.Controls.Add(Me.LblTitle)
        Me.PSwMi.Controls.Add(Me.LblMail)
        Me.PSwMi.Location = New System.Drawing.Point(12, 13)
        Me.PSwMi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PSwMi.Name = "PSwMi"
        Me.PSwMi.Size = New System.Drawing.Size(462, 109)
        Me.PSwMi.TabIndex = 9
        '
        'FmSwMi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 221)
        Me.Controls.Add(Me.PSwMi)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnLicense)
        Me.Controls.Add(Me.BtnReg)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmSwMi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PsinP ソフトウェアの登録について"
        Me.PSwMi.ResumeLayout(False)
        Me.PSwMi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnLicense As System.Windows.Forms.Button
    Friend WithEvents BtnReg As System.Windows.Forms.Button
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblMail As System.Windows.Forms.Label
    Friend WithEvents PSwMi As System.Windows.Forms.Panel
End Class
