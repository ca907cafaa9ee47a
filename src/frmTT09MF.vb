' Declares the designer-side half of a Windows Forms form that also implements the
' _IComplicatedMasterFile interface, so its layout fields and this state are shared with the other
' partial parts of the class. The fields hold money text boxes paired with labels for current
' rates and for a set of NEW rates and maximums. Constants fix numeric bounds, and private flags
' track mode, dirtiness, closing, saving and permissions across the form's lifetime. Dispose
' releases the designer component container before handing off to the base form.
Option Strict On
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.QSSFC

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT09MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' and only when the designer actually created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles clauses attach to these controls' events
    ''' automatically.
    ''' </summary>
    Friend WithEvents qmbTxcastrsRwRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel23 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsEORate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsEORate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' This group box is declared alongside the NEW rate and maximum controls, which sets those
    ''' values apart from the current ones.
    ''' </summary>
    Friend WithEvents grpCurrentNEW As System.Windows.Forms.GroupBox
    Friend WithEvents qlTxcastrsNEWEORate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNEWEORate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel27 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNEWErRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNEWEeRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNEWRwRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNEWErRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcastrsNEWEeRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcastrsNEWRwRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel31 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel32 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel33 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNewErMax As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNewErMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxcastrsNewEeMax As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNewEeMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxcastrsDBSEERate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsDBSEERate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsDBSERRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsDBSERRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNEWDBSEERate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNEWDBSEERate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcastrsNEWDBSERRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcastrsNEWDBSERRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Local Variables and Constants"
    ''' <summary>
    ''' 999999.99 is the largest two-decimal amount below one million, and 0.999999 is the largest
    ''' six-decimal rate below 1.
    ''' </summary>
    Private Const MAX_GROSS As Double = 999999.99
    Private Const MAX_RATE As Double = 0.999999
    ''' <summary>
    ''' The year bounds are inclusive endpoints of the span 1900 to 2099 and are typed Double like
    ''' the other limits.
    ''' </summary>
    Private Const MAX_YEAR As Double = 2099
    Private Const MIN_YEAR As Double = 1900

    'Standard Variables
    Private _txcastrs As TXCASTRS


    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' Holds the form's current data mode, taken from the shared DATA_FORM_MODE enumeration.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Private _InitialRow As Integer
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    ''' <summary>
    ''' Boolean fields like this start False until code sets them.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private DistStr As String = ""
    Private _FormIsClosing As Boolean
    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean

    ''' <summary>
    ''' The three permission flags start False until code sets them.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    Private _AddedOnLoad As Boolean

    ''' <summary>
    ''' Starts False like the other Boolean state fields.
    ''' </summary>
    Private _GettingTT09Tables As Boolean
    '_frmAddTT09 Property-----------------------------------------
#End Region
End Class
