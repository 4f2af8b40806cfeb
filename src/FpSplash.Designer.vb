<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FpSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FpSplash))
        Me.PBSplash = New System.Windows.Forms.PictureBox
        Me.LblSplash = New System.Windows.Forms.Label
        CType(Me.PBSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBSplash
        '
        Me.PBSplash.BackgroundImage = CType(resources.GetObject("PBSplash.BackgroundImage"), System.Drawing.Image)
        Me.PBSplash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBSplash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBSplash.Location = New System.Drawing.Point(0, 0)
        Me.PBSplash.Name = "PBSplash"
        Me.PBSplash.Size = New System.Drawing.Size(266, 159)
        Me.PBSplash.TabIndex = 0
        Me.PBSplash.TabStop = False
        '
        'LblSplash
        '
        Me.LblSplash.AutoSize = True
        Me.LblSplash.BackColor = System.Drawing.Color.MediumSlateBlue
        Me.LblSplash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSplash.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSplash.ForeColor = System.Drawing.Color.Yellow
        Me.LblSplash.Location = New System.Drawing.Point(3, 9)
        Me.LblSplash.Name = "LblSplash"
        Me.LblSplash.Size = New System.Drawing.Size(263, 20)
        Me.LblSplash.TabIndex = 1
        Me.LblSplash.Text = "  (C) NORTAZA CORP.  "
        Me.LblSplash.Visible = False
        '
        'FpSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 159)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblSplash)
        Me.Controls.Add(Me.PBSplash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FpSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PBSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PBSplash As System.Windows.Forms.PictureBox
    Friend WithEvents LblSplash As System.Windows.Forms.Label
End Class
