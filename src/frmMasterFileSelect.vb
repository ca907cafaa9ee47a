' Declares the designer-side part of a master-file selection form: its disposal, the toolbar and
' menu items for text position, case and filter state, the events it raises, and the fields its
' other partial code works with. Range and case choices appear twice, as drop-down items on the
' toolbar and as menu items, all declared WithEvents so Handles clauses can bind to either set.
' Small integer constants encode the filter column, range mode and case mode. Several fields are
' Shared, so every open instance of the form sees the same values.
Option Strict On
Option Explicit On

Imports VelriLia.modGlobals
Imports TELTANORSystem.Data.DataAccess
Imports net.videoteletechnics.wordata
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases
Imports System.Data.SqlClient
Imports TELTANORSystem.Shared
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Data.DTOs
Imports TELTANORSystem.Data.Interfaces
Imports VelriLia.Forms.Payroll
Imports VelriLia.Reports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When called from a finalizer, disposing is False and the managed component list is
            ' left alone.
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
    ''' The toolbar drop-downs and buttons here offer the same range and case choices that the tsm
    ''' menu items further down offer.
    ''' </summary>
    Friend WithEvents tsdTextPosition As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbFilterOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslFilterState As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslRecordCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbRangeStartsWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRangeContains As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRangeEndsWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdCase As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbCaseSensitive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCaseInsensitive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbRangeNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslRange As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslCase As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRangeNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRangeStartsWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRangeContains As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRangeEndsWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCaseSensitive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCaseInsensitive As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These are plain event declarations whose delegate types live elsewhere, so a caller must
    ''' subscribe before the form raises them.
    ''' </summary>
    Public Event ReturnData As ReturnDataEventHandler
    Public Event SetupData As SetupDataEventHandler
    Public Event SetupDataEX As SetupDataEXEventHandler
    Public Event WhatsMyMode As WhatsMyModeEventHandler

    ''' <summary>
    ''' These codes name the column a filter applies to, from 0 for code up to 2 for the
    ''' abbreviation.
    ''' </summary>
    Private Const _C_FILTERBY_CODE As Integer = 0
    Private Const _C_FILTERBY_NAME As Integer = 1
    Private Const _C_FILTERBY_ABBR As Integer = 2

    ''' <summary>
    ''' These codes run from 0 for normal matching to 3 for ends-with, one per range menu item.
    ''' </summary>
    Private Const _C_RANGE_NORMAL As Integer = 0
    Private Const _C_RANGE_STARTSWITH As Integer = 1
    Private Const _C_RANGE_CONTAINS As Integer = 2
    Private Const _C_RANGE_ENDSWITH As Integer = 3

    ''' <summary>
    ''' Case mode has just two codes, 0 for sensitive and 1 for insensitive.
    ''' </summary>
    Private Const _C_CASE_SENSITIVE As Integer = 0
    Private Const _C_CASE_INSENSISTIVE As Integer = 1

    Private _itemCount As Integer
    Private strCallingForm As String
    ''' <summary>
    ''' Because this field is Shared, setting it in one instance changes it for all others.
    ''' </summary>
    Private Shared strMFType As String
    Private booUseOnlyExistingCodes As Boolean
    Public _frmReport As Form
    Private _SSManager As TELTANORStatusStripManager
    Private Shared _masterfilesReceived As Boolean
    Private booReqPayType As Boolean
    Private booReqPayCode As Boolean
    Private booReqPaySched As Boolean
    Private booReqDedProfile As Boolean
    Private booReqRetSystem As Boolean
    Private booReqClass As Boolean
    Private booReqVolDed As Boolean
    ''' <summary>
    ''' The processing flag and the socket proxy below are Shared too, so one busy instance shows as
    ''' busy to every instance.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _RetSysCodes As String
    ''' <summary>
    ''' These column-name fields and the current table are plain instance state, set separately for
    ''' each form.
    ''' </summary>
    Private _UseDatatable As Boolean
    Private _CodeColumnName As String
    Private _DescColumnName As String
    Private _DescByCodeColumnName As String
    Private _DescByNameColumnName As String
    Private _CurrDataTable As DataTable
End Class
