' Declares the form's designer-created controls, grid columns and private state fields, and
' overrides Dispose so that the component container is released along with the form.
Option Strict On
Option Explicit On
Imports System.Windows.Forms
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Utilities.GlobalRoutines
Imports TELTANORSystem.Databases.PERPAY.GlobalRoutines

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' during finalization, and only when the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents qddSSYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    ''' <summary>
    ''' The S_-prefixed columns and the unprefixed columns form two separate from/to/projection
    ''' sets, each ending in a combo-box column for projection type.
    ''' </summary>
    Friend WithEvents colS_FromYear As DataGridViewTextBoxColumn
    Friend WithEvents colS_FromSched As DataGridViewTextBoxColumn
    Friend WithEvents colS_FromModel As DataGridViewTextBoxColumn
    Friend WithEvents colS_ToYear As DataGridViewTextBoxColumn
    Friend WithEvents colS_ToSchedule As DataGridViewTextBoxColumn
    Friend WithEvents colS_ToModel As DataGridViewTextBoxColumn
    Friend WithEvents colS_Projection As DataGridViewTextBoxColumn
    Friend WithEvents colS_ProjectionType As DataGridViewComboBoxColumn
    Friend WithEvents colFromYear As DataGridViewTextBoxColumn
    Friend WithEvents colFromBU As DataGridViewTextBoxColumn
    Friend WithEvents colToYear As DataGridViewTextBoxColumn
    Friend WithEvents colToBU As DataGridViewTextBoxColumn
    Friend WithEvents colProjection As DataGridViewTextBoxColumn
    Friend WithEvents colProjectionType As DataGridViewComboBoxColumn

    ''' <summary>
    ''' Until assigned, the string and array fields below hold Nothing and both Boolean fields hold
    ''' False.
    ''' </summary>
    Private _MySetup As Boolean

    Private _FY2 As String
    Private _FY4 As String
    Private _SelectedFY4 As String
    Private _SelectedFY2 As String

    Private _District As String
    Private _SSManager As TELTANORStatusStripManager
    Private _BargUnits As M_BARG_UNIT()

    Private _SiblingsDroppedDown As Boolean
    Private _MFID As String
End Class
