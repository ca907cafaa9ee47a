' Holds the disposal logic, grid column and menu item fields, numeric limits and state flags of a
' Windows Forms master-file form that implements _IComplicatedMasterFile. Dispose releases the
' components container before the base form disposes itself. The constants set limits for gross
' amounts, rates and years. The private fields keep the current record, the master file object,
' the status strip manager, the form mode, and flags for setup, dirty state, closing, saving and
' permissions.
Imports System.Data.SqlClient
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Reporting

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTT23MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing Then
                ' The check skips disposal when no container was ever created.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these grid columns through Handles clauses.
    ''' </summary>
    Friend WithEvents TxcastrhNewEeRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhNewErRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhNewRwErRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhNewEoErRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhNewDbsEeRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhNewDbsErRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhRfuRate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhRfuRate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhRfuRate3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxcastrhRfuRate4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These menu items are WithEvents so click handlers can attach with Handles.
    ''' </summary>
    Friend WithEvents DeveloperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Generically numbered columns, sixteen in all, declared alongside the named ones.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region

    ''' <summary>
    ''' These are four distinct codes, 1 through 4, so a result compared against one cannot match
    ''' another.
    ''' </summary>
    Private Const CNUMBER As Integer = 1
    Private Const CTEXT As Integer = 2
    Private Const CNULLOREMPTY As Integer = 3
    Private Const CINVALIDPARMS As Integer = 4
    ''' <summary>
    ''' 999999.99 is the largest value with six integer digits and two decimals.
    ''' </summary>
    Private Const MAX_GROSS As Double = 999999.99
    ''' <summary>
    ''' 0.999999 keeps rates just below 1 at six decimal places.
    ''' </summary>
    Private Const MAX_RATE As Double = 0.999999
    ''' <summary>
    ''' The year limits are Doubles, and with the minimum of 1900 they allow 200 years, 1900 through
    ''' 2099.
    ''' </summary>
    Private Const MAX_YEAR As Double = 2099
    Private Const MIN_YEAR As Double = 1900
    ''' <summary>
    ''' Fixed row count of 12.
    ''' </summary>
    Private Const _ROWCOUNT As Integer = 12

    ''' <summary>
    ''' With no initializer, nulldate holds the Date default, midnight on 1 January of year 1.
    ''' </summary>
    Private nulldate As Date
    Private _TXCASTRH As TELTANORSystem.Databases.PERPAY.TXCASTRH
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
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
    Private _GettingTT23Tables As Boolean

End Class
