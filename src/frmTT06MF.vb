' Declares the controls and private state of a Windows Forms master-file form that implements
' _IComplicatedMasterFile and is marked as designer-generated. The controls include a tab control
' with four pages, a tool strip of action buttons, five money text boxes, a comment text box,
' import and export menu items with save and load file dialogs, and inpMain of type
' TELTANORInstaPrint. Because the controls are WithEvents fields, any Handles clause in the class
' can bind to their events. The private fields in the IComplicatedMasterFile region hold the
' form's mode, initial row, permission flags and other Boolean flags that all members of the class
' share.
Imports TELTANORNetBase.Interfaces.MasterFiles
Imports TELTANORNetBase.TELTANORNetBase
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Utilities
Imports TELTANORSystem.Databases.PERPAY
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Follows the Windows Forms designer pattern of an IContainer field for components that are
    ''' not controls; it is Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Assigning a different control to any WithEvents field detaches the Handles-bound handlers
    ''' from the old instance and attaches them to the new one, so replacing a control changes which
    ''' object raises the handled events.
    ''' </summary>
    Friend WithEvents TeltanorLabel93 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel94 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel95 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel96 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel97 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel98 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel99 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbTxsit05Comment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInstaprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents TeltanorLabel23 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel22 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents TeltanorLabel21 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' The four StdDed inputs and TaxCredit share the TELTANORMoneyTextBoxControl type rather than
    ''' the plain TextBox used by TextBox1.
    ''' </summary>
    Friend WithEvents qmbTxsit05TaxCredit As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxsit05StdDedH As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxsit05StdDedM2 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxsit05StdDedM1 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxsit05StdDedS As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents tsbImport As ToolStripButton
    Friend WithEvents tsbExport As ToolStripButton
    Friend WithEvents mnuImport As ToolStripMenuItem
    Friend WithEvents mnuExport As ToolStripMenuItem
    Friend WithEvents fsdSave As SaveFileDialog
    Friend WithEvents fsdLoad As OpenFileDialog

#Region " Windows Form Designer generated code "

#End Region

#Region "Constants"
#End Region

#Region " Form Properties - IComplicatedMasterFile "

    ''' <summary>
    ''' _MasterFile and _SSManager start as Nothing, so any member that reads them must run after
    ''' they are assigned.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' _Mode holds the zero value of DATA_FORM_MODE until it is assigned, and _InitialRow starts at
    ''' 0.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _InitialRow As Integer
    ''' <summary>
    ''' Every Boolean flag from here down starts as False when the form is constructed, so a flag
    ''' read before it is set reports the negative case; for example, a new form has _Dirty False
    ''' and _SaveSuceeded False.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    Private _Dirty As Boolean
    ''' <summary>
    ''' _MyTitle starts as Nothing rather than a string value, so any string operation on it before
    ''' assignment must allow for Nothing.
    ''' </summary>
    Private _MyTitle As String
    Private _FormIsClosing As Boolean
    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean
    ''' <summary>
    ''' _CanChange, _CanAdd and _CanDelete are plain instance fields, so each keeps its last
    ''' assigned value for the life of the form instance.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    Private _AddedOnLoad As Boolean
    Private _GettingTT06Tables As Boolean
#End Region

End Class
