<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FmSwOk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FmSwOk))
        Me.LBLTitle = New System.Windows.Forms.Label()
        Me.LBLVersion = New System.Windows.Forms.Label()
        Me.BtnSupport = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblLicence = New System.Windows.Forms.Label()
        Me.LblNo = New System.Windows.Forms.Label()
        Me.LblLisenceNo = New System.Windows.Forms.Label()
        Me.LblSwNo = New System.Windows.Forms.Label()
        Me.LblNote = New System.Windows.Forms.Label()
        Me.PSwOk = New System.Windows.Forms.Panel()
        Me.LblEdition = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PSwOk.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBLTitle
        '
        Me.LBLTitle.AutoSize = True
        Me.LBLTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBLTitle.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBLTitle.ForeColor = System.Drawing.Color.White
        Me.LBLTitle.Location = New System.Drawing.Point(338, 133)
        Me.LBLTitle.Name = "LBLTitle"
        Me.LBLTitle.Size = New System.Drawing.Size(47, 28)
        Me.LBLTitle.TabIndex = 18
        Me.LBLTitle.Text = "Ver."
        '
        'LBLVersion
        '
        Me.LBLVersion.AutoSize = True
        Me.LBLVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBLVersion.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBLVersion.ForeColor = System.Drawing.Color.White
        Me.LBLVersion.Location = New System.Drawing.Point(379, 133)
        Me.LBLVersion.Name = "LBLVersion"
        Me.LBLVersion.Size = New System.Drawing.Size(48, 28)
        Me.LBLVersion.TabIndex = 17
        Me.LBLVersion.Text = "777"
        '
        'BtnSupport
        '
        Me.BtnSupport.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSupport.Location = New System.Drawing.Point(278, 279)
        Me.BtnSupport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSupport.Name = "BtnSupport"
        Me.BtnSupport.Size = New System.Drawing.Size(110, 26)
        Me.BtnSupport.TabIndex = 15
        Me.BtnSupport.Text = "サポートサイト"
        Me.BtnSupport.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOk.Location = New System.Drawing.Point(139, 279)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 26)
        Me.BtnOk.TabIndex = 14
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(479, 199)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'LblLicence
        '
        Me.LblLicence.AutoSize = True
        Me.LblLicence.Location = New System.Drawing.Point(5, 205)
        Me.LblLicence.Name = "LblLicence"
        Me.LblLicence.Size = New System.Drawing.Size(78, 18)
        Me.LblLicence.TabIndex = 20
        Me.LblLicence.Text = "Licence To :"
        '
        'LblNo
        '
        Me.LblNo.AutoSize = True
        Me.LblNo.Location = New System.Drawing.Point(21, 223)
        Me.LblNo.Name = "LblNo"
        Me.LblNo.Size = New System.Drawing.Size(61, 18)
        Me.LblNo.TabIndex = 21
        Me.LblNo.Text = "登録番号:"
        '
        'LblLisenceNo
        '
        Me.LblLisenceNo.AutoSize = True
        Me.LblLisenceNo.Location = New System.Drawing.Point(90, 205)
        Me.LblLisenceNo.Name = "LblLisenceNo"
        Me.LblLisenceNo.Size = New System.Drawing.Size(169, 18)
        Me.LblLisenceNo.TabIndex = 22
        Me.LblLisenceNo.Text = "xxxxxxxxxxxxxxxxxxxxxxx"
        '
        'LblSwNo
        '
        Me.LblSwNo.AutoSize = True
        Me.LblSwNo.Location = New System.Drawing.Point(90, 223)
        Me.LblSwNo.Name = "LblSwNo"
        Me.LblSwNo.Size = New System.Drawing.Size(163, 18)
        Me.LblSwNo.TabIndex = 23
        Me.LblSwNo.Text = "xxxx-xxxx-xxxx-xxxxxxxx"
        '
        'LblNote
        '
        Me.LblNote.AutoSize = True
        Me.LblNote.BackColor = System.Drawing.Color.White
        Me.LblNote.ForeColor = System.Drawing.Color.Black
        Me.LblNote.Location = New System.Drawing.Point(151, 41)
        Me.LblNote.Name = "LblNote"
        Me.LblNote.Size = New System.Drawing.Size(188, 18)
        Me.LblNote.TabIndex = 24
        Me.LblNote.Text = "ご購入ありがとうございました。"
        '
        'PSwOk
        '
        Me.PSwOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PSwOk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PSwOk.Controls.Add(Me.LblEdition)
        Me.PSwOk.Controls.Add(Me.LBLVersion)
        Me.PSwOk.Controls.Add(Me.LblNote)
        Me.PSwOk.Controls.Add(Me.LBLTitle)
        Me.PSwOk.Controls.Add(Me.LblSwNo)
        Me.PSwOk.Controls.Add(Me.PictureBox1)
        Me.PSwOk.Controls.Add(Me.LblLisenceNo)
        Me.PSwOk.Controls.Add(Me.LblNo)
        Me.PSwOk.Controls.Add(Me.LblLicence)
        Me.PSwOk.Location = New System.Drawing.Point(12, 12)
        Me.PSwOk.Name = "PSwOk"
        Me.PSwOk.Size = New System.Drawing.Size(486, 248)
        Me.PSwOk.TabIndex = 25
        '
        'LblEdition
        '
        Me.LblEdition.AutoSize = True
        Me.LblEdition.Location = New System.Drawing.Point(287, 205)
        Me.LblEdition.Name = "LblEdition"
        Me.LblEdition.Size = New System.Drawing.Size(47, 18)
        Me.LblEdition.TabIndex = 25
        Me.LblEdition.Text = "Edition"
        '
        'FmSwOk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 321)
        Me.Controls.Add(Me.PSwOk)
        Me.Controls.Add(Me.BtnSupport)
        Me.Controls.Add(Me.BtnOk)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FmSwOk"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "製品情報"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PSwOk.ResumeLayout(False)
        Me.PSwOk.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBLTitle As System.Windows.Forms.Label
    Friend WithEvents LBLVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSupport As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents LblLicence As System.Windows.Forms.Label
    Friend WithEvents LblNo As System.Windows.Forms.Label
    Friend WithEvents LblLisenceNo As System.Windows.Forms.Label
    Friend WithEvents LblSwNo As System.Windows.Forms.Label
    Friend WithEvents LblNote As System.Windows.Forms.Label
    Friend WithEvents PSwOk As System.Windows.Forms.Panel
    Friend WithEvents LblEdition As System.Windows.Forms.Label
End Class
