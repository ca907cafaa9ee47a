' Declares the controls, working state and constants of a Windows Forms master-file form that
' implements _IComplicatedMasterFile. The form has two TELTANORGridNET grids, one single and one
' married, and a tab page of money text boxes for each status, plus first, previous, next and last
' toolbar buttons and menu items. Fixed index constants address the grid columns, each paired with
' a column-name string. Dispose releases the designer component container before handing off to
' the base Form.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.XSchedulerConstants
Imports TELTANORSystem.ConstantsAndStructures.PERPAY
Imports TELTANORSystem.Databases.PERPAY

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' The five married money boxes on page 4 mirror the five single ones declared below, field for
    ''' field (credit factor, credit wage, base tax, base allowance, withholding), so a change to
    ''' one set usually needs the same change to the other.
    ''' </summary>
    Friend WithEvents qtxtPage4MarriedCreditFactor As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4MarriedCreditWage As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4MarriedBaseTax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4MarriedBaseAllowance As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4MarriedWithholding As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel27 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel29 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel30 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtPage4SingleCreditFactor As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4SingleCreditWage As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4SingleBaseTax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4SingleBaseAllowance As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtxtPage4SingleWithholding As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel31 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel22 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel23 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel33 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtPage4Valid As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel32 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtSupRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Both grids share one column layout, addressed by the _GRD_ index and _GRD_NAME_ constants
    ''' below rather than by literal positions.
    ''' </summary>
    Friend WithEvents qgrdSingle As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qgrdMarried As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel124 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem

    Private _txsit45 As TXSIT45

    ''' <summary>
    ''' Upper limits for entered values: DED_CRED_BASE_MAX allows two decimals up to 99999.99,
    ''' OVER_NOTOVER_MAX is a whole six-digit bound, and PCT_MAX stops just under 100, so 100.00
    ''' exceeds it.
    ''' </summary>
    Private Const DED_CRED_BASE_MAX As Double = 99999.99
    Private Const OVER_NOTOVER_MAX As Double = 999999
    Private Const PCT_MAX As Double = 99.99

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE

    ''' <summary>
    ''' These Boolean flags start as False, as Visual Basic fields default to, until code sets them.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private _FormIsClosing As Boolean
    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    Private _AddedOnLoad As Boolean
    Private _GettingTT15Tables As Boolean
    Private _FormLoading As Boolean
    ''' <summary>
    ''' Column indices run 0 to 5 with no gaps. Each index pairs with the _GRD_NAME_ constant that
    ''' has the same suffix, so reordering one list means reordering the other.
    ''' </summary>
    Private Const _GRD_LOW As Integer = 0
    Private Const _GRD_HIGH As Integer = 1
    Private Const _GRD_WITHHOLDING As Integer = 2
    Private Const _GRD_PERCENT As Integer = 3
    Private Const _GRD_OVER As Integer = 4
    Private Const _GRD_MSTAT As Integer = 5

    ''' <summary>
    ''' The name text does not follow the constant suffix. _GRD_LOW (0) maps to "Txsit45Over" and
    ''' _GRD_HIGH (1) to "Txsit45NotOver", while _GRD_OVER (4) maps to "Txsit45OverDisp", so match
    ''' columns by these constants and not by guessing from the words.
    ''' </summary>
    Private Const _GRD_NAME_LOW As String = "Txsit45Over"
    Private Const _GRD_NAME_HIGH As String = "Txsit45NotOver"
    Private Const _GRD_NAME_WITHHOLDING As String = "Txsit45TaxBase"
    Private Const _GRD_NAME_PERCENT As String = "Txsit45TaxPct"
    Private Const _GRD_NAME_OVER As String = "Txsit45OverDisp"
    Private Const _GRD_NAME_MSTAT As String = "Txsit45MStat"

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' when it exists. On the finalizer path (disposing False) managed components are left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
