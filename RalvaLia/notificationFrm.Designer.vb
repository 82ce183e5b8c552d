<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class notificationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(notificationFrm))
        Me.IconBox = New System.Windows.Forms.PictureBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.CloseBox = New System.Windows.Forms.PictureBox
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.OpenLabel = New System.Windows.Forms.Label
        Me.FolderLabel = New System.Windows.Forms.Label
        Me.DeleteLabel = New System.Windows.Forms.Label
        Me.AutoCloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CancelButton = New System.Windows.Forms.Button
        Me.RenameButton = New System.Windows.Forms.Button
        Me.AdPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IconBox
        '
        Me.IconBox.BackColor = System.Drawing.Color.Transparent
        Me.IconBox.Image = Global.RalvaLia.My.Resources.Resources.setup
        Me.IconBox.Location = New System.Drawing.Point(37, 5)
        Me.IconBox.Name = "PictureBox1"
        Me.IconBox.Size = New System.Drawing.Size(49, 50)
        Me.IconBox.TabIndex = 0
        Me.IconBox.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(89, 6)
        Me.TitleLabel.Name = "Title"
        Me.TitleLabel.Size = New System.Drawing.Size(282, 24)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = "Tiêu đề"
        '
        'CloseBox
        '
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.CloseBox.Location = New System.Drawing.Point(380, 5)
        Me.CloseBox.Name = "PictureBox2"
        Me.CloseBox.Size = New System.Drawing.Size(18, 18)
        Me.CloseBox.TabIndex = 2
        Me.CloseBox.TabStop = False
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.Black
        Me.MessageLabel.Location = New System.Drawing.Point(91, 34)
        Me.MessageLabel.Name = "message"
        Me.MessageLabel.Size = New System.Drawing.Size(298, 41)
        Me.MessageLabel.TabIndex = 3
        Me.MessageLabel.Text = "Tiêu đề"
        '
        'OpenLabel
        '
        Me.OpenLabel.BackColor = System.Drawing.Color.Transparent
        Me.OpenLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OpenLabel.Location = New System.Drawing.Point(71, 85)
        Me.OpenLabel.Name = "Label2"
        Me.OpenLabel.Size = New System.Drawing.Size(86, 14)
        Me.OpenLabel.TabIndex = 4
        Me.OpenLabel.Text = "Mở Video"
        Me.OpenLabel.Visible = False
        '
        'FolderLabel
        '
        Me.FolderLabel.BackColor = System.Drawing.Color.Transparent
        Me.FolderLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FolderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FolderLabel.Location = New System.Drawing.Point(163, 85)
        Me.FolderLabel.Name = "Label3"
        Me.FolderLabel.Size = New System.Drawing.Size(89, 14)
        Me.FolderLabel.TabIndex = 5
        Me.FolderLabel.Text = "Mở thư mục"
        Me.FolderLabel.Visible = False
        '
        'DeleteLabel
        '
        Me.DeleteLabel.BackColor = System.Drawing.Color.Transparent
        Me.DeleteLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DeleteLabel.Location = New System.Drawing.Point(258, 85)
        Me.DeleteLabel.Name = "Label4"
        Me.DeleteLabel.Size = New System.Drawing.Size(132, 14)
        Me.DeleteLabel.TabIndex = 6
        Me.DeleteLabel.Text = "Xóa File đã download"
        Me.DeleteLabel.Visible = False
        '
        'AutoCloseTimer
        '
        Me.AutoCloseTimer.Interval = 200
        '
        'CancelButton
        '
        Me.CancelButton.ForeColor = System.Drawing.Color.Black
        Me.CancelButton.Location = New System.Drawing.Point(47, 78)
        Me.CancelButton.Name = "BtnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(126, 21)
        Me.CancelButton.TabIndex = 7
        Me.CancelButton.Text = "Không đổi tên"
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.CancelButton.Visible = False
        '
        'RenameButton
        '
        Me.RenameButton.ForeColor = System.Drawing.Color.Black
        Me.RenameButton.Location = New System.Drawing.Point(198, 78)
        Me.RenameButton.Name = "BtnRename"
        Me.RenameButton.Size = New System.Drawing.Size(126, 21)
        Me.RenameButton.TabIndex = 8
        Me.RenameButton.Text = "Đổi tên"
        Me.RenameButton.UseVisualStyleBackColor = True
        Me.RenameButton.Visible = False
        '
        'AdPictureBox
        '
        Me.AdPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.AdPictureBox.BackgroundImage = Global.RalvaLia.My.Resources.Resources.Pencil
        Me.AdPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AdPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AdPictureBox.Location = New System.Drawing.Point(359, 4)
        Me.AdPictureBox.Name = "picAds"
        Me.AdPictureBox.Size = New System.Drawing.Size(18, 18)
        Me.AdPictureBox.TabIndex = 9
        Me.AdPictureBox.TabStop = False
        Me.AdPictureBox.Visible = False
        '
        'notificationFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(402, 118)
        Me.Controls.Add(Me.AdPictureBox)
        Me.Controls.Add(Me.IconBox)
        Me.Controls.Add(Me.RenameButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteLabel)
        Me.Controls.Add(Me.FolderLabel)
        Me.Controls.Add(Me.OpenLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.CloseBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "notificationFrm"
        Me.Opacity = 0.8
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "KHÔNG CÓ MẠNG INTERNET"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents CloseBox As System.Windows.Forms.PictureBox
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents OpenLabel As System.Windows.Forms.Label
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteLabel As System.Windows.Forms.Label
    Friend WithEvents AutoCloseTimer As System.Windows.Forms.Timer
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents RenameButton As System.Windows.Forms.Button
    Friend WithEvents AdPictureBox As System.Windows.Forms.PictureBox
End Class
