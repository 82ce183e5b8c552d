Imports DevExpress.XtraBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class renamer
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form se substitue au Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(renamer))
        Me.PromptLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.MainRibbon = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.VideoCountItem = New DevExpress.XtraBars.BarStaticItem()
        Me.ActionItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PageStatusItem = New DevExpress.XtraBars.BarStaticItem()
        Me.CloseItem = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PromptLabel
        '
        Me.PromptLabel.Font = New System.Drawing.Font(StringTable.GetString(-2117262089), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PromptLabel.Location = New System.Drawing.Point(66, 69)
        Me.PromptLabel.Name = StringTable.GetString(-2117262102)
        Me.PromptLabel.Size = New System.Drawing.Size(310, 19)
        Me.PromptLabel.TabIndex = 0
        Me.PromptLabel.Text = StringTable.GetString(-2117271459)
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(12, 91)
        Me.NameTextBox.Name = StringTable.GetString(-2117258139)
        Me.NameTextBox.Size = New System.Drawing.Size(348, 21)
        Me.NameTextBox.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(184, 146)
        Me.CancelButton.Name = StringTable.GetString(-2117261648)
        Me.CancelButton.Size = New System.Drawing.Size(89, 26)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = StringTable.GetString(-2117271123)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(279, 146)
        Me.OkButton.Name = StringTable.GetString(-2117268039)
        Me.OkButton.Size = New System.Drawing.Size(81, 26)
        Me.OkButton.TabIndex = 3
        Me.OkButton.Text = StringTable.GetString(-2117271144)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(12, 114)
        Me.StatusLabel.Name = StringTable.GetString(-2117267785)
        Me.StatusLabel.Size = New System.Drawing.Size(348, 19)
        Me.StatusLabel.TabIndex = 5
        Me.StatusLabel.Text = StringTable.GetString(-2117271155)
        '
        'StatusTimer
        '
        Me.StatusTimer.Interval = 500
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(15, 146)
        Me.ApplyButton.Name = StringTable.GetString(-2117271044)
        Me.ApplyButton.Size = New System.Drawing.Size(106, 26)
        Me.ApplyButton.TabIndex = 6
        Me.ApplyButton.Text = StringTable.GetString(-2117271070)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'LogoPicture
        '
        Me.LogoPicture.Image = CType(resources.GetObject(StringTable.GetString(-2117268388)), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(12, 40)
        Me.LogoPicture.Name = StringTable.GetString(-2117262379)
        Me.LogoPicture.Size = New System.Drawing.Size(48, 49)
        Me.LogoPicture.TabIndex = 4
        Me.LogoPicture.TabStop = False
        '
        'MainRibbon
        '
        Me.MainRibbon.ApplicationCaption = StringTable.GetString(-2117262393)
        Me.MainRibbon.AutoSizeItems = True
        Me.MainRibbon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MainRibbon.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Blue
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.ExpandCollapseItem.Name = ""
        Me.MainRibbon.Font = New System.Drawing.Font(StringTable.GetString(-2117262559), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.VideoCountItem, Me.ActionItem, Me.PageStatusItem, Me.CloseItem})
        Me.MainRibbon.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.MaxItemId = 26
        Me.MainRibbon.Name = StringTable.GetString(-2117262570)
        Me.MainRibbon.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.False
        Me.MainRibbon.ShowCategoryInCaption = False
        Me.MainRibbon.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.False
        Me.MainRibbon.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.MainRibbon.ShowToolbarCustomizeItem = False
        Me.MainRibbon.Size = New System.Drawing.Size(373, 27)
        Me.MainRibbon.Toolbar.ShowCustomizeItem = False
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'VideoCountItem
        '
        Me.VideoCountItem.Caption = StringTable.GetString(-2117262589)
        Me.VideoCountItem.Id = 21
        Me.VideoCountItem.Name = StringTable.GetString(-2117262472)
        Me.VideoCountItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'ActionItem
        '
        Me.ActionItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ActionItem.Caption = StringTable.GetString(-2117262505)
        Me.ActionItem.Id = 22
        Me.ActionItem.Name = StringTable.GetString(-2117262520)
        '
        'PageStatusItem
        '
        Me.PageStatusItem.Caption = StringTable.GetString(-2117262171)
        Me.PageStatusItem.Id = 23
        Me.PageStatusItem.Name = StringTable.GetString(-2117262163)
        Me.PageStatusItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'CloseItem
        '
        Me.CloseItem.Caption = StringTable.GetString(-2117262183)
        Me.CloseItem.Id = 25
        Me.CloseItem.Name = StringTable.GetString(-2117262183)
        '
        'renamer
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 183)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainRibbon)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.PromptLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString(-2117271074)
        Me.Ribbon = Me.MainRibbon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(-2117262393)
        Me.TopMost = True
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PromptLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents MainRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents VideoCountItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ActionItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PageStatusItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CloseItem As DevExpress.XtraBars.BarButtonItem
End Class
