<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FmNote))
        Me.BtnOk = New System.Windows.Forms.Button
        Me.TbNote = New System.Windows.Forms.TextBox
        Me.CbNoteDisplay = New System.Windows.Forms.CheckBox
        Me.LblRemanTitle = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(586, 490)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(87, 26)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'TbNote
        '
        Me.TbNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TbNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbNote.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TbNote.Location = New System.Drawing.Point(14, 18)
        Me.TbNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbNote.Multiline = True
        Me.TbNote.Name = "TbNote"
        Me.TbNote.ReadOnly = True
        Me.TbNote.Size = New System.Drawing.Size(663, 464)
        Me.TbNote.TabIndex = 1
        Me.TbNote.Text = resources.GetString("TbNote.Text")
        '
        'CbNoteDisplay
        '
        Me.CbNoteDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbNoteDisplay.AutoSize = True
        Me.CbNoteDisplay.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CbNoteDisplay.Location = New System.Drawing.Point(316, 493)
        Me.CbNoteDisplay.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbNoteDisplay.Name = "CbNoteDisplay"
        Me.CbNoteDisplay.Size = New System.Drawing.Size(231, 22)
        Me.CbNoteDisplay.TabIndex = 2
        Me.CbNoteDisplay.Text = "今後このメッセージを表示しません。"
        Me.CbNoteDisplay.UseVisualStyleBackColor = True
        '
        'LblRemanTitle
        '
        Me.LblRemanTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblRemanTitle.AutoSize = True
        Me.LblRemanTitle.ForeColor = System.Drawing.Color.Red
        Me.LblRemanTitle.Location = New System.Drawing.Point(86, 494)
        Me.LblRemanTitle.Name = "LblRemanTitle"
        Me.LblRemanTitle.Size = New System.Drawing.Size(166, 18)
        Me.LblRemanTitle.TabIndex = 3
        Me.LblRemanTitle.Text = "ご利用可能期限：残り約xx日"
        '
        'FmNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 532)
        Me.Controls.Add(Me.LblRemanTitle)
        Me.Controls.Add(Me.CbNoteDisplay)
        Me.Controls.Add(Me.TbNote)
        Me.Controls.Add(Me.BtnOk)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "本ソフトウェアについて"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents TbNote As System.Windows.Forms.TextBox
    Friend WithEvents CbNoteDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents LblRemanTitle As System.Windows.Forms.Label
End Class
