' Declares the designer-managed part of a Windows Forms master-file screen: disposal of the
' designer component container, the menu, toolbar, status strip, combo box, label and grid
' controls, and the per-form state fields used across the class. The class declares that it
' implements _IComplicatedMasterFile, so its members must satisfy that interface. Controls sit in
' WithEvents fields, so any method with a Handles clause on them is hooked up automatically. Grid
' columns are addressed through paired constants, a numeric position and a key string, which must
' stay in step with each other.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Utils
Imports System.Windows
Imports System.Collections.Generic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmACMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws, so the base form's resources are released either way.
        Try
            ' disposing is False when the call comes from the finalizer, so managed components are
            ' only disposed on an explicit Dispose. The Nothing check covers a form whose designer
            ' created no components.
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
    ''' WithEvents makes Handles clauses on these controls attach whenever a field is assigned, and
    ''' reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslAudit As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These combo boxes, labels and grids come from TELTANORSystem.GUI.Controls rather than the
    ''' standard WinForms set, so their behaviour follows that library.
    ''' </summary>
    Friend WithEvents cboSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroups As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboServiceYears As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboServiceYearsCopy As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblHoursDay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblAcrual As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qgrdACBuckets As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qgrdGlobalSite As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents lblServiceYearDesc As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Module level/global variables"

    'This container holds all of the form level variables that have been 
    'moved into this form to support Windows Forms/TELTANOR System Interface
#Region "Form level variables"

#Region "Base Mainframe variables"
    ''' <summary>
    ''' Starts as Nothing, so any code that uses it must run after it has been assigned.
    ''' </summary>
    Private _MasterFile As CMasterfile
    'Will hold a reference to the Status strip manager object contained on this form
    Private _SSManager As TELTANORStatusStripManager

    'holds the current mode of this form
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE  'holds the current mode of this form
    ''' <summary>
    ''' These are short aliases for two DATA_FORM_MODE values, which keeps comparisons against _Mode
    ''' brief. Because they are Const, they are fixed at compile time.
    ''' </summary>
    Private Const MODE_ADDNEW As TELTANOREnumerations.DATA_FORM_MODE = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
    Private Const MODE_ZERO As TELTANOREnumerations.DATA_FORM_MODE = TELTANOREnumerations.DATA_FORM_MODE.UNDEFINED_MODE
    Private _Dirty As Boolean 'track form dirty state
    Private _MyTitle As String

    'Prevents the form from trying to process more than one edit operation at a time.
    Shared _IsProcessing As Boolean = False

    'Will host the socket_proxy object to lauch the search form through.
    Shared _SearchSocket As TELTANORSocketProxy

#End Region

    ''' <summary>
    ''' Defaults to 0 until it is assigned.
    ''' </summary>
    Private _InitialRow As Integer

    ''' <summary>
    ''' Stays Nothing until a table is assigned, so any code that reads it earlier gets Nothing
    ''' instead of an empty table.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Both flags start False on each new form instance. By contrast, the Shared _IsProcessing
    ''' above holds one value for every open instance of this form, so a busy flag set by one form
    ''' is seen by all of them.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    Private _boofromCopy As Boolean = False

    'Accrual Rules Grid Columns
    Private Const _GRD_BUCKET As Integer = 0
    ''' <summary>
    ''' Positions run consecutively from 0 for the bucket to 25 for the overflow column, which gives
    ''' 26 columns. Inserting a column means renumbering every constant after it, along with its
    ''' paired name below.
    ''' </summary>
    Private Const _GRD_ACCR_RATE As Integer = 1
    Private Const _GRD_CARRY_OVER As Integer = 2
    Private Const _GRD_MAX_ACCR As Integer = 3
    Private Const _GRD_CALC_FTE As Integer = 4
    Private Const _GRD_FTE_CODE As Integer = 5
    Private Const _GRD_PROB_VALUE As Integer = 6
    Private Const _GRD_ROLL_CODE As Integer = 7
    Private Const _GRD_RESET_RULE As Integer = 8
    Private Const _GRD_RESET_VAL As Integer = 9
    Private Const _GRD_J As Integer = 10
    Private Const _GRD_A As Integer = 11
    Private Const _GRD_S As Integer = 12
    Private Const _GRD_O As Integer = 13
    Private Const _GRD_N As Integer = 14
    Private Const _GRD_D As Integer = 15
    Private Const _GRD_J2 As Integer = 16
    Private Const _GRD_F As Integer = 17
    Private Const _GRD_M As Integer = 18
    Private Const _GRD_A2 As Integer = 19
    Private Const _GRD_M2 As Integer = 20
    Private Const _GRD_J3 As Integer = 21
    Private Const _GRD_WORK_CAL As Integer = 22
    Private Const _GRD_WORK_CAL2 As Integer = 23
    Private Const _GRD_WORK_CAL3 As Integer = 24
    ''' <summary>
    ''' This is the last column, and its index of 25 is one less than the column count.
    ''' </summary>
    Private Const _GRD_OVERFLOW As Integer = 25

    ''' <summary>
    ''' Each key pairs with the index constant that has the same suffix. The overflow column is the
    ''' one exception: its key is OVFL_BUCKET rather than OVERFLOW, so lookups by name must use that
    ''' text.
    ''' </summary>
    Private Const _GRD_BUCKET_NAME As String = "BUCKET"
    Private Const _GRD_ACCR_RATE_NAME As String = "ACCR_RATE"
    Private Const _GRD_CARRY_OVER_NAME As String = "CARRY_OVER"
    Private Const _GRD_MAX_ACCR_NAME As String = "MAX_ACCR"
    Private Const _GRD_CALC_FTE_NAME As String = "CALC_FTE"
    Private Const _GRD_FTE_CODE_NAME As String = "FTE_CODE"
    Private Const _GRD_PROB_VALUE_NAME As String = "PROB_VALUE"
    Private Const _GRD_ROLL_CODE_NAME As String = "ROLL_CODE"
    Private Const _GRD_RESET_RULE_NAME As String = "RESET_RULE"
    Private Const _GRD_RESET_VAL_NAME As String = "RESET_VAL"
    Private Const _GRD_J_NAME As String = "J"
    Private Const _GRD_A_NAME As String = "A"
    Private Const _GRD_S_NAME As String = "S"
    Private Const _GRD_O_NAME As String = "O"
    Private Const _GRD_N_NAME As String = "N"
    Private Const _GRD_D_NAME As String = "D"
    Private Const _GRD_J2_NAME As String = "J2"
    Private Const _GRD_F_NAME As String = "F"
    Private Const _GRD_M_NAME As String = "M"
    Private Const _GRD_A2_NAME As String = "A2"
    Private Const _GRD_M2_NAME As String = "M2"
    Private Const _GRD_J3_NAME As String = "J3"
    Private Const _GRD_WORK_CAL_NAME As String = "WORK_CAL"
    Private Const _GRD_WORK_CAL2_NAME As String = "WORK_CAL2"
    Private Const _GRD_WORK_CAL3_NAME As String = "WORK_CAL3"
    Private Const _GRD_OVERFLOW_NAME As String = "OVFL_BUCKET"
#End Region


#End Region

End Class
