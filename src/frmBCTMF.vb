' Declares the designer-side part of a partial Windows Forms class that implements
' _IComplicatedMasterFile. It holds the control fields the designer wires up, the per-form state
' fields, and the index and header constants for a three-column district grid. Dispose releases
' the designer's component container before handing off to the base form. Two fields are Shared,
' so every open instance of the form reads and writes the same processing flag and the same socket
' proxy.
Imports TELTANORNetDatabases.Databases
Imports TELTANORNetDatabases.Databases.OrgDB
Imports QSSNETShared
Imports QSSNETControls
Imports TELTANORNetDatabases
Imports TELTANORNetDatabases.Databases.PayDB
Imports TELTANORNetDatabases.Databases.SecurityDB
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobalFunctions
Imports TELTANORSystem.SharedCode
Imports TELTANORSystem.SharedCode.TELTANORFunctionClass

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBCTMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own resources are still released.
        Try
            ' Managed children are touched only on an explicit Dispose call, when disposing is
            ' True; components stays Nothing when the designer added no non-visual components,
            ' hence the check.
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
    ''' WithEvents lets Handles clauses in the other half of the class attach to these controls;
    ''' assigning a new control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents qtxtBenName17 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtBenName16 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtBenName15 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtBenName14 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtBenName13 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel23 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel20 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Its columns are addressed through the _GRD_DIST_ constants below rather than by literal
    ''' numbers.
    ''' </summary>
    Friend WithEvents qgrdDistricts As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents TeltanorLabel21 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboChangeAll As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmdChangeAll As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qcmdReset As TELTANORSystem.GUI.Controls.TELTANORCommandButton

#Region "Members"

#Region "Members - General Form Members"
    ''' <summary>
    ''' These reference fields have no initializer, so they are Nothing until code elsewhere in the
    ''' class assigns them.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared, so one value spans all instances of this form rather than one per window.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
#End Region

#Region "Members - Search Socket Connection"
    ''' <summary>
    ''' Also Shared, so every instance of the form goes through the same proxy object, and replacing
    ''' it from one window affects the others.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
#End Region

#Region "Members - Page Specific"

    ''' <summary>
    ''' Both loading flags start False, because Boolean fields default to False until set.
    ''' </summary>
    Private _FormLoading As Boolean
    Private _DDLoading As Boolean
    Private _InitialRow As Integer

    ''' <summary>
    ''' Dim at class level declares a Private field, and the array stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim _BenefitCtl As BENEFIT_CTL()

    Private _LastVerifyError As String

    Private _Siblings As DataTable

    ''' <summary>
    ''' Created with New at construction, so unlike _Siblings these tables are never Nothing before
    ''' first use.
    ''' </summary>
    Private _Mask As New DataTable
    Private _Districts As New DataTable

    Private _CurrentFormat As String

    Private _boofromDelete As Boolean

#End Region

#End Region

#Region "Defines - Grid Columns"

    ' District Grid Columns
    Private Const _GRD_DIST_NUM As Integer = 0
    ''' <summary>
    ''' Column indexes run 0 to 2 in display order. Each index pairs with the header-name constant
    ''' of the same suffix below, so changing one means changing its partner.
    ''' </summary>
    Private Const _GRD_DIST_NAME As Integer = 1
    Private Const _GRD_DIST_MASK As Integer = 2

    ' District Grid Names
    Private Const _GRD_DIST_NUM_NAME As String = "Dist No."
    Private Const _GRD_DIST_NAME_NAME As String = "Dist Name"
    Private Const _GRD_DIST_MASK_NAME As String = "Mask"

#End Region

End Class
