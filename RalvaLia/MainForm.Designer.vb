Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    ''' <summary>
    ''' Enabled with a 1000 ms interval, so Tick runs about once a second.
    ''' </summary>
    Friend WithEvents ListTimer As System.Windows.Forms.Timer
    Friend WithEvents DropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolbarButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Hidden from the start, though it stays in the strip's item order.
    ''' </summary>
    Friend WithEvents ToolbarButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarButton6 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ImageScaling is None here and on ToolbarButton3 and ToolbarButton7, so their images keep
    ''' their own size rather than the strip's 32 by 32.
    ''' </summary>
    Friend WithEvents ToolbarButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' CheckOnClick makes each click flip Checked. MenuItem25 also toggles and uses the same string
    ''' entry as this button's tooltip.
    ''' </summary>
    Friend WithEvents ToolbarButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shown as soon as it is created. ContextMenu2 is its right-click menu.
    ''' </summary>
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' No interval is set, so it ticks at the Windows Forms default of 100 ms once the timer is
    ''' created.
    ''' </summary>
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PreviewBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its row has an absolute height of zero, so the strip and its buttons and labels take no
    ''' space unless that row style changes.
    ''' </summary>
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents StripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StripLabel3 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Not editable and multi-select. The selection icons come from ImageList2.
    ''' </summary>
    Friend WithEvents TreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn3 As DevExpress.XtraTreeList.Columns.TreeListColumn
    ''' <summary>
    ''' These three differ only in colour. They are read-only and show their value as title text.
    ''' </summary>
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBar2 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBar3 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    ''' <summary>
    ''' Page headers, application button and expand button are hidden, so only the caption bar and
    ''' status bar link show, at 49 pixels high.
    ''' </summary>
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ListTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.DropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolbarButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolbarButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolbarButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me._components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me._components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me._components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PreviewBox = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.StripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.StripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Separator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.StripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.StripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TreeList = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn3 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RepositoryItemProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RepositoryItemProgressBar3 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu1.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.ContextMenu2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.TreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListTimer
        '
        Me.ListTimer.Enabled = True
        Me.ListTimer.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownButton1, Me.ToolbarButton1, Me.Separator2, Me.ToolbarButton2, Me.ToolbarButton6, Me.ToolbarButton4, Me.Separator1, Me.ToolbarButton5, Me.ToolbarButton3, Me.ToolbarButton7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = StringTable.ei(-2117257055)
        Me.ToolStrip1.Size = New System.Drawing.Size(606, 54)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = StringTable.ei(-2117257055)
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Image = Global.RalvaLia.My.Resources.Resources.book
        Me.DropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButton1.Name = StringTable.ei(-2117257070)
        Me.DropDownButton1.Size = New System.Drawing.Size(102, 51)
        Me.DropDownButton1.Text = StringTable.ei(-2117256975)
        Me.DropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolbarButton1
        '
        Me.ToolbarButton1.Image = Global.RalvaLia.My.Resources.Resources.page_white_database
        Me.ToolbarButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton1.Name = StringTable.ei(-2117256978)
        Me.ToolbarButton1.Size = New System.Drawing.Size(80, 51)
        Me.ToolbarButton1.Tag = StringTable.ei(-2117257019)
        Me.ToolbarButton1.Text = StringTable.ei(-2117257011)
        Me.ToolbarButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Separator2
        '
        Me.Separator2.Name = StringTable.ei(-2117257159)
        Me.Separator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolbarButton2
        '
        Me.ToolbarButton2.Image = CType(resources.GetObject(StringTable.ei(-2117257197)), System.Drawing.Image)
        Me.ToolbarButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton2.Name = StringTable.ei(-2117257206)
        Me.ToolbarButton2.Size = New System.Drawing.Size(57, 51)
        Me.ToolbarButton2.Tag = StringTable.ei(-2117257019)
        Me.ToolbarButton2.Text = StringTable.ei(-2117257093)
        Me.ToolbarButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolbarButton2.ToolTipText = StringTable.ei(-2117257111)
        Me.ToolbarButton2.Visible = False
        '
        'ToolbarButton6
        '
        Me.ToolbarButton6.Image = CType(resources.GetObject(StringTable.ei(-2117257152)), System.Drawing.Image)
        Me.ToolbarButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton6.Name = StringTable.ei(-2117256795)
        Me.ToolbarButton6.Size = New System.Drawing.Size(55, 51)
        Me.ToolbarButton6.Text = StringTable.ei(-2117256804)
        Me.ToolbarButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolbarButton4
        '
        Me.ToolbarButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolbarButton4.Image = Global.RalvaLia.My.Resources.Resources.page_white_gear
        Me.ToolbarButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolbarButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton4.Name = StringTable.ei(-2117256820)
        Me.ToolbarButton4.Size = New System.Drawing.Size(107, 51)
        Me.ToolbarButton4.Text = StringTable.ei(-2117256709)
        Me.ToolbarButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolbarButton4.ToolTipText = StringTable.ei(-2117256749)
        '
        'Separator1
        '
        Me.Separator1.Name = StringTable.ei(-2117256916)
        Me.Separator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolbarButton5
        '
        Me.ToolbarButton5.CheckOnClick = True
        Me.ToolbarButton5.Image = CType(resources.GetObject(StringTable.ei(-2117256954)), System.Drawing.Image)
        Me.ToolbarButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton5.Name = StringTable.ei(-2117256837)
        Me.ToolbarButton5.Size = New System.Drawing.Size(43, 51)
        Me.ToolbarButton5.Text = StringTable.ei(-2117256878)
        Me.ToolbarButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolbarButton5.ToolTipText = StringTable.ei(-2117256890)
        '
        'ToolbarButton3
        '
        Me.ToolbarButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolbarButton3.Image = CType(resources.GetObject(StringTable.ei(-2117256558)), System.Drawing.Image)
        Me.ToolbarButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolbarButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton3.Name = StringTable.ei(-2117256457)
        Me.ToolbarButton3.Size = New System.Drawing.Size(70, 51)
        Me.ToolbarButton3.Text = StringTable.ei(-2117256466)
        Me.ToolbarButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolbarButton3.ToolTipText = StringTable.ei(-2117256481)
        '
        'ToolbarButton7
        '
        Me.ToolbarButton7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolbarButton7.Image = Global.RalvaLia.My.Resources.Resources.home
        Me.ToolbarButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolbarButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarButton7.Name = StringTable.ei(-2117256668)
        Me.ToolbarButton7.Size = New System.Drawing.Size(44, 51)
        Me.ToolbarButton7.Text = StringTable.ei(-2117262056)
        Me.ToolbarButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem10, Me.Separator5, Me.MenuItem8})
        Me.ContextMenu1.Name = StringTable.ei(-2117256685)
        Me.ContextMenu1.Size = New System.Drawing.Size(149, 76)
        '
        'MenuItem1
        '
        Me.MenuItem1.Image = CType(resources.GetObject(StringTable.ei(-2117256693)), System.Drawing.Image)
        Me.MenuItem1.Name = StringTable.ei(-2117256617)
        Me.MenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem1.Text = StringTable.ei(-2117256267)
        '
        'MenuItem10
        '
        Me.MenuItem10.Image = CType(resources.GetObject(StringTable.ei(-2117256286)), System.Drawing.Image)
        Me.MenuItem10.Name = StringTable.ei(-2117256306)
        Me.MenuItem10.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem10.Text = StringTable.ei(-2117256212)
        '
        'Separator5
        '
        Me.Separator5.Name = StringTable.ei(-2117256239)
        Me.Separator5.Size = New System.Drawing.Size(145, 6)
        '
        'MenuItem8
        '
        Me.MenuItem8.Image = CType(resources.GetObject(StringTable.ei(-2117256246)), System.Drawing.Image)
        Me.MenuItem8.Name = StringTable.ei(-2117256425)
        Me.MenuItem8.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem8.Text = StringTable.ei(-2117256330)
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject(StringTable.ei(-2117256339)), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, StringTable.ei(-2117256382))
        Me.ImageList2.Images.SetKeyName(1, StringTable.ei(-2117256013))
        Me.ImageList2.Images.SetKeyName(2, StringTable.ei(-2117256030))
        Me.ImageList2.Images.SetKeyName(3, StringTable.ei(-2117256036))
        Me.ImageList2.Images.SetKeyName(4, StringTable.ei(-2117256051))
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject(StringTable.ei(-2117255941)), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, StringTable.ei(-2117255976))
        Me.ImageList1.Images.SetKeyName(1, StringTable.ei(-2117255992))
        Me.ImageList1.Images.SetKeyName(2, StringTable.ei(-2117256129))
        Me.ImageList1.Images.SetKeyName(3, StringTable.ei(-2117256151))
        Me.ImageList1.Images.SetKeyName(4, StringTable.ei(-2117256165))
        '
        'MainMenu
        '
        Me.MainMenu.BackgroundImage = Global.RalvaLia.My.Resources.Resources.lightbulb
        Me.MainMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem2, Me.MenuItem16, Me.MenuItem3, Me.MenuItem4})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = StringTable.ei(-2117256077)
        Me.MainMenu.Size = New System.Drawing.Size(606, 26)
        Me.MainMenu.TabIndex = 7
        Me.MainMenu.Text = StringTable.ei(-2117256077)
        '
        'MenuItem2
        '
        Me.MenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem21, Me.MenuItem22, Me.Separator4, Me.MenuItem15, Me.MenuItem20, Me.Separator9, Me.MenuItem7})
        Me.MenuItem2.Name = StringTable.ei(-2117256084)
        Me.MenuItem2.Size = New System.Drawing.Size(37, 22)
        Me.MenuItem2.Text = StringTable.ei(-2117256128)
        '
        'MenuItem21
        '
        Me.MenuItem21.Image = CType(resources.GetObject(StringTable.ei(-2117256117)), System.Drawing.Image)
        Me.MenuItem21.Name = StringTable.ei(-2117255779)
        Me.MenuItem21.Size = New System.Drawing.Size(237, 22)
        Me.MenuItem21.Text = StringTable.ei(-2117257011)
        '
        'MenuItem22
        '
        Me.MenuItem22.Enabled = False
        Me.MenuItem22.Image = CType(resources.GetObject(StringTable.ei(-2117255687)), System.Drawing.Image)
        Me.MenuItem22.Name = StringTable.ei(-2117255742)
        Me.MenuItem22.Size = New System.Drawing.Size(237, 22)
        Me.MenuItem22.Text = StringTable.ei(-2117255891)
        '
        'Separator4
        '
        Me.Separator4.Name = StringTable.ei(-2117255912)
        Me.Separator4.Size = New System.Drawing.Size(234, 6)
        '
        'MenuItem15
        '
        Me.MenuItem15.Image = CType(resources.GetObject(StringTable.ei(-2117255823)), System.Drawing.Image)
        Me.MenuItem15.Name = StringTable.ei(-2117255866)
        Me.MenuItem15.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.MenuItem15.Size = New System.Drawing.Size(237, 22)
        Me.MenuItem15.Text = StringTable.ei(-2117255507)
        '
        'MenuItem20
        '
        Me.MenuItem20.Image = CType(resources.GetObject(StringTable.ei(-2117255547)), System.Drawing.Image)
        Me.MenuItem20.Name = StringTable.ei(-2117255466)
        Me.MenuItem20.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuItem20.Size = New System.Drawing.Size(237, 22)
        Me.MenuItem20.Text = StringTable.ei(-2117255623)
        '
        'Separator9
        '
        Me.Separator9.Name = StringTable.ei(-2117255651)
        Me.Separator9.Size = New System.Drawing.Size(234, 6)
        '
        'MenuItem7
        '
        Me.MenuItem7.Name = StringTable.ei(-2117255562)
        Me.MenuItem7.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.MenuItem7.Size = New System.Drawing.Size(237, 22)
        Me.MenuItem7.Text = StringTable.ei(-2117255574)
        '
        'MenuItem16
        '
        Me.MenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem17, Me.Separator8})
        Me.MenuItem16.Name = StringTable.ei(-2117255587)
        Me.MenuItem16.Size = New System.Drawing.Size(71, 22)
        Me.MenuItem16.Text = StringTable.ei(-2117261612)
        '
        'MenuItem17
        '
        Me.MenuItem17.Name = StringTable.ei(-2117255235)
        Me.MenuItem17.Size = New System.Drawing.Size(176, 22)
        Me.MenuItem17.Text = StringTable.ei(-2117261658)
        '
        'Separator8
        '
        Me.Separator8.Name = StringTable.ei(-2117255290)
        Me.Separator8.Size = New System.Drawing.Size(173, 6)
        '
        'MenuItem3
        '
        Me.MenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem19, Me.MenuItem25, Me.Separator10, Me.MenuItem9, Me.MenuItem23})
        Me.MenuItem3.Name = StringTable.ei(-2117255169)
        Me.MenuItem3.Size = New System.Drawing.Size(78, 22)
        Me.MenuItem3.Text = StringTable.ei(-2117255207)
        '
        'MenuItem19
        '
        Me.MenuItem19.Name = StringTable.ei(-2117255222)
        Me.MenuItem19.Size = New System.Drawing.Size(317, 22)
        Me.MenuItem19.Text = StringTable.ei(-2117255394)
        '
        'MenuItem25
        '
        Me.MenuItem25.CheckOnClick = True
        Me.MenuItem25.Image = CType(resources.GetObject(StringTable.ei(-2117255414)), System.Drawing.Image)
        Me.MenuItem25.Name = StringTable.ei(-2117259083)
        Me.MenuItem25.Size = New System.Drawing.Size(317, 22)
        Me.MenuItem25.Text = StringTable.ei(-2117256890)
        '
        'Separator10
        '
        Me.Separator10.Name = StringTable.ei(-2117259126)
        Me.Separator10.Size = New System.Drawing.Size(314, 6)
        '
        'MenuItem9
        '
        Me.MenuItem9.Image = CType(resources.GetObject(StringTable.ei(-2117259037)), System.Drawing.Image)
        Me.MenuItem9.Name = StringTable.ei(-2117259225)
        Me.MenuItem9.Size = New System.Drawing.Size(317, 22)
        Me.MenuItem9.Text = StringTable.ei(-2117259139)
        '
        'MenuItem23
        '
        Me.MenuItem23.Name = StringTable.ei(-2117259157)
        Me.MenuItem23.Size = New System.Drawing.Size(317, 22)
        Me.MenuItem23.Text = StringTable.ei(-2117258831)
        '
        'MenuItem4
        '
        Me.MenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem6, Me.MenuItem24, Me.Separator3, Me.MenuItem18, Me.MenuItem5})
        Me.MenuItem4.Name = StringTable.ei(-2117258877)
        Me.MenuItem4.Size = New System.Drawing.Size(82, 22)
        Me.MenuItem4.Text = StringTable.ei(-2117258770)
        '
        'MenuItem6
        '
        Me.MenuItem6.Image = CType(resources.GetObject(StringTable.ei(-2117258792)), System.Drawing.Image)
        Me.MenuItem6.Name = StringTable.ei(-2117258970)
        Me.MenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuItem6.Size = New System.Drawing.Size(176, 22)
        Me.MenuItem6.Text = StringTable.ei(-2117259002)
        '
        'MenuItem24
        '
        Me.MenuItem24.Name = StringTable.ei(-2117258891)
        Me.MenuItem24.Size = New System.Drawing.Size(176, 22)
        Me.MenuItem24.Text = StringTable.ei(-2117258926)
        '
        'Separator3
        '
        Me.Separator3.Name = StringTable.ei(-2117258929)
        Me.Separator3.Size = New System.Drawing.Size(173, 6)
        '
        'MenuItem18
        '
        Me.MenuItem18.Name = StringTable.ei(-2117258592)
        Me.MenuItem18.Size = New System.Drawing.Size(176, 22)
        Me.MenuItem18.Text = StringTable.ei(-2117258618)
        '
        'MenuItem5
        '
        Me.MenuItem5.Image = CType(resources.GetObject(StringTable.ei(-2117258613)), System.Drawing.Image)
        Me.MenuItem5.Name = StringTable.ei(-2117258538)
        Me.MenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuItem5.Size = New System.Drawing.Size(176, 22)
        Me.MenuItem5.Text = StringTable.ei(-2117262056)
        '
        'TrayIcon
        '
        Me.TrayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TrayIcon.ContextMenuStrip = Me.ContextMenu2
        Me.TrayIcon.Icon = CType(resources.GetObject(StringTable.ei(-2117258549)), System.Drawing.Icon)
        Me.TrayIcon.Text = StringTable.ei(-2117263298)
        Me.TrayIcon.Visible = True
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem11, Me.Separator6, Me.MenuItem12, Me.MenuItem13, Me.Separator7, Me.MenuItem14})
        Me.ContextMenu2.Name = StringTable.ei(-2117258719)
        Me.ContextMenu2.Size = New System.Drawing.Size(181, 104)
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = StringTable.ei(-2117258733)
        Me.MenuItem11.Size = New System.Drawing.Size(180, 22)
        Me.MenuItem11.Text = StringTable.ei(-2117258627)
        '
        'Separator6
        '
        Me.Separator6.Name = StringTable.ei(-2117258668)
        Me.Separator6.Size = New System.Drawing.Size(177, 6)
        '
        'MenuItem12
        '
        Me.MenuItem12.Image = CType(resources.GetObject(StringTable.ei(-2117258674)), System.Drawing.Image)
        Me.MenuItem12.Name = StringTable.ei(-2117258327)
        Me.MenuItem12.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.MenuItem12.Size = New System.Drawing.Size(180, 22)
        Me.MenuItem12.Text = StringTable.ei(-2117257011)
        '
        'MenuItem13
        '
        Me.MenuItem13.Image = CType(resources.GetObject(StringTable.ei(-2117258354)), System.Drawing.Image)
        Me.MenuItem13.Name = StringTable.ei(-2117258264)
        Me.MenuItem13.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.MenuItem13.Size = New System.Drawing.Size(180, 22)
        Me.MenuItem13.Text = StringTable.ei(-2117255891)
        '
        'Separator7
        '
        Me.Separator7.Name = StringTable.ei(-2117258292)
        Me.Separator7.Size = New System.Drawing.Size(177, 6)
        '
        'MenuItem14
        '
        Me.MenuItem14.Name = StringTable.ei(-2117258459)
        Me.MenuItem14.Size = New System.Drawing.Size(180, 22)
        Me.MenuItem14.Text = StringTable.ei(-2117258488)
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = StringTable.ei(-2117258393)
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel3)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.TextBox2)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = StringTable.ei(-2117258401)
        Me.Panel6.Size = New System.Drawing.Size(402, 151)
        Me.Panel6.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(10, 69)
        Me.Panel3.Name = StringTable.ei(-2117258420)
        Me.Panel3.Size = New System.Drawing.Size(396, 16)
        Me.Panel3.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(354, 51)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label9.Name = StringTable.ei(-2117258063)
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = StringTable.ei(-2117258074)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(290, 51)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label10.Name = StringTable.ei(-2117258091)
        Me.Label10.Size = New System.Drawing.Size(65, 16)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = StringTable.ei(-2117258086)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(63, 51)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label11.Name = StringTable.ei(-2117262047)
        Me.Label11.Size = New System.Drawing.Size(94, 16)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = StringTable.ei(-2117258074)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 51)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label12.Name = StringTable.ei(-2117261940)
        Me.Label12.Size = New System.Drawing.Size(61, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = StringTable.ei(-2117258101)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(63, 31)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label13.Name = StringTable.ei(-2117262020)
        Me.Label13.Size = New System.Drawing.Size(275, 17)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = StringTable.ei(-2117257019)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 31)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label14.Name = StringTable.ei(-2117262783)
        Me.Label14.Size = New System.Drawing.Size(42, 17)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = StringTable.ei(-2117257990)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(66, 6)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox2.Name = StringTable.ei(-2117258002)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(341, 20)
        Me.TextBox2.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 9)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label15.Name = StringTable.ei(-2117258020)
        Me.Label15.Size = New System.Drawing.Size(42, 17)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = StringTable.ei(-2117258047)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = StringTable.ei(-2117261992)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = StringTable.ei(-2117258188)
        Me.Panel1.Size = New System.Drawing.Size(402, 151)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(10, 69)
        Me.Panel2.Name = StringTable.ei(-2117258183)
        Me.Panel2.Size = New System.Drawing.Size(396, 16)
        Me.Panel2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(354, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Name = StringTable.ei(-2117258194)
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = StringTable.ei(-2117258074)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 51)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Name = StringTable.ei(-2117262809)
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = StringTable.ei(-2117258086)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(63, 51)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Name = StringTable.ei(-2117262839)
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = StringTable.ei(-2117258074)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 51)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Name = StringTable.ei(-2117258221)
        Me.Label5.Size = New System.Drawing.Size(61, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = StringTable.ei(-2117258101)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(63, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label6.Name = StringTable.ei(-2117258239)
        Me.Label6.Size = New System.Drawing.Size(275, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = StringTable.ei(-2117257019)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 31)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label7.Name = StringTable.ei(-2117258121)
        Me.Label7.Size = New System.Drawing.Size(42, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = StringTable.ei(-2117257990)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(66, 6)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = StringTable.ei(-2117258139)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(341, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 9)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Name = StringTable.ei(-2117258156)
        Me.Label8.Size = New System.Drawing.Size(42, 17)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = StringTable.ei(-2117258047)
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = StringTable.ei(-2117258150)
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = StringTable.ei(-2117257806)
        Me.Panel4.Size = New System.Drawing.Size(402, 21)
        Me.Panel4.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(10, 69)
        Me.Panel5.Name = StringTable.ei(-2117257817)
        Me.Panel5.Size = New System.Drawing.Size(396, 16)
        Me.Panel5.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(354, 51)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label16.Name = StringTable.ei(-2117257836)
        Me.Label16.Size = New System.Drawing.Size(52, 16)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = StringTable.ei(-2117258074)
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(290, 51)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label17.Name = StringTable.ei(-2117257830)
        Me.Label17.Size = New System.Drawing.Size(65, 16)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = StringTable.ei(-2117258086)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(63, 51)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label18.Name = StringTable.ei(-2117257848)
        Me.Label18.Size = New System.Drawing.Size(94, 16)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = StringTable.ei(-2117258074)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 51)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label19.Name = StringTable.ei(-2117257730)
        Me.Label19.Size = New System.Drawing.Size(61, 16)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = StringTable.ei(-2117258101)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(63, 31)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label20.Name = StringTable.ei(-2117257748)
        Me.Label20.Size = New System.Drawing.Size(275, 17)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = StringTable.ei(-2117257019)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 31)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label21.Name = StringTable.ei(-2117257774)
        Me.Label21.Size = New System.Drawing.Size(42, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = StringTable.ei(-2117257990)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 9)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label22.Name = StringTable.ei(-2117257792)
        Me.Label22.Size = New System.Drawing.Size(42, 17)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = StringTable.ei(-2117258047)
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = CType(resources.GetObject(StringTable.ei(-2117257930)), System.Drawing.Image)
        Me.Panel7.Controls.Add(Me.PreviewBox)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = StringTable.ei(-2117257941)
        Me.Panel7.Size = New System.Drawing.Size(603, 151)
        Me.Panel7.TabIndex = 12
        '
        'PreviewBox
        '
        Me.PreviewBox.BackColor = System.Drawing.Color.Transparent
        Me.PreviewBox.BackgroundImage = CType(resources.GetObject(StringTable.ei(-2117262453)), System.Drawing.Image)
        Me.PreviewBox.Location = New System.Drawing.Point(3, 1)
        Me.PreviewBox.Name = StringTable.ei(-2117262379)
        Me.PreviewBox.Size = New System.Drawing.Size(21, 20)
        Me.PreviewBox.TabIndex = 1
        Me.PreviewBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(StringTable.ei(-2117262692), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 3)
        Me.Label1.Name = StringTable.ei(-2117262102)
        Me.Label1.Size = New System.Drawing.Size(44, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = StringTable.ei(-2117257960)
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.ToolStrip2, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TreeList, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.MainMenu, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = StringTable.ei(-2117257970)
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(606, 307)
        Me.TableLayoutPanel4.TabIndex = 14
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripButton1, Me.StripButton2, Me.Separator11, Me.StripLabel1, Me.StripLabel2, Me.StripLabel3})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 307)
        Me.ToolStrip2.Name = StringTable.ei(-2117257882)
        Me.ToolStrip2.Size = New System.Drawing.Size(606, 1)
        Me.ToolStrip2.TabIndex = 33
        Me.ToolStrip2.Text = StringTable.ei(-2117257882)
        '
        'StripButton1
        '
        Me.StripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButton1.Image = CType(resources.GetObject(StringTable.ei(-2117257902)), System.Drawing.Image)
        Me.StripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButton1.Name = StringTable.ei(-2117257906)
        Me.StripButton1.Size = New System.Drawing.Size(23, 0)
        Me.StripButton1.ToolTipText = StringTable.ei(-2117257540)
        '
        'StripButton2
        '
        Me.StripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButton2.Enabled = False
        Me.StripButton2.Image = CType(resources.GetObject(StringTable.ei(-2117257579)), System.Drawing.Image)
        Me.StripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButton2.Name = StringTable.ei(-2117257599)
        Me.StripButton2.Size = New System.Drawing.Size(23, 0)
        Me.StripButton2.Text = StringTable.ei(-2117257481)
        '
        'Separator11
        '
        Me.Separator11.Name = StringTable.ei(-2117257501)
        Me.Separator11.Size = New System.Drawing.Size(6, 1)
        '
        'StripLabel1
        '
        Me.StripLabel1.Image = CType(resources.GetObject(StringTable.ei(-2117257531)), System.Drawing.Image)
        Me.StripLabel1.Name = StringTable.ei(-2117257672)
        Me.StripLabel1.Size = New System.Drawing.Size(16, 0)
        '
        'StripLabel2
        '
        Me.StripLabel2.Image = CType(resources.GetObject(StringTable.ei(-2117257707)), System.Drawing.Image)
        Me.StripLabel2.Name = StringTable.ei(-2117257612)
        Me.StripLabel2.Size = New System.Drawing.Size(16, 0)
        Me.StripLabel2.Visible = False
        '
        'StripLabel3
        '
        Me.StripLabel3.Name = StringTable.ei(-2117257619)
        Me.StripLabel3.Size = New System.Drawing.Size(0, 0)
        '
        'TreeList
        '
        Me.TreeList.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TreeList.Appearance.FocusedRow.Options.UseBackColor = True
        Me.TreeList.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TreeList.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.TreeList.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TreeList.Appearance.SelectedRow.Options.UseBackColor = True
        Me.TreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1, Me.TreeListColumn2, Me.TreeListColumn3})
        Me.TreeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeList.FixedLineWidth = 1
        Me.TreeList.Location = New System.Drawing.Point(0, 80)
        Me.TreeList.Margin = New System.Windows.Forms.Padding(0)
        Me.TreeList.Name = StringTable.ei(-2117257664)
        Me.TreeList.OptionsBehavior.AllowIncrementalSearch = True
        Me.TreeList.OptionsBehavior.AutoNodeHeight = False
        Me.TreeList.OptionsBehavior.CloseEditorOnLostFocus = False
        Me.TreeList.OptionsBehavior.Editable = False
        Me.TreeList.OptionsBehavior.SmartMouseHover = False
        Me.TreeList.OptionsLayout.AddNewColumns = False
        Me.TreeList.OptionsLayout.StoreAppearance = True
        Me.TreeList.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.TreeList.OptionsSelection.MultiSelect = True
        Me.TreeList.OptionsSelection.UseIndicatorForSelection = True
        Me.TreeList.OptionsView.EnableAppearanceEvenRow = True
        Me.TreeList.OptionsView.ShowFocusedFrame = False
        Me.TreeList.OptionsView.ShowHorzLines = False
        Me.TreeList.OptionsView.ShowIndentAsRowStyle = True
        Me.TreeList.OptionsView.ShowIndicator = False
        Me.TreeList.OptionsView.ShowRoot = False
        Me.TreeList.OptionsView.ShowVertLines = False
        Me.TreeList.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TreeList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1, Me.RepositoryItemProgressBar2, Me.RepositoryItemProgressBar3})
        Me.TreeList.SelectImageList = Me.ImageList2
        Me.TreeList.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.TreeList.Size = New System.Drawing.Size(606, 227)
        Me.TreeList.TabIndex = 32
        Me.TreeList.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.None
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = StringTable.ei(-2117257293)
        Me.TreeListColumn1.FieldName = StringTable.ei(-2117257293)
        Me.TreeListColumn1.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.TreeListColumn1.ImageIndex = 0
        Me.TreeListColumn1.MinWidth = 65
        Me.TreeListColumn1.Name = StringTable.ei(-2117257310)
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        Me.TreeListColumn1.Width = 295
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = StringTable.ei(-2117257327)
        Me.TreeListColumn2.FieldName = StringTable.ei(-2117257327)
        Me.TreeListColumn2.Name = StringTable.ei(-2117257327)
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 1
        Me.TreeListColumn2.Width = 139
        '
        'TreeListColumn3
        '
        Me.TreeListColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.TreeListColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn3.Caption = StringTable.ei(-2117257338)
        Me.TreeListColumn3.FieldName = StringTable.ei(-2117257338)
        Me.TreeListColumn3.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.TreeListColumn3.Name = StringTable.ei(-2117257338)
        Me.TreeListColumn3.Visible = True
        Me.TreeListColumn3.VisibleIndex = 2
        Me.TreeListColumn3.Width = 100
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBar1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBar1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBar1.EndColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.RepositoryItemProgressBar1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBar1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBar1.Name = StringTable.ei(-2117257227)
        Me.RepositoryItemProgressBar1.NullText = StringTable.ei(-2117257252)
        Me.RepositoryItemProgressBar1.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar1.ReadOnly = True
        Me.RepositoryItemProgressBar1.ShowTitle = True
        Me.RepositoryItemProgressBar1.StartColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.RepositoryItemProgressBar1.UseParentBackground = True
        '
        'RepositoryItemProgressBar2
        '
        Me.RepositoryItemProgressBar2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBar2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBar2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBar2.EndColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RepositoryItemProgressBar2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBar2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBar2.Name = StringTable.ei(-2117257275)
        Me.RepositoryItemProgressBar2.NullText = StringTable.ei(-2117257252)
        Me.RepositoryItemProgressBar2.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar2.ReadOnly = True
        Me.RepositoryItemProgressBar2.ShowTitle = True
        Me.RepositoryItemProgressBar2.StartColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RepositoryItemProgressBar2.UseParentBackground = True
        '
        'RepositoryItemProgressBar3
        '
        Me.RepositoryItemProgressBar3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBar3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBar3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBar3.EndColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.RepositoryItemProgressBar3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBar3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBar3.Name = StringTable.ei(-2117257427)
        Me.RepositoryItemProgressBar3.NullText = StringTable.ei(-2117257252)
        Me.RepositoryItemProgressBar3.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar3.ReadOnly = True
        Me.RepositoryItemProgressBar3.ShowTitle = True
        Me.RepositoryItemProgressBar3.StartColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.RepositoryItemProgressBar3.UseParentBackground = True
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationCaption = StringTable.ei(-2117262393)
        Me.RibbonControl.AutoSizeItems = True
        Me.RibbonControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RibbonControl.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Yellow
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.ExpandCollapseItem.Name = ""
        Me.RibbonControl.Font = New System.Drawing.Font(StringTable.ei(-2117262559), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.BarStaticItem1, Me.BarButtonItem1, Me.BarStaticItem2, Me.BarButtonItem2, Me.BarStaticItem5})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 27
        Me.RibbonControl.Name = StringTable.ei(-2117262570)
        Me.RibbonControl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowCategoryInCaption = False
        Me.RibbonControl.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.RibbonControl.ShowToolbarCustomizeItem = False
        Me.RibbonControl.Size = New System.Drawing.Size(606, 49)
        Me.RibbonControl.StatusBar = Me.RibbonStatusBar
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = StringTable.ei(-2117262589)
        Me.BarStaticItem1.Id = 21
        Me.BarStaticItem1.Name = StringTable.ei(-2117262472)
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem1.Caption = StringTable.ei(-2117262505)
        Me.BarButtonItem1.Id = 22
        Me.BarButtonItem1.Name = StringTable.ei(-2117262520)
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = StringTable.ei(-2117262171)
        Me.BarStaticItem2.Id = 23
        Me.BarStaticItem2.Name = StringTable.ei(-2117262163)
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = StringTable.ei(-2117262183)
        Me.BarButtonItem2.Id = 25
        Me.BarButtonItem2.Name = StringTable.ei(-2117262183)
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Caption = StringTable.ei(-2117257463)
        Me.BarStaticItem5.Id = 26
        Me.BarStaticItem5.Name = StringTable.ei(-2117257463)
        Me.BarStaticItem5.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItem4)
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 356)
        Me.RibbonStatusBar.Name = StringTable.ei(-2117257370)
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(606, 31)
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.BarStaticItem3.Caption = StringTable.ei(-2117262607)
        Me.BarStaticItem3.Id = 21
        Me.BarStaticItem3.Name = StringTable.ei(-2117257379)
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem3.Caption = StringTable.ei(-2117257398)
        Me.BarButtonItem3.Id = 22
        Me.BarButtonItem3.Name = StringTable.ei(-2117269341)
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = StringTable.ei(-2117269352)
        Me.BarStaticItem4.Id = 29
        Me.BarStaticItem4.Name = StringTable.ei(-2117269376)
        Me.BarStaticItem4.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = StringTable.ei(-2117269256)
        Me.BarButtonItem4.Id = 15
        Me.BarButtonItem4.Name = StringTable.ei(-2117269266)
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = StringTable.ei(-2117262056)
        Me.BarButtonItem5.Id = 20
        Me.BarButtonItem5.Name = StringTable.ei(-2117269306)
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = StringTable.ei(-2117269454)
        Me.BarButtonItem6.Description = StringTable.ei(-2117269454)
        Me.BarButtonItem6.Id = 30
        Me.BarButtonItem6.Name = StringTable.ei(-2117269459)
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = StringTable.ei(-2117262183)
        Me.BarButtonItem7.Id = 25
        Me.BarButtonItem7.Name = StringTable.ei(-2117269500)
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 49)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = StringTable.ei(-2117269391)
        Me.Panel8.Size = New System.Drawing.Size(606, 307)
        Me.Panel8.TabIndex = 15
        '
        'MainForm
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 387)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject(StringTable.ei(-2117269402)), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = StringTable.ei(-2117269417)
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = StringTable.ei(-2117262393)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu1.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ContextMenu2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.TreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
