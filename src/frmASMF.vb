' Declares part of a Windows Forms form that implements _IComplicatedMasterFile: twenty numbered
' leave-group combo boxes with their labels, the form's state fields, and the Dispose override.
' The controls are declared Friend WithEvents, so event handlers elsewhere in this partial class
' can attach to them with Handles clauses. Two fields are Shared, so every open instance of the
' form sees the same values. Dispose releases the designer component container and then always
' passes control to the base form.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let handlers bind through Handles clauses naming these fields, so renaming
    ''' or removing one breaks any handler that refers to it. Label numbers do not follow the combo
    ''' box numbers (for example, TeltanorLabel6 is declared just before cboLeaveGroup20), so only
    ''' the layout code shows which label sits beside which box.
    ''' </summary>
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup20 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup19 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup18 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup17 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel20 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup16 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel21 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup15 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel22 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup14 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel23 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup13 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup12 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup11 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup10 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup9 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup8 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup7 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboLeaveGroup1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region " Class Level Member Variables "

    ''' <summary>
    ''' These per-instance fields are private, so only code within frmASMF reads or writes them.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Because this field is Shared, one value is held for all instances of frmASMF, and a change
    ''' made by one open form is seen by every other.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' This field is also Shared, so all instances of the form use one socket proxy reference
    ''' rather than one each.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _InitialRow As Integer
    Private _RollCodeRec As M_ABT_ROLL_CODE
    Private _ACSchedule As M_ABT_AC_SCHED
    Private _ACScheduleCopy As M_ABT_AC_SCHED
    Private _Siblings As DataTable
    Private _CopyFrom As DataTable
    Private _CurrentFormat As String
    Private _CurrentAccrualTimes As Integer

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and managed components
            ' are left alone. The Nothing check covers a form whose component container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form's Dispose is called with the same flag, so the form's controls and
            ' window handle are released even when components is Nothing.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
