' Holds the disposal logic and the field declarations of a Windows Forms form that implements
' _IComplicatedMasterFile. Dispose releases the designer's component container and then always
' hands off to the base form's disposal. The instance fields keep per-form state, while the Shared
' fields are common to every open instance.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.DatabaseConnection
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports System.Windows.Threading
Imports System.Collections.Generic
Imports TELTANORSystem.GUI
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports TELTANORSystem.WiseQUtilities
Imports TELTANORSystem.GUI.ImageLoader
Imports TELTANORSystem.DataFindFromForm
Imports TELTANORSystem.GUI.Controls.DatabaseComboLib
Imports TELTANORSystem.Validation
Imports TELTANORSystem.GUI.Controls
Imports Scripting
Imports System.Windows.Controls
Imports TELTANORSystem.Reporting.Output
Imports TELTANORSystem.Reporting.Output.SqlStatementBuilder
Imports TELTANORSystem.Databases.MasterFile

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' components stays Nothing when no designer components were created, and disposing is
            ' False when called from finalization, where managed objects must not be touched.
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
    ''' Because these are declared WithEvents, any handler using a Handles clause on them is
    ''' attached automatically when the field is assigned.
    ''' </summary>
    Friend WithEvents tsbQW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEditQW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEditPV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblVacation As TELTANORSystem.GUI.Controls.TELTANORLabel

#Region "Module Level Varianbles"

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    Private _MyTitle As String
    ''' <summary>
    ''' Both Shared fields belong to the class rather than a form instance, so every open frmWCMF
    ''' reads and writes the same processing flag and socket proxy.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _InitialRow As Integer
    Private _Siblings As DataTable
    Private _Calendar As DataTable


#End Region
End Class
