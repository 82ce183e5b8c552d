<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class parameters
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(parameters))
        Me.SizeLimitLabel = New System.Windows.Forms.Label()
        Me.TimeoutUnitLabel = New System.Windows.Forms.Label()
        Me.TimeoutNumeric = New System.Windows.Forms.NumericUpDown()
        Me.TimeoutLabel = New System.Windows.Forms.Label()
        Me.SizeLimitUnitLabel = New System.Windows.Forms.Label()
        Me.SizeLimitNumeric = New System.Windows.Forms.NumericUpDown()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.GeneralTabPage = New System.Windows.Forms.TabPage()
        Me.AdsTabPage = New System.Windows.Forms.TabPage()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.AdsTextBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        CType(Me.TimeoutNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeLimitNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.GeneralTabPage.SuspendLayout()
        Me.AdsTabPage.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SizeLimitLabel
        '
        Me.SizeLimitLabel.Location = New System.Drawing.Point(19, 72)
        Me.SizeLimitLabel.Name = "SizeLimitLabel"
        Me.SizeLimitLabel.Size = New System.Drawing.Size(128, 17)
        Me.SizeLimitLabel.TabIndex = 44
        Me.SizeLimitLabel.Text = "Timeout Limit :"
        '
        'TimeoutUnitLabel
        '
        Me.TimeoutUnitLabel.Location = New System.Drawing.Point(224, 98)
        Me.TimeoutUnitLabel.Name = "TimeoutUnitLabel"
        Me.TimeoutUnitLabel.Size = New System.Drawing.Size(73, 18)
        Me.TimeoutUnitLabel.TabIndex = 43
        Me.TimeoutUnitLabel.Text = "second(s)"
        '
        'TimeoutNumeric
        '
        Me.TimeoutNumeric.Location = New System.Drawing.Point(148, 96)
        Me.TimeoutNumeric.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.TimeoutNumeric.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TimeoutNumeric.Name = "TimeoutNumeric"
        Me.TimeoutNumeric.Size = New System.Drawing.Size(70, 20)
        Me.TimeoutNumeric.TabIndex = 42
        Me.TimeoutNumeric.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TimeoutLabel
        '
        Me.TimeoutLabel.Location = New System.Drawing.Point(19, 98)
        Me.TimeoutLabel.Name = "TimeoutLabel"
        Me.TimeoutLabel.Size = New System.Drawing.Size(128, 18)
        Me.TimeoutLabel.TabIndex = 41
        Me.TimeoutLabel.Text = "Time out :"
        '
        'SizeLimitUnitLabel
        '
        Me.SizeLimitUnitLabel.Location = New System.Drawing.Point(224, 72)
        Me.SizeLimitUnitLabel.Name = "SizeLimitUnitLabel"
        Me.SizeLimitUnitLabel.Size = New System.Drawing.Size(21, 13)
        Me.SizeLimitUnitLabel.TabIndex = 40
        Me.SizeLimitUnitLabel.Text = "KB"
        '
        'SizeLimitNumeric
        '
        Me.SizeLimitNumeric.Location = New System.Drawing.Point(148, 69)
        Me.SizeLimitNumeric.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.SizeLimitNumeric.Name = "SizeLimitNumeric"
        Me.SizeLimitNumeric.Size = New System.Drawing.Size(70, 20)
        Me.SizeLimitNumeric.TabIndex = 39
        Me.SizeLimitNumeric.Value = New Decimal(New Integer() {250, 0, 0, 0})
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(364, 36)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(45, 20)
        Me.BrowseButton.TabIndex = 38
        Me.BrowseButton.Text = "Path ..."
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'PathTextBox
        '
        Me.PathTextBox.Location = New System.Drawing.Point(19, 36)
        Me.PathTextBox.Name = "PathTextBox"
        Me.PathTextBox.ReadOnly = True
        Me.PathTextBox.Size = New System.Drawing.Size(339, 20)
        Me.PathTextBox.TabIndex = 37
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(16, 19)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(342, 14)
        Me.HeaderLabel.TabIndex = 36
        Me.HeaderLabel.Text = "Destination folder :"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(164, 359)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(119, 25)
        Me.SaveButton.TabIndex = 45
        Me.SaveButton.Text = "OK"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.GeneralTabPage)
        Me.MainTabControl.Controls.Add(Me.AdsTabPage)
        Me.MainTabControl.Location = New System.Drawing.Point(3, 12)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(444, 341)
        Me.MainTabControl.TabIndex = 46
        '
        'GeneralTabPage
        '
        Me.GeneralTabPage.Controls.Add(Me.HeaderLabel)
        Me.GeneralTabPage.Controls.Add(Me.PathTextBox)
        Me.GeneralTabPage.Controls.Add(Me.SizeLimitLabel)
        Me.GeneralTabPage.Controls.Add(Me.BrowseButton)
        Me.GeneralTabPage.Controls.Add(Me.TimeoutUnitLabel)
        Me.GeneralTabPage.Controls.Add(Me.SizeLimitNumeric)
        Me.GeneralTabPage.Controls.Add(Me.TimeoutNumeric)
        Me.GeneralTabPage.Controls.Add(Me.SizeLimitUnitLabel)
        Me.GeneralTabPage.Controls.Add(Me.TimeoutLabel)
        Me.GeneralTabPage.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTabPage.Name = "GeneralTabPage"
        Me.GeneralTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTabPage.Size = New System.Drawing.Size(420, 315)
        Me.GeneralTabPage.TabIndex = 0
        Me.GeneralTabPage.Text = "All"
        Me.GeneralTabPage.UseVisualStyleBackColor = True
        '
        'AdsTabPage
        '
        Me.AdsTabPage.Controls.Add(Me.TitleLabel)
        Me.AdsTabPage.Controls.Add(Me.LogoPictureBox)
        Me.AdsTabPage.Controls.Add(Me.AdsTextBox)
        Me.AdsTabPage.Controls.Add(Me.NoteLabel)
        Me.AdsTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AdsTabPage.Name = "AdsTabPage"
        Me.AdsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdsTabPage.Size = New System.Drawing.Size(436, 315)
        Me.AdsTabPage.TabIndex = 1
        Me.AdsTabPage.Text = "Ads Filter"
        Me.AdsTabPage.UseVisualStyleBackColor = True
        '
        'NoteLabel
        '
        Me.NoteLabel.ForeColor = System.Drawing.Color.Gray
        Me.NoteLabel.Location = New System.Drawing.Point(39, 22)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(286, 18)
        Me.NoteLabel.TabIndex = 0
        Me.NoteLabel.Text = "Ads Filter activated"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackgroundImage = Global.RalvaLia.My.Resources.Resources.Pencil
        Me.LogoPictureBox.Location = New System.Drawing.Point(9, 10)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(26, 25)
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'AdsTextBox
        '
        Me.AdsTextBox.Location = New System.Drawing.Point(9, 37)
        Me.AdsTextBox.Multiline = True
        Me.AdsTextBox.Name = "AdsTextBox"
        Me.AdsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AdsTextBox.Size = New System.Drawing.Size(421, 272)
        Me.AdsTextBox.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(39, 8)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(92, 16)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.Text = "Ads Filter"
        '
        'parameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 392)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.SaveButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "parameters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parameters"
        CType(Me.TimeoutNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeLimitNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.GeneralTabPage.ResumeLayout(False)
        Me.GeneralTabPage.PerformLayout()
        Me.AdsTabPage.ResumeLayout(False)
        Me.AdsTabPage.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SizeLimitLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutUnitLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLimitUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLimitNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTabPage As System.Windows.Forms.TabPage
    Friend WithEvents AdsTabPage As System.Windows.Forms.TabPage
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents AdsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
End Class
