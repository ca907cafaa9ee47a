' Holds the shared state and simple properties of a partial master-file form: loading flags, two
' PERPAY records, a set of named DataTables and the interface properties. Setting MasterFile
' builds the window title from the file's description and security ID. Setting Dirty stores the
' flag and shows or clears an asterisk in the status strip's DirtyPanel. The Dirty setter reads
' Mode, so Mode decides whether a change can be marked at all.
Imports System.Data.SqlClient
Imports System.Windows.Forms.MaskedTextBox

Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports System.Data.Common
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.Operations
Imports TELTANORSystem.Databases.Operations.Extensions

Imports PERPAY = TELTANORSystem.Databases.PERPAY
Imports PERSONNEL = TELTANORSystem.Databases.PERSONNEL

Partial Public Class frmACMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Windows Form Designer generated code "
#End Region

    Friend _FormLoading As Boolean = False
    Friend _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    Private _LeaveGroupRec As New PERPAY.M_ABT_LV_GROUP
    Private _ACRules As New PERPAY.M_ABT_AC_RULES
    Private _LastVerifyError As String = ""
    Private _LeaveGroup As New DataTable("_LeaveGroup")
    Private _ServiceYears1 As New DataTable("_ServiceYears1")
    Private _ServiceYears2 As New DataTable("_ServiceYears2")
    Private _RollCode As New DataTable("_RollCode")
    Private _ResetRule As New DataTable("_ResetRule")
    Private _WorkCalendar As New DataTable("_WorkCalendar")
    Private _CalcFTE As New DataTable("_CalcFTE")
    Private _FTECode As New DataTable("_FTECode")
    Private _Overflow As New DataTable("_Overflow")
    Private _BucketData As New DataTable("_BucketData")
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' InitializeComponent comes from the designer region, so controls exist only after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'MasterfileMenu

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            ' Any exception raised while updating the status strip is caught and ignored, so
            ' setting Dirty never throws to the caller.
            Try
                ' When Mode is 0 every assignment stores False, so a form in that mode never shows
                ' unsaved changes.
                If Me.Mode = 0 Then Value = False
                Me._Dirty = Value

                ' The flag has already been stored at this point, so with no status strip manager
                ' or no DirtyPanel item only the display is skipped.
                If Me._SSManager Is Nothing Then Return
                If Me._SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Return

                If Me._Dirty Then
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If

            Catch excep As Exception

            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return Me._ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            Me._ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Int32 Implements _IComplicatedMasterFile.InitialRow
        Get
            Return Me._InitialRow
        End Get
        Set(ByVal Value As Int32)
            Me._InitialRow = Value
        End Set
    End Property

    'property used to perform;
    'load,save, previous, next,audit record
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return Me._MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            Me._MasterFile = Value
            ' Title is left unchanged unless SecurityID is set. For example, a description of
            ' "Rules  " and an ID of " AC1" give "Rules (AC1)".
            If Not Value.SecurityID Is Nothing Then
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    'property used to specify  local variable behaviour
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return Me._Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            ' Only the value is stored here, so changing Mode does not clear a Dirty flag that is
            ' already set.
            Me._Mode = Value
        End Set
    End Property


End Class
