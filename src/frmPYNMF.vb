' Declares part of a Windows form class that holds two grid controls, two command buttons,
' per-form state and the column layout of the pay schedule grid. Dispose releases the designer's
' component container before handing off to the base form. The integer column constants pair
' one-to-one with the string column name constants, so a column can be found by position or by
' name.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.DatabasesSupportingFunctions
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Security
Imports TELTANORSystem.ExceptionHandler
Imports TELTANORSystem.TELTANORInterfaces
Imports TELTANORSystem.Databases.Script
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPYNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose, and only if a container was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents qgrdPaySchedules As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qgrdDeferredPaySchedule As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qcmdRemoveLine As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qcmdAddLine As TELTANORSystem.GUI.Controls.TELTANORCommandButton

#Region "Class Variables"

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String

    ''' <summary>
    ''' These two fields are Shared, so every instance of this form sees the same value, unlike the
    ''' per-instance fields around them.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _InitialRow As Integer

    Private _PayScheduleCodesAndNames() As GlobalServerCalls.PayScheduleCodeAndName
    Private _Siblings As DataTable

#End Region


#Region "Form Variables"

#Region "Form"

#Region "Grid Constants"

    'Grid constants - schedule list for 1st tab
    Private Const _GRD_PAY_SCHEDULE As Integer = 0
    ''' <summary>
    ''' Indexes run from 0 to 11 without gaps: the schedule column, a lookup column, then ten pay
    ''' code columns, so pay code column N sits at index N + 1.
    ''' </summary>
    Private Const _GRD_PAY_CODE_LOOKUP As Integer = 1
    Private Const _GRD_PAY_CODE1 As Integer = 2
    Private Const _GRD_PAY_CODE2 As Integer = 3
    Private Const _GRD_PAY_CODE3 As Integer = 4
    Private Const _GRD_PAY_CODE4 As Integer = 5
    Private Const _GRD_PAY_CODE5 As Integer = 6
    Private Const _GRD_PAY_CODE6 As Integer = 7
    Private Const _GRD_PAY_CODE7 As Integer = 8
    Private Const _GRD_PAY_CODE8 As Integer = 9
    Private Const _GRD_PAY_CODE9 As Integer = 10
    Private Const _GRD_PAY_CODE10 As Integer = 11

    'Column names for the grids
    Private Const _GRD_PAY_SCHEDULE_NAME As String = "Pay_Sch"
    ''' <summary>
    ''' Each name matches the index constant with the same suffix, e.g. _GRD_PAY_CODE3 is index 4
    ''' and is named "Pay Codes3". Keep both lists in step when adding or moving a column.
    ''' </summary>
    Private Const _GRD_PAY_CODE_LOOKUP_NAME As String = "Pay Code Lookup"
    Private Const _GRD_PAY_CODE1_NAME As String = "Pay Codes1"
    Private Const _GRD_PAY_CODE2_NAME As String = "Pay Codes2"
    Private Const _GRD_PAY_CODE3_NAME As String = "Pay Codes3"
    Private Const _GRD_PAY_CODE4_NAME As String = "Pay Codes4"
    Private Const _GRD_PAY_CODE5_NAME As String = "Pay Codes5"
    Private Const _GRD_PAY_CODE6_NAME As String = "Pay Codes6"
    Private Const _GRD_PAY_CODE7_NAME As String = "Pay Codes7"
    Private Const _GRD_PAY_CODE8_NAME As String = "Pay Codes8"
    Private Const _GRD_PAY_CODE9_NAME As String = "Pay Codes9"
    Private Const _GRD_PAY_CODE10_NAME As String = "Pay Codes10"
#End Region
#End Region


#End Region


End Class
