' Stand-in for the DevExpress WinForms controls (XtraBars ribbon and status bar, XtraTreeList,
' XtraEditors repository items), which no registry serves. Only the members that RalvaLia's forms
' call. The TreeList shows its nodes as rows of a ListView in details view, the status bar shows
' its items' captions; a setting with no visible effect here only keeps its value.
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
    End Enum

    Public Enum ProgressViewStyle
        Broken
        Solid
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property NullText As String
        Public Property [ReadOnly] As Boolean
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property StartColor As Color
        Public Property EndColor As Color
        Public Property ProgressViewStyle As DevExpress.XtraEditors.Controls.ProgressViewStyle
        Public Property ShowTitle As Boolean
        Public Property UseParentBackground As Boolean
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class
End Namespace

Namespace DevExpress.XtraBars
    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Class BarItem
        Inherits Component

        Private _caption As String = String.Empty
        ' The status bar labels that show this item.
        Friend ReadOnly Links As New List(Of ToolStripItem)

        Public Property Id As Integer
        Public Property Name As String
        Public Property Description As String
        Public Property Alignment As BarItemLinkAlignment

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                For Each link As ToolStripItem In Links
                    link.Text = value
                Next
            End Set
        End Property
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment As StringAlignment
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarItems
        Inherits List(Of BarItem)
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Enum RibbonControlColorScheme
        [Default]
        Yellow
        Blue
        Green
    End Enum

    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
    End Enum

    Public Enum RibbonQuickAccessToolbarLocation
        [Default]
        Above
        Below
        Hidden
    End Enum

    Public Enum ShowPageHeadersMode
        [Default]
        Show
        Hide
        ShowOnMultiplePages
    End Enum

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean
    End Class

    ''' <summary>
    ''' The caption bar at the top of a ribbon form: a strip that shows ApplicationCaption.
    ''' </summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private _applicationCaption As String = String.Empty

        Public Sub New()
            Dock = DockStyle.Top
        End Sub

        Public ReadOnly Property ExpandCollapseItem As New DevExpress.XtraBars.BarButtonItem
        Public ReadOnly Property Items As New DevExpress.XtraBars.BarItems
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property AutoSizeItems As Boolean
        Public Property ColorScheme As RibbonControlColorScheme
        Public Property MaxItemId As Integer
        Public Property RibbonStyle As RibbonControlStyle
        Public Property ShowApplicationButton As DevExpress.Utils.DefaultBoolean
        Public Property ShowCategoryInCaption As Boolean
        Public Property ShowExpandCollapseButton As DevExpress.Utils.DefaultBoolean
        Public Property ShowPageHeadersMode As ShowPageHeadersMode
        Public Property ShowToolbarCustomizeItem As Boolean
        Public Property StatusBar As RibbonStatusBar
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation

        Public Property ApplicationCaption As String
            Get
                Return _applicationCaption
            End Get
            Set(ByVal value As String)
                _applicationCaption = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, _applicationCaption, Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A status strip that shows the caption of each linked item.
    ''' </summary>
    Public Class RibbonStatusBar
        Inherits StatusStrip

        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As ItemLinkCollection

        Public Sub New()
            Dock = DockStyle.Bottom
            ItemLinks = New ItemLinkCollection(Me)
        End Sub

        Public Class ItemLinkCollection
            Private ReadOnly _owner As RibbonStatusBar

            Friend Sub New(ByVal owner As RibbonStatusBar)
                _owner = owner
            End Sub

            Public Sub Add(ByVal item As DevExpress.XtraBars.BarItem)
                Dim label As New ToolStripStatusLabel(item.Caption)
                If item.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right Then label.Alignment = ToolStripItemAlignment.Right
                item.Links.Add(label)
                _owner.Items.Add(label)
            End Sub
        End Class
    End Class

    Public Class RibbonForm
        Inherits Form

        Public Property AllowFormGlass As DevExpress.Utils.DefaultBoolean
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Columns
    Public Class TreeListColumn
        Inherits Component

        Private _caption As String = String.Empty
        Private _width As Integer = 75
        ' The list view column that shows this column, once the column is added to a TreeList.
        Friend Header As ColumnHeader

        Public Property FieldName As String
        Public Property Name As String
        Public Property ImageAlignment As StringAlignment
        Public Property ImageIndex As Integer = -1
        Public Property MinWidth As Integer
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If Header IsNot Nothing Then Header.Text = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
                If Header IsNot Nothing Then Header.Width = value
            End Set
        End Property
    End Class

    Public Class TreeListColumnCollection
        Inherits List(Of TreeListColumn)

        Private ReadOnly _owner As DevExpress.XtraTreeList.TreeList

        Friend Sub New(ByVal owner As DevExpress.XtraTreeList.TreeList)
            _owner = owner
        End Sub

        Public Overloads Sub AddRange(ByVal columns As TreeListColumn())
            For Each column As TreeListColumn In columns
                Add(column)
                column.Header = _owner.View.Columns.Add(column.Caption, column.Width)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Nodes
    ''' <summary>
    ''' One row: its cell values, in column order, and a Tag.
    ''' </summary>
    Public Class TreeListNode
        Friend ReadOnly Row As New ListViewItem
        Private ReadOnly _owner As DevExpress.XtraTreeList.TreeList

        Public Property Tag As Object

        Friend Sub New(ByVal owner As DevExpress.XtraTreeList.TreeList)
            _owner = owner
            Row.Tag = Me
        End Sub

        Default Public Property Item(ByVal columnIndex As Integer) As Object
            Get
                If columnIndex < Row.SubItems.Count AndAlso Row.SubItems(columnIndex).Tag IsNot Nothing Then Return Row.SubItems(columnIndex).Tag
                Return Nothing
            End Get
            Set(ByVal value As Object)
                While Row.SubItems.Count <= columnIndex
                    Row.SubItems.Add(String.Empty)
                End While
                Row.SubItems(columnIndex).Tag = value
                Row.SubItems(columnIndex).Text = If(value Is Nothing, String.Empty, value.ToString())
                _owner.RaiseNodeChanged(Me)
            End Set
        End Property
    End Class

    Public Class TreeListNodes
        Implements IEnumerable

        Private ReadOnly _owner As DevExpress.XtraTreeList.TreeList

        Friend Sub New(ByVal owner As DevExpress.XtraTreeList.TreeList)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.View.Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TreeListNode
            Get
                Return CType(_owner.View.Items(index).Tag, TreeListNode)
            End Get
        End Property

        Public Sub Remove(ByVal node As TreeListNode)
            _owner.View.Items.Remove(node.Row)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim nodes As New List(Of TreeListNode)
            For Each row As ListViewItem In _owner.View.Items
                nodes.Add(CType(row.Tag, TreeListNode))
            Next
            Return nodes.GetEnumerator()
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraTreeList
    Public Enum LineStyle
        None
        Percent50
        Solid
    End Enum

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedRow
        ShowOnlyInEditor
    End Enum

    Public Class TreeListOptionsBehavior
        Public Property AllowIncrementalSearch As Boolean
        Public Property AutoNodeHeight As Boolean
        Public Property CloseEditorOnLostFocus As Boolean
        Public Property Editable As Boolean
        Public Property SmartMouseHover As Boolean
    End Class

    Public Class TreeListOptionsLayout
        Public Property AddNewColumns As Boolean
        Public Property StoreAppearance As Boolean
    End Class

    Public Class TreeListOptionsSelection
        Private ReadOnly _view As ListView

        Friend Sub New(ByVal view As ListView)
            _view = view
        End Sub

        Public Property EnableAppearanceFocusedCell As Boolean
        Public Property UseIndicatorForSelection As Boolean

        Public Property MultiSelect As Boolean
            Get
                Return _view.MultiSelect
            End Get
            Set(ByVal value As Boolean)
                _view.MultiSelect = value
            End Set
        End Property
    End Class

    Public Class TreeListOptionsView
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property ShowFocusedFrame As Boolean
        Public Property ShowHorzLines As Boolean
        Public Property ShowIndentAsRowStyle As Boolean
        Public Property ShowIndicator As Boolean
        Public Property ShowRoot As Boolean
        Public Property ShowVertLines As Boolean
    End Class

    Public Class TreeListAppearanceCollection
        Public ReadOnly Property FocusedRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HideSelectionRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property SelectedRow As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property OldNode As DevExpress.XtraTreeList.Nodes.TreeListNode
        Public ReadOnly Property Node As DevExpress.XtraTreeList.Nodes.TreeListNode

        Public Sub New(ByVal oldNode As DevExpress.XtraTreeList.Nodes.TreeListNode, ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode)
            Me.OldNode = oldNode
            Me.Node = node
        End Sub
    End Class

    Public Class NodeChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Node As DevExpress.XtraTreeList.Nodes.TreeListNode

        Public Sub New(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode)
            Me.Node = node
        End Sub
    End Class

    ''' <summary>
    ''' The selected nodes, in list order.
    ''' </summary>
    Public Class TreeListMultiSelection
        Private ReadOnly _view As ListView

        Friend Sub New(ByVal view As ListView)
            _view = view
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _view.SelectedItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DevExpress.XtraTreeList.Nodes.TreeListNode
            Get
                Return CType(_view.SelectedItems(index).Tag, DevExpress.XtraTreeList.Nodes.TreeListNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A flat tree list: a ListView in details view, one row a node.
    ''' </summary>
    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly View As New ListView
        Private _focusedNode As DevExpress.XtraTreeList.Nodes.TreeListNode

        Public Event FocusedNodeChanged(ByVal sender As Object, ByVal e As FocusedNodeChangedEventArgs)
        Public Event NodeChanged(ByVal sender As Object, ByVal e As NodeChangedEventArgs)
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public ReadOnly Property Columns As DevExpress.XtraTreeList.Columns.TreeListColumnCollection
        Public ReadOnly Property Nodes As DevExpress.XtraTreeList.Nodes.TreeListNodes
        Public ReadOnly Property Selection As TreeListMultiSelection
        Public ReadOnly Property OptionsSelection As TreeListOptionsSelection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsLayout As New TreeListOptionsLayout
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property Appearance As New TreeListAppearanceCollection
        Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection
        Public Property FixedLineWidth As Integer
        Public Property SelectImageList As Object
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property TreeLineStyle As LineStyle

        Public Sub New()
            View.View = System.Windows.Forms.View.Details
            View.FullRowSelect = True
            View.HideSelection = False
            View.Dock = DockStyle.Fill
            Controls.Add(View)
            Columns = New DevExpress.XtraTreeList.Columns.TreeListColumnCollection(Me)
            Nodes = New DevExpress.XtraTreeList.Nodes.TreeListNodes(Me)
            Selection = New TreeListMultiSelection(View)
            OptionsSelection = New TreeListOptionsSelection(View)
            AddHandler View.SelectedIndexChanged, AddressOf OnViewSelectionChanged
            AddHandler View.KeyDown, Sub(sender As Object, e As KeyEventArgs) OnKeyDown(e)
            AddHandler View.DoubleClick, Sub(sender As Object, e As EventArgs) OnDoubleClick(e)
        End Sub

        Public Function AppendNode(ByVal nodeData As Object, ByVal parentNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As DevExpress.XtraTreeList.Nodes.TreeListNode
            Dim node As New DevExpress.XtraTreeList.Nodes.TreeListNode(Me)
            View.Items.Add(node.Row)
            Dim values As Object() = TryCast(nodeData, Object())
            If values IsNot Nothing Then
                For index As Integer = 0 To values.Length - 1
                    node(index) = values(index)
                Next
            End If
            Return node
        End Function

        ''' <summary>
        ''' Setting it focuses and selects that node alone.
        ''' </summary>
        Public Property FocusedNode As DevExpress.XtraTreeList.Nodes.TreeListNode
            Get
                Return _focusedNode
            End Get
            Set(ByVal value As DevExpress.XtraTreeList.Nodes.TreeListNode)
                View.SelectedItems.Clear()
                If value IsNot Nothing Then
                    value.Row.Selected = True
                    value.Row.Focused = True
                End If
                SetFocusedNode(value)
            End Set
        End Property

        Friend Sub RaiseNodeChanged(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode)
            RaiseEvent NodeChanged(Me, New NodeChangedEventArgs(node))
        End Sub

        Private Sub SetFocusedNode(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode)
            If node Is _focusedNode Then Return
            Dim oldNode As DevExpress.XtraTreeList.Nodes.TreeListNode = _focusedNode
            _focusedNode = node
            RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(oldNode, node))
        End Sub

        Private Sub OnViewSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            If View.FocusedItem IsNot Nothing Then SetFocusedNode(CType(View.FocusedItem.Tag, DevExpress.XtraTreeList.Nodes.TreeListNode))
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            View.ContextMenuStrip = ContextMenuStrip
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
