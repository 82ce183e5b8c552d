' Declares the designer-side half of a DevExpress ribbon form: the Windows Forms and DevExpress
' controls the form shows, the private state for packet capture, file output and downloads, and
' two user32 imports. Construction runs InitializeComponent to build the controls. The event
' handlers elsewhere in the class read and write the state fields. Dispose tears down the
' component container and then lets the base ribbon form release its own resources.
Imports System.IO
Imports System.Threading
Imports Tamir.IPLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Container for non-visual components such as timers and image lists; Dispose releases it
    ''' together with everything it holds.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents on these control fields lets methods in other parts of this partial class attach
    ''' handlers through Handles clauses. Friend access also lets other code in the same assembly
    ''' reach the controls directly.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LaunchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IERemoveTemporalyInternetFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseFreeDownloaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Windows Forms timer, so its Tick runs on the UI thread; its name suggests polling input,
    ''' which fits the GetAsyncKeyState import below.
    ''' </summary>
    Friend WithEvents TmrCatchKeys As System.Windows.Forms.Timer
    Friend WithEvents ReduceInTaskBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpusToTranslateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowConfigurationTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenOutputDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartCaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopCaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InstallWinPcapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoTutorialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBAddFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second UI-thread timer, separate from the key timer so each can run at its own interval.
    ''' </summary>
    Friend WithEvents TmrUpdateList As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Ribbon control and status bar items; the status bar items are static text or buttons the
    ''' form updates to show counts and state.
    ''' </summary>
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents statusBarNbVideo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusBarPage As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticDownload As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonPlugins As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Tree list showing one row per download, with file name, status and progress columns.
    ''' </summary>
    Friend WithEvents viewDownload As DevExpress.XtraTreeList.TreeList
    Friend WithEvents filename As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Status As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Progress As DevExpress.XtraTreeList.Columns.TreeListColumn
    ''' <summary>
    ''' Three progress-bar editors kept as separate repository items so a progress cell can be drawn
    ''' differently depending on whether the row is converting, downloading or done.
    ''' </summary>
    Friend WithEvents RepositoryItemProgressBarConvert As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBarDownload As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBarDone As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    ''' <summary>
    ''' Second tool strip with play and stop buttons and three labels for a description, an image
    ''' and an image-save action.
    ''' </summary>
    Friend WithEvents ToolStripDraw As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDescription As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripImage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripImageSave As System.Windows.Forms.ToolStripLabel

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string calls on it do not fail before a
    ''' directory is chosen.
    ''' </summary>
    Private _outputDirectory As String = String.Empty
    ''' <summary>
    ''' Device list and selected device from the Tamir.IPLib packet-capture library; capture needs a
    ''' device picked from this list.
    ''' </summary>
    Private _pcapDeviceList As PcapDeviceList
    ''' <summary>
    ''' Capture work runs on this separate thread so the UI thread stays responsive; any control
    ''' access from it has to be marshalled back to the form.
    ''' </summary>
    Private _captureThread As Thread
    Private _pcapDevice As PcapDevice
    ''' <summary>
    ''' Two Long counters for captured data; Long avoids overflow that a 32-bit Integer would hit
    ''' after about 2 GB.
    ''' </summary>
    Private _bytesCaptured As Long
    Private _byteCounter As Long
    Private _captureFileName As String
    ''' <summary>
    ''' File name, stream and binary writer for saving captured data; the writer and stream must
    ''' both be closed when capture ends so buffered bytes reach disk.
    ''' </summary>
    Private _captureStream As FileStream
    Private _captureWriter As BinaryWriter
    ''' <summary>
    ''' Public, so code outside this class can reach the scanner instance.
    ''' </summary>
    Public mScanner As Scanner
    ''' <summary>
    ''' Untyped ArrayList, so its elements come back as Object and need casts when read.
    ''' </summary>
    Private _pendingItems As ArrayList
    Private _downloadCount As Integer
    Private _userControl1 As System.Windows.Forms.UserControl
    Private _userControl2 As System.Windows.Forms.UserControl
    Private _viewHost As ViewHost
    ''' <summary>
    ''' State flags, all False at start; other handlers can check them to decide whether capture,
    ''' download or closing is in progress.
    ''' </summary>
    Private _isCapturing As Boolean = False
    Private _isDownloading As Boolean = False
    Private _isClosing As Boolean = False
    ''' <summary>
    ''' Field initializers run after the base constructor and before the rest of New, so this
    ''' session exists before InitializeComponent runs and its events can be handled from the start.
    ''' </summary>
    Friend WithEvents BS As StreamSession = New StreamSession()

    ''' <summary>
    ''' Auto lets the runtime bind to the ANSI or Unicode export of FindWindow; the result is
    ''' IntPtr.Zero when no top-level window matches the class and title.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "user32" Alias "FindWindow" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' Takes a virtual-key code; in the returned Short, the most significant bit set means the key
    ''' is down at the time of the call.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal p0 As Integer) As Short

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since it creates and wires
    ''' every control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure base disposal runs even if disposing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), never
            ' from the finalizer path, and only if the container was created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Base disposal releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
