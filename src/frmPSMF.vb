#Region "Options"
Option Strict On
Option Explicit On
#End Region

#Region "Imports and Namespaces"

Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures

Imports Scripting

Imports System.Windows.Forms
Imports TELTANORSystem.HumanResources

#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPSMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are only released on an explicit Dispose. When this is reached from the
            ' finalizer, disposing is False and other managed objects may already have been
            ' collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its window handle and child
            ' controls even if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The payroll grid's columns are addressed by the _GRD_ index and name constants declared
    ''' below.
    ''' </summary>
    Friend WithEvents qgrdPayrolls As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qcmdRemoveLine As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qcmdAddLine As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qcmdDown As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qcmdUp As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdvanceDates As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents qcmbExpectedPayPeriod As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Form Level Variable Declarations"
    'Primary Masterfile class object
    Private _MasterFile As CMasterfile
    'My Status Strip Manager
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    'Has data on this form changed
    Private _Dirty As Boolean
    'TITLE 
    Private _MyTitle As String
    'Search is open
    Private Shared _IsProcessing As Boolean
    'Shared Search Socket
    Private Shared _SearchSocket As TELTANORSocketProxy
    'Form is being loaded
    'DD's are being loaded
    'are we mode add and not preload.
    'this keeps track of the row to which a search sent us 
    Private _InitialRow As Integer

    'Current Schedules on File

    'Table structure that tells us what happened with verifying this class

    'Table structure holding all of the other files that have the same fiscal year as this one
    Private _Siblings As DataTable
    'Table structure holding all of the payrolls
    'Table structure holding all of the available deferred indicators
    'Table structure holding all of the cycles.

    'A flag indicating that the record was loaded into the forms data set from the database instead 
    'of being added or edited. 

    'System Form

#End Region

#Region "Private Constants"

    'Payroll Grid Control Constants
    Private Const _GRD_PAYROLL As Integer = 0
    ''' <summary>
    ''' Grid column positions run 0 through 8 in display order, from Payroll to Local_Use. Each
    ''' index pairs with the name constant of the same suffix further down, so moving or inserting a
    ''' column means changing both sets together, or index lookups and name lookups will point at
    ''' different columns.
    ''' </summary>
    Private Const _GRD_DEFERRED As Integer = 1
    Private Const _GRD_START As Integer = 2
    Private Const _GRD_END As Integer = 3
    Private Const _GRD_PAID As Integer = 4
    Private Const _GRD_DAYS As Integer = 5
    Private Const _GRD_HOURS As Integer = 6
    Private Const _GRD_WEEKS As Integer = 7
    Private Const _GRD_LOCAL_USE As Integer = 8
    'Payroll GRid Name Constants
    Private Const _GRD_PAYROLL_NAME As String = "Payroll"
    ''' <summary>
    ''' Column names, matched one for one with the index constants above. Keep the spelling and
    ''' order in step with those indexes.
    ''' </summary>
    Private Const _GRD_DEFERRED_NAME As String = "Deferred"
    Private Const _GRD_START_NAME As String = "Start"
    Private Const _GRD_END_NAME As String = "End"
    Private Const _GRD_PAID_NAME As String = "Paid"
    Private Const _GRD_DAYS_NAME As String = "Days"
    Private Const _GRD_HOURS_NAME As String = "Hours"
    Private Const _GRD_WEEKS_NAME As String = "Weeks"
    ''' <summary>
    ''' Local_Use closes both lists, so the grid carries nine columns. A new column would take index
    ''' 9 and needs a matching name constant here.
    ''' </summary>
    Private Const _GRD_LOCAL_USE_NAME As String = "Local_Use"

#End Region

End Class
