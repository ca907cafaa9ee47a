' Holds the designer-side half of the partial form frmTT03MF, which inherits Form and implements
' _IComplicatedMasterFile. It declares the toolbar, menu, label, combo box, date picker, text box
' and money text box controls as Friend WithEvents fields, so event handlers can bind to them with
' Handles clauses. Upper-bound constants cover the Oasdi, Medi and PlusMedi amount and rate
' fields. Private fields hold the TXFICA table object, the masterfile, the form mode, and Boolean
' flags for dirtiness, closing, permissions and loading. Dispose releases the designer component
' container before the base form disposes.
Imports OrgSetupQDAL = TELTANORSystem.Databases.PERPAY.ORGSETUP.QDAL
Imports TT03FunTaxDAL = TELTANORSystem.Databases.PERPAY.TT03FunTax.DAL
Imports OrgControl = TELTANORSystem.Generic.OrgControl

Imports FiscalYEndFields = TELTANORSystem.Generic.OrgControl.FiscalYEndFields

Imports GUIControls = TELTANORSystem.GUI.Controls

Imports TELTANORNetShared = TELTANORSystem.ConstantsAndStructures

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws, so the window handle and child controls are always released.
        Try
            ' The container is only touched when disposing is True, because a finalizer-driven
            ' call must not reach other managed objects. The Nothing check covers a form whose
            ' designer never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Toolbar buttons for saving, the add, delete, change and inspect modes, clearing, and
    ''' printing. The names of the Options menu items below follow the same pattern.
    ''' </summary>
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInstaprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_OverridePW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndStay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Change As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Inspect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_ClearForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_PrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Instaprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TELTANOR label, combo box, date picker and text box controls for the sibling selection,
    ''' effective date and comment. Each input has a matching ql-prefixed label.
    ''' </summary>
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlEffDate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents qdpTxficaEffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qtbTxficaComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Oasdi labels. They pair one-to-one with the qmbTxficaOasdi money boxes: gross maximum and
    ''' the Ee, Er and Bo rates.
    ''' </summary>
    Friend WithEvents qlTxficaOasdiGrossMax As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaOasdiRateBo As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaOasdiRateEr As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaOasdiRateEe As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Money text boxes for the Oasdi group. Each has a MAX_OASDI constant below with the same
    ''' suffix.
    ''' </summary>
    Friend WithEvents qmbTxficaOasdiGrossMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaOasdiRateBo As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaOasdiRateEr As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaOasdiRateEe As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Medi money boxes, laid out like the Oasdi group and bounded by the MAX_MEDI constants.
    ''' </summary>
    Friend WithEvents qmbTxficaMediGrossMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaMediRateBo As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaMediRateEr As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxficaMediRateEe As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxficaMediGrossMax As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaMediRateBo As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaMediRateEr As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaMediRateEe As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' InstaPrint component and the control container declared next to it, which sits beside the
    ''' Instaprint toolbar and menu entries.
    ''' </summary>
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents qlTxficaEffDate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' PlusMedi inputs use a Base amount where the other two groups use GrossMax. The Ee, Er and Bo
    ''' rates keep their upper-case suffixes here.
    ''' </summary>
    Friend WithEvents qmbTxficaPlusMediRateBO As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxficaPlusMediRateER As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxficaPlusMediRateEE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxficaPlusMediBase As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxficaPlusMediRateBo As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaPlusMediRateEr As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaPlusMediRateEe As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxficaPlusMediBase As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel

    ''' <summary>
    ''' These are upper bounds for the Medi inputs, stored as Double. The amount bound 999999.99 is
    ''' the largest value with six whole digits and two decimals, so 1000000.00 is above it. The Ee
    ''' and Er rate bounds keep eight decimal places below 1. The Bo bound keeps four, so 0.99995 is
    ''' above the Bo limit but below the Ee limit.
    ''' </summary>
    Private Const MAX_MEDIGROSSMAX As Double = 999999.99
    Private Const MAX_MEDIRATEBO As Double = 0.9999
    Private Const MAX_MEDIRATEEE As Double = 0.99999999
    Private Const MAX_MEDIRATEER As Double = 0.99999999

    ''' <summary>
    ''' PlusMedi bounds repeat the Medi values, with Base taking the place of GrossMax.
    ''' </summary>
    Private Const MAX_PLUSMEDIBASE As Double = 999999.99
    Private Const MAX_PLUSMEDIRATEBO As Double = 0.9999
    Private Const MAX_PLUSMEDIRATEEE As Double = 0.99999999
    Private Const MAX_PLUSMEDIRATEER As Double = 0.99999999

    ''' <summary>
    ''' Oasdi bounds repeat the Medi values exactly. Changing one group does not change the others.
    ''' </summary>
    Private Const MAX_OASDIGROSSMAX As Double = 999999.99
    Private Const MAX_OASDIRATEBO As Double = 0.9999
    Private Const MAX_OASDIRATEEE As Double = 0.99999999
    Private Const MAX_OASDIRATEER As Double = 0.99999999


    ''' <summary>
    ''' Table object for the TXFICA record being edited. It stays Nothing until assigned.
    ''' </summary>
    Private _txfica As TELTANORSystem.Databases.PERPAY.TXFICA 'declare a variable for the table
    ''' <summary>
    ''' Holds the Date default, DateTime.MinValue, unless it is assigned elsewhere.
    ''' </summary>
    Private zerodate As Date

    ''' <summary>
    ''' Masterfile instance behind this form, of type CMasterfile.
    ''' </summary>
    Private _MasterFile As CMasterfile 'Declare a private variable to hold the masterfile
    ''' <summary>
    ''' Our Status Strip Manager.  Will manage our status strip for us .
    ''' </summary>
    ''' <remarks></remarks>
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    'Control State Info----------
    Private _Mode As TELTANORNetShared.TELTANOREnumerations.DATA_FORM_MODE 'The current mode of the Detail Form
    ''' <summary>
    ''' Integer field, 0 until assigned.
    ''' </summary>
    Private _InitialRow As Integer                          'Initial row a specific instance of detail form showing.
    ''' <summary>
    ''' The Boolean state flags below all start False, because that is the default for a Boolean
    ''' field in VB.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    ''' <summary>
    ''' Dirty flag. It starts False, so a freshly created form counts as unchanged.
    ''' </summary>
    Private _Dirty As Boolean                               'Flag to indicate whether the form is dirty
    'End Control State Info------

    'Global Form Variables-------
    ''' <summary>My form title</summary>
    Private _MyTitle As String
    ''' <summary>
    ''' Both strings are Nothing, not empty, until assigned. Code that concatenates them or reads
    ''' their Length needs to allow for that.
    ''' </summary>
    Private Header As String
    Private DistStr As String
    'End Global Form Variables---


    ''' <summary>Custom messages we use for global form</summary>
    Private _MyDefaultTitle As String

    'BEGIN Closing state variables
    Private _FormIsClosing As Boolean
    ''' <summary>
    ''' Flag named for the qddSiblings combo box. Like the other closing-state fields, it is False
    ''' at construction.
    ''' </summary>
    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean
    'END Closing state variables

    'Permissions----
    Private _CanChange As Boolean
    ''' <summary>
    ''' Permissions default to False, so add, change and delete are all off until something grants
    ''' them.
    ''' </summary>
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    'End Permissions

    Private _AddedOnLoad As Boolean

    ''' <summary>
    ''' Boolean flag named for retrieving TT03 tables. It starts False.
    ''' </summary>
    Private _GettingTT03Tables As Boolean


End Class
