' A main window form, declared as a designer partial class, that holds its toolbar buttons, menu
' items, image lists, tree and search controls and a split container as WithEvents fields, plus
' the state its other members share: masterfile handlers, the current data-form mode, grid column
' and sort settings, filter flags and security objects. It also declares Win32 calls for changing
' window styles and letting a mouse drag act on the frame. The constructor builds the controls
' through InitializeComponent, and Dispose releases the designer's component container before the
' base form.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORNetBase.ITerminator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets methods with Handles clauses attach to them, and many
    ''' toolbar buttons (tsb) have a menu item (tsm) with the same suffix.
    ''' </summary>
    Friend WithEvents tsmAutoSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCreateReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmClearFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmPrintGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExpandAllBranches As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCollapseAllBranches As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddNewNoPreload As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAutoSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCreateReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGridOutput As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlHidden As System.Windows.Forms.Panel
    Friend WithEvents imgEnabled As System.Windows.Forms.ImageList
    Friend WithEvents imgDisabled As System.Windows.Forms.ImageList
    Friend WithEvents imgTree As System.Windows.Forms.ImageList
    ''' <summary>
    ''' These two fields use a custom label type from the TELTANORSystem library rather than a
    ''' standard Windows Forms label.
    ''' </summary>
    Friend WithEvents qlMasterFileInfo As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents imgOther As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCopySalarySchedules As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmCopySalarySchedules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdHidden4 As System.Windows.Forms.Button
    Friend WithEvents tsbCopyDAPN As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmCopyDAPN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMainTreeColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFocusResultsGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TeltanorSearchBoxWF1 As TELTANORSystem.TELTANORSearchBoxWF
    Friend WithEvents qchkHideInactive As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Like the other Boolean fields without an initializer here, this one starts as False.
    ''' </summary>
    Private DoNotCloseComplexMasterFiles As Boolean

    Private _frmCopySalarySchedule As frmCopySalarySchedule
    Private _frmCopyDAPN As frmCopyDAPN

    ''' <summary>
    ''' The array is Nothing until code assigns it, so it must be created before any column's sort
    ''' direction is read or stored.
    ''' </summary>
    Private _ColumnSortDirections As SortOrder()
    Private _SortColumn As Integer

    Public _MainFormClosing As Boolean

    Private Const BASE_YEAR As Integer = 1899

    Private Const MODE_PANEL As Short = 2 '2 assigned 12/21
    Private Const TEXT_PANEL As Short = 1

    Private Const TELTANOR_PANEL As Short = 3 'this one doesn't seem to work

    'Images for the tool bar
    Private Const COOL_SAVE As Short = 0
    ''' <summary>
    ''' The indices skip 2, 5, 12, 16 and 18, so each constant must match a real image position and
    ''' cannot simply be renumbered to close the gaps.
    ''' </summary>
    Private Const COOL_PROCESS As Short = 1
    Private Const COOL_EXPAND_TREE As Short = 3
    Private Const COOL_COLLAPSE_TREE As Short = 4
    Private Const COOL_INSPECT As Short = 6
    Private Const COOL_UPDATE As Short = 7
    Private Const COOL_ADD As Short = 8
    Private Const COOL_ADD_NO_PRELOAD As Short = 9
    Private Const COOL_COPY_SAL_SCHED As Short = 10
    Private Const COOL_COPY_DAPN As Short = 11
    Private Const COOL_AUTO_SELECT As Short = 13
    Private Const COOL_REPORT As Short = 14
    Private Const COOL_CLEAR_FILTER As Short = 15
    Private Const COOL_PRINT_GRID As Short = 17
    Private Const COOL_PRINT_FORM As Short = 19
    Private Const COOL_DELETE As Short = 20


    'Textboxes
    Private Const TXT_DI As Short = 0
    ''' <summary>
    ''' The values 0 to 5 form one contiguous set of indices, with the range "from" box at 4 and the
    ''' "to" box at 5, even though they are declared in the opposite order.
    ''' </summary>
    Private Const TXT_FY As Short = 1
    Private Const TXT_NAME As Short = 2
    Private Const TXT_CODE As Short = 3
    Private Const TXT_CODE_RANGE_TO As Short = 5
    Private Const TXT_CODE_RANGE_FROM As Short = 4

    Private Const ROW_COLOR As Integer = 13158655

    'This array will hold the Masterfile handlers
    Private mmfFiles() As CMasterfile

    'This variable is the Enumeration variable that holds the current mode
    Private mfmMode As TELTANOREnumerations.DATA_FORM_MODE

    'This array holds the columns for the grid space
    Private mcdColumnData() As ColumnData

    'This variable holds the manager that controls the status bar
    Private _SSManager As TELTANORNetBase.TELTANORStatusStripManager

    'this is only used for complex MF's (String Variable Array)
    Private mstrGridData() As String

    'Manage AutoSelect
    Private mblnAutoSelect As Boolean
    ''' <summary>
    ''' The explicit False initializers match the Boolean default, so they change nothing at run
    ''' time.
    ''' </summary>
    Private mblnAscending As Boolean
    Private _IsForcedTermination As Boolean = False
    Private _NodeMouseDoubleClicked As Boolean = False
    Private _ClickDisabled As Boolean
    Private SecFlag As String

    'Sorting variables for simple Mf's
    Private qcolColToSort As Collection
    ''' <summary>
    ''' These VB Collection objects are Nothing until created and use one-based indexing, unlike the
    ''' zero-based arrays in this class.
    ''' </summary>
    Private qcolNumeric As Collection
    Private qcolDescending As Collection

    'this is what's currently selected
    Private mcmCurrentMasterFile As CMasterfile  ' currently selected MF
    ''' <summary>
    ''' The array is Nothing until assigned, so code must test it before reading its bounds.
    ''' </summary>
    Private mstrEditedCodes() As String ' the edited codes (re-coded)
    Private mFilterChanged As Boolean


    Private mblnGlobalRetSysUser As Boolean


    'used for moving the form
    'API Functions
    Const WM_NCLBUTTONDOWN As Short = 161
    ''' <summary>
    ''' After ReleaseCapture, sending WM_NCLBUTTONDOWN (161) with hit-test code HTLEFT (10) or
    ''' HTRIGHT (11) makes Windows handle the press as one on that edge of the frame.
    ''' </summary>
    Const HTLEFT As Short = 10
    Const HTRIGHT As Short = 11

    Private Const SWP_DRAWFRAME As Short = &H20S
    Private Const SWP_NOMOVE As Short = &H2S
    Private Const SWP_NOSIZE As Short = &H1S
    Private Const SWP_NOZORDER As Short = &H4S
    ''' <summary>
    ''' The flags combine to 1 Or 2 Or 4 Or &amp;H20 = &amp;H27 (39), so SetWindowPos keeps the
    ''' size, position and Z order and only redraws the frame after a style change.
    ''' </summary>
    Private Const SWP_FLAGS As Integer = SWP_NOSIZE Or SWP_NOMOVE Or _
    SWP_NOZORDER Or SWP_DRAWFRAME

    ''' <summary>
    ''' Passing GWL_STYLE (-16) to GetWindowLong or SetWindowLong reads or writes the window's style
    ''' bits, and WS_THICKFRAME (&amp;H40000) is the sizing-border bit within them.
    ''' </summary>
    Private Const GWL_STYLE As Short = (-16)
    Private Const WS_THICKFRAME As Integer = &H40000

    Private defTVStyle As Integer
    Private defFrameStyle As Integer
    Private IsMouseDown As Boolean

    ''' <summary>
    ''' A SortedList keeps its entries ordered by key and throws when Add is given a key already
    ''' present.
    ''' </summary>
    Private _Prevvalues As SortedList(Of String, String)

#Region "API Calls"
    'Getting rid of the backgound, caption and sizeable outline
    Private Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' These declarations use the ANSI entry points and pass the window handle as a 32-bit Integer.
    ''' </summary>
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Private Declare Function SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    'Functions to move the form
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
#End Region
    ''' <summary>
    ''' Being Shared, this array is one value for all frmMain instances, and it starts as Nothing.
    ''' </summary>
    Friend Shared _LinkNodes() As LinkNode = Nothing

#Region "IT Resizing Variables"
    ''' <summary>
    ''' These fields are Nothing until assigned, so security checks that use them depend on that
    ''' having happened first.
    ''' </summary>
    Private mDAPSecurity As UserSecurityManager.USERSEC_PP0020
    Private mDAPNSecurity As UserSecurityManager.USERSEC_PP0022
#End Region

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent creates it, so no
    ''' code that touches controls may run before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, Dispose was reached from finalization, so managed
            ' components are not touched; the check on components also covers forms where the
            ' designer never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
