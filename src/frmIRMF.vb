Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.TELTANOR
Imports TELTANORSystem.GUI.Classes
Imports TELTANORSystem.Core
Imports TELTANORSystem.Databases.PERPAY

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIRMF
    Inherits System.Windows.Forms.Form

    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone. The container can also be Nothing if no designer components were ever
            ' added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must stay in Finally so the base class always releases its window handle and
            ' its controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents qgrdGlobalSite As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qchkSiteDemo As System.Windows.Forms.CheckBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtExtSiteNum As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qchkUseMapping As System.Windows.Forms.CheckBox
    Friend WithEvents qchkIgnoreEmp As System.Windows.Forms.CheckBox
    Friend WithEvents qgrdDays As TELTANORSystem.GUI.Controls.TELTANORGridNET

#Region "Private members"
    ''' <summary>
    ''' This is the CMasterfile instance held by this form. Each form instance has its own copy,
    ''' unlike the Shared fields below.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager                            ' manages the status messages
    Private _Mode As DATA_FORM_MODE                                        ' form mode (Adding, Updating, Viewing)
    Private _Dirty As Boolean                                              ' if the user changed the data
    Private _MyTitle As String                                             ' holds the forms main title
    ' shared data to keep track between instances of the same form
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' One proxy is shared by all instances. The Dispose method above does not touch it, so closing
    ''' a form leaves it as it was.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy

    Private _InitialRow As Integer
    Private _LeaveGroupRec As M_ABT_LV_GROUP
    Private _IntRules As D_ABT_INT_RULES

    Private _Siblings As DataTable

    ''' <summary>
    ''' These are fixed zero-based positions 0, 1 and 2. They must match the column order of
    ''' whatever they index. Reordering or inserting columns without updating these values would
    ''' make code read the wrong column.
    ''' </summary>
    Private Const _GRD_FROM_HOURS As Integer = 0
    Private Const _GRD_TO_HOURS As Integer = 1
    Private Const _GRD_ABS_HOURS As Integer = 2

#End Region

End Class
