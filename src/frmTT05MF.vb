Option Strict On
Option Explicit On
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT05MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbDiNo As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxwcmpMaxAmt5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxwcmpMaxAmt2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpMaxAmt5 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxwcmpMaxAmt2 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxwcmpMaxAmt4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxwcmpMaxAmt1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpMaxAmt4 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxwcmpMaxAmt1 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxwcmpMaxAmt3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpMaxAmt3 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxwcmpRate5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpRate5 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxwcmpRate4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpRate4 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxwcmpRate3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxwcmpRate3 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxwcmpEffDate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Controls Form Variables"
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to the dialog's events. Assigning a new instance
    ''' moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents _frmAddTT05 As frmAddTT05
    Private WithEvents _frmDeleteWCMPTable As frmDeleteTT05
#End Region
#Region "Form Fields and Properties"
    ''' <summary>
    ''' This is the largest value with six whole digits and two decimals, e.g. 999999.99, which
    ''' suits the band maximum amounts.
    ''' </summary>
    Private Const MAX_GROSSMAX As Double = 999999.99
    ''' <summary>
    ''' This is the largest value with two whole digits and four decimals, e.g. 99.9999, a finer
    ''' scale than the money amounts.
    ''' </summary>
    Private Const MAX_RATE As Double = 99.9999
    Private _txwcmp As TXWCMP
#Region "Table Access"

    Private _MasterFile As CMasterfile
#End Region
#Region "Standard Patterns"
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE  ' Current Mode of Form (Add, Change)
    Private _InitialRow As Integer                                            ' Initial row to display - 0 = first element

    Private _CalledGetRecord As Boolean ' Used to tell the calling window that we accessed more than 1 row of a table during this instance of this form.
    ' By knowing that more than 1 row is being accessed it makes the calling form redraw their screen data after this form
    ' is closed a second time.  The calling forms know to look at the public parameter GetNewRow which will be populated
    ' with the ID of the row selected in this form.

    Private _MySetup As Boolean ' Flag to tell the program whether we have already been through set up,
    ' This flag is used as a check when the resize event is processed
#End Region
#Region "Mode Related Fields"
    Private _ModeAddNoPreload As Boolean            ' True -> form mode is add and we are not preloading
    ''' <summary>
    ''' Like the other Boolean flags here, this starts False when the form is created.
    ''' </summary>
    Private _Dirty As Boolean
#End Region
#Region "Title Fields and Properties"
    Private _MyTitle As String ' Contains the title at the top of form
#End Region
#Region "Flags and other needed fields"
    Private _FormIsClosing As Boolean 'This holds the state of whether the form is closing or not.

    Private _IgnoreQddSiblingsChange As Boolean ' This controls when the selected changed event is processed when the previous or next buttons are used
    ' If this flag is set to true then we know that the press of the next or previous button is being processed and we ignore the
    ' selected event of the combo box qddSiblings

    Private _SaveSuceeded As Boolean ' This flag indicates whether the save has been suceeded or not. It is used to check
    ' more fields of the loaf after the save has ben suceeded

    Private _CanChange As Boolean
    ''' <summary>
    ''' These flags read False until assigned, so add, change and delete all start out not
    ''' permitted.
    ''' </summary>
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean

    Private _AddedOnLoad As Boolean
#End Region
#Region "Tax tables"
    Private _GettingTT05Tables As Boolean
    Private _FormLoaded As Boolean
#End Region
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form releases its handle and child controls even
        ' when disposing the component container throws.
        Try
            ' The container is released only on an explicit Dispose call, not from the
            ' finalizer path where disposing is False. It is Nothing when no designer
            ' component needed one, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
