' Holds the designer half of a partial Windows Forms class that implements
' _IComplicatedMasterFile, declaring its controls and the fields its other members share. Dispose
' releases the designer's component container before the base form. Six text boxes and six combo
' boxes carry the numbers 1 to 6, and two fields are Shared, so every open instance sees the same
' values.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports System.Drawing.Printing
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' The container may be Nothing when the designer needed none, and it is released only
            ' on an explicit Dispose, not on the finalizer path.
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
    ''' Declaring the controls WithEvents lets methods of this class handle their events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents qtxtPAFTitle2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtPAFTitle6 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtPAFTitle5 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtPAFTitle4 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtPAFTitle3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtPAFTitle1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbField2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbField3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbField4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbField5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbField6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbField1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region " Class Level Variables "

    ''Managers and Controllers
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    ''Mode Indicators
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String

    ''Concurrency Indicators
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' Like _IsProcessing above, this proxy is Shared, so all instances of frmPFMF share one value
    ''' rather than holding one each.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
    '' Performance improvement for ADD
    ''ESC Key position in Search Screen
    Private _InitialRow As Integer
    ''Data Messaging
    Private _PAFAction As TELTANORSystem.Databases.PERPAY.M_PAF_CODES

    'Message Variables
    Dim msmfMasterFile As SimpleMasterFileData

    'Verify Error

    ''Combo Variables
    Private _Siblings As DataTable

    ''Scripting Variables

#End Region

    ''' <summary>
    ''' These per-instance fields start as 0, Nothing and Nothing until assigned.
    ''' </summary>
    Private lngBlankLines As Long
    Private strHoldArray() As String
    Private strHoldtxtComments As String
End Class
