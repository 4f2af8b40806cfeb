<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmSwReg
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TB_Key4 = New System.Windows.Forms.TextBox
        Me.TB_Key3 = New System.Windows.Forms.TextBox
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnReg = New System.Windows.Forms.Button
        Me.TB_Key2 = New System.Windows.Forms.TextBox
        Me.TB_Name = New System.Windows.Forms.TextBox
        Me.TB_Key1 = New System.Windows.Forms.TextBox
        Me.LblName = New System.Windows.Forms.Label
        Me.LblKey = New System.Windows.Forms.Label
        Me.LblNote = New System.Windows.Forms.Label
        Me.Preg = New System.Windows.Forms.Panel
        Me.Preg.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Key4
        '
        Me.TB_Key4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Key4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_Key4.Location = New System.Drawing.Point(277, 68)
        Me.TB_Key4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_Key4.MaxLength = 8
        Me.TB_Key4.Name = "TB_Key4"
        Me.TB_Key4.Size = New System.Drawing.Size(77, 25)
        Me.TB_Key4.TabIndex = 12
        '
        'TB_Key3
        '
        Me.TB_Key3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Key3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_Key3.Location = New System.Drawing.Point(224, 68)
        Me.TB_Key3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_Key3.MaxLength = 4
        Me.TB_Key3.Name = "TB_Key3"
        Me.TB_Key3.Size = New System.Drawing.Size(46, 25)
        Me.TB_Key3.TabIndex = 11
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(251, 182)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(87, 26)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnReg
        '
        Me.BtnReg.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnReg.Location = New System.Drawing.Point(96, 182)
        Me.BtnReg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnReg.Name = "BtnReg"
        Me.BtnReg.Size = New System.Drawing.Size(101, 26)
        Me.BtnReg.TabIndex = 13
        Me.BtnReg.Text = "登録"
        Me.BtnReg.UseVisualStyleBackColor = True
        '
        'TB_Key2
        '
        Me.TB_Key2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Key2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_Key2.Location = New System.Drawing.Point(171, 68)
        Me.TB_Key2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_Key2.MaxLength = 4
        Me.TB_Key2.Name = "TB_Key2"
        Me.TB_Key2.Size = New System.Drawing.Size(46, 25)
        Me.TB_Key2.TabIndex = 10
        '
        'TB_Name
        '
        Me.TB_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Name.Location = New System.Drawing.Point(74, 25)
        Me.TB_Name.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_Name.Name = "TB_Name"
        Me.TB_Name.Size = New System.Drawing.Size(280, 25)
        Me.TB_Name.TabIndex = 8
        '
        'TB_Key1
        '
        Me.TB_Key1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_Key1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TB_Key1.Location = New System.Drawing.Point(118, 68)
        Me.TB_Key1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_Key1.MaxLength = 4
        Me.TB_Key1.Name = "TB_Key1"
        Me.TB_Key1.Size = New System.Drawing.Size(46, 25)
        Me.TB_Key1.TabIndex = 9
        '
        'LblName
        '
        Me.LblName.AutoSize = True
        Me.LblName.Location = New System.Drawing.Point(12, 29)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(56, 18)
        Me.LblName.TabIndex = 15
        Me.LblName.Text = "お名前："
        '
        'LblKey
        '
        Me.LblKey.AutoSize = True
        Me.LblKey.Location = New System.Drawing.Point(11, 73)
        Me.LblKey.Name = "LblKey"
        Me.LblKey.Size = New System.Drawing.Size(104, 18)
        Me.LblKey.TabIndex = 16
        Me.LblKey.Text = "ライセンス番号："
        '
        'LblNote
        '
        Me.LblNote.AutoSize = True
        Me.LblNote.Location = New System.Drawing.Point(12, 9)
        Me.LblNote.Name = "LblNote"
        Me.LblNote.Size = New System.Drawing.Size(356, 36)
        Me.LblNote.TabIndex = 17
        Me.LblNote.Text = "ライセンス発行センターから通知されたライセンス番号を正しく" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入力してください。"
        '
        'Preg
        '
        Me.Preg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Preg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preg.Controls.Add(Me.TB_Key4)
        Me.Preg.Controls.Add(Me.TB_Key3)
        Me.Preg.Controls.Add(Me.TB_Key1)
        Me.Preg.Controls.Add(Me.TB_Key2)
        Me.Preg.Controls.Add(Me.LblKey)
        Me.Preg.Controls.Add(Me.LblName)
        Me.Preg.Controls.Add(Me.TB_Name)
        Me.Preg.Location = New System.Drawing.Point(12, 48)
        Me.Preg.Name = "Preg"
        Me.Preg.Size = New System.Drawing.Size(390, 115)
        Me.Preg.TabIndex = 19
        '
        'FmSwReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(417, 224)
        Me.Controls.Add(Me.Preg)
        Me.Controls.Add(Me.LblNote)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnReg)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmSwReg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ソフトウェアの登録"
        Me.Preg.ResumeLayout(False)
        Me.Preg.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_Key4 As System.Windows.Forms.TextBox
    Friend WithEvents TB_Key3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnReg As System.Windows.Forms.Button
    Friend WithEvents TB_Key2 As System.Windows.Forms.TextBox
    Friend WithEvents TB_Name As System.Windows.Forms.TextBox
    Friend WithEvents TB_Key1 As System.Windows.Forms.TextBox
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents LblKey As System.Windows.Forms.Label
    Friend WithEvents LblNote As System.Windows.Forms.Label
    Friend WithEvents Preg As System.Windows.Forms.Panel
End Class
