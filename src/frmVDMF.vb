' Declares the designer-side half of a Windows Forms data-entry form that implements
' _IComplicatedMasterFile. It declares the menu, toolbar, status strip and labelled text and combo
' boxes, the per-form state kept in the "Global Data" region, and the Dispose override. Two of the
' state fields are Shared, so every open instance of the form reads and writes the same value for
' them. Dispose releases the designer's component container and then always hands off to the base
' form, whatever happens in between.
Imports TELTANORSystem.BusinessComponents
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.HelperFunctions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVDMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods elsewhere in the partial class bind to these controls'
    ''' events through Handles clauses. Friend makes them reachable from other code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The First, Previous, Next and Last menu items have matching toolbar buttons (tsbFirst to
    ''' tsbLast), and Save, Delete, Clear, Print Screen and Exit are paired the same way. Handler
    ''' code may need to treat each pair alike.
    ''' </summary>
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The status strip holds two labels, tslStatus and tslAudit, which can be updated separately.
    ''' </summary>
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslAudit As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The input controls from here down are the project's own TELTANORSystem.GUI.Controls types
    ''' rather than the stock WinForms classes. Their behaviour comes from that library.
    ''' </summary>
    Friend WithEvents cboSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCode As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Several input controls carry a "q" prefix (qtxtName, qtxtAbbr, qtxtPayeeName, qtxtAddress1
    ''' to 3, and qlblAddress), while others such as txtCode and txtZIPMail do not. Code that walks
    ''' controls by name prefix will treat these groups differently.
    ''' </summary>
    Friend WithEvents qtxtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel41 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAbbr As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtPayeeName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qlblAddress As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtZIPMail As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblZIPMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblStateMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbStateMail As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblCityMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCityMail As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbClass As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbDefSubjectivity As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbOtherVolDed As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbBenefitMappyingGroup As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbPaymentCycle As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbVLDOverrideRule As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSeparator As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblBottomText As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Global Data"

    ''' <summary>
    ''' These fields are instance state, one set per open form, apart from the two Shared fields
    ''' below.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' The form's mode is held as a DATA_FORM_MODE enumeration value rather than a plain flag, so
    ''' more than two states are possible.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' A Boolean dirty flag starts as False when the form is created.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared makes this flag one value for the whole class. If one instance sets it, every other
    ''' open instance sees it set until it is cleared.
    ''' </summary>
    Private Shared _IsProcessing As Boolean

    ''' <summary>
    ''' The socket proxy is Shared as well, so all instances use one reference. Replacing or
    ''' releasing it from one form affects the others.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy

    Private _InitialRow As Integer

    '-- Global Structures
    Private _VolDed As New VOL_DEDS

    Private _GlobalSubj As String
    ''' <summary>
    ''' A class-level Dim is Private by default, so this table is private per-instance state like
    ''' the fields above it.
    ''' </summary>
    Dim _Siblings As DataTable

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' The container is only touched when disposing is True, meaning an explicit Dispose
            ' call rather than finalization. It is also skipped when the designer never created
            ' the container, so components is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose disposes the controls in the form's Controls collection.
            ' Skipping this call would leave their window handles and resources unreleased.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
