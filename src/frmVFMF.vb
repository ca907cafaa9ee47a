' Designer-side part of a Windows Forms form class that also implements _IComplicatedMasterFile.
' It overrides Dispose to release the designer's component container before the base form cleans
' up. It declares three labels and a block of numbered payroll check boxes. It also declares the
' form's working state: a master-file object, a status-strip manager, the form mode, a dirty flag,
' a title, a starting row, a PERPAY.VOLDED_FREQ value, a sibling table, and a processing flag and
' socket proxy that are shared by every instance.
Imports System.ComponentModel
Imports System.Drawing
Imports QSSSystem.Core.SharedDBGroups
Imports QSSSystem.Databases
Imports QSSSystem.GUI
Imports QSSSystem.GUI.Controls
Imports QSSSystem.Core
Imports QSSSystem.QSSNetBase
Imports QSSSystem.ConstantsAndStructures

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's handle and child controls are still released.
        Try
            ' components stays Nothing unless the designer adds a component that needs a
            ' container, so it must be checked. When disposing is False, the call comes from
            ' finalization and managed objects are not touched.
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
    ''' WithEvents lets Handles clauses bind to these controls' events, and the binding moves
    ''' automatically when a field is reassigned.
    ''' </summary>
    Friend WithEvents QssLabel1 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel2 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel41 As QSSSystem.GUI.Controls.QSSLabel
    ''' <summary>
    ''' The check boxes are declared out of numeric order (44 comes first and 1 comes last). Any
    ''' code that maps them to numbers must use the names, not the declaration order.
    ''' </summary>
    Friend WithEvents qchkPayroll44 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll45 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll46 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll47 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll40 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll36 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll37 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll38 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll39 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll35 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll28 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll29 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll30 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll31 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll32 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll33 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll34 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll27 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll23 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll24 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll25 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll26 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll22 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll15 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll16 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll17 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll18 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll19 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll20 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll21 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll14 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll10 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll11 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll12 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll13 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll9 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll2 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll3 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll4 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll5 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll6 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll7 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll8 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkPayroll1 As QSSSystem.GUI.Controls.QSSCheckBox

    ''' <summary>
    ''' The master-file object this form instance works on.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As QSSSystem.QSSNetBase.QSSStatusStripManager
    ''' <summary>
    ''' Holds the current DATA_FORM_MODE of this form instance.
    ''' </summary>
    Private _Mode As QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Per-instance flag, presumably set when the displayed data changes.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared, so there is one flag for all open frmVFMF instances. If it were made per-instance,
    ''' each window would track processing separately and would no longer see another window's
    ''' activity.
    ''' </summary>
    Private Shared _IsProcessing As Boolean                     'LEAVE STATIC!!
    ''' <summary>
    ''' Shared socket proxy, so every instance of the form uses the same single connection object.
    ''' </summary>
    Private Shared _SearchSocket As QSSSystem.QSSNetBase.QSSSocketProxy              'LEAVE STATIC!!
    Private _InitialRow As Integer
    Private _VolDedFreq As QSSSystem.Databases.PERPAY.VOLDED_FREQ
    ''' <summary>
    ''' A DataTable held per instance alongside the master file.
    ''' </summary>
    Private _Siblings As DataTable
#Region "Private Properties"
#End Region

End Class
