' Pay name master file form: it tracks a dirty flag mirrored on the status strip, takes its mode
' and master file from the caller, and caches code and schedule tables. On load it checks the
' user's pay control security, builds tables, fills a shared code table and the schedule tables
' from server master file records, then builds the grid, restores settings, and loads either the
' main window's selected record or a blank grid. Closing with unsaved changes in Edit or Add mode
' asks for confirmation, and settings are saved afterwards.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GlobalServerMethods
Imports TELTANORSystem.Windows
Imports TELTANORSystem.Windows.Controls

Partial Public Class frmPYNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    ''' <summary>
    ''' Holds five elements (indices 0 to 4); _DefPayName below holds three (0 to 2).
    ''' </summary>
    Private _PayName(4) As PERPAY.M_PAY_NAME
    Private _DefPayName(2) As PERPAY.M_PN_DEF_PAY
    Private _LastVerifyError As String = ""
    Private booPayScheduleEntered As Boolean = False
    Private booDefPayScheduleEntered As Boolean = False
    Private WithEvents _selectform As frmMasterFileSelect
    Private _PaySchedule As New DataTable("_PaySchedule")
    Private _PayScheduleMF As New DataTable("_PayScheduleMF")
    Private _DefPayScheduleMF As New DataTable("_DefPayScheduleMF")
    Private _DefPaySchedule As New DataTable("_DefPaySchedule")
    Private _APD As New DataTable("_APD")
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' The setter stores the flag and mirrors it as "*" or blank in the status strip's DirtyPanel;
    ''' any exception there is swallowed, so a failed update never reaches the caller.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                'if this is wired to a checkbox on the toolstrip and is changed during form load, it blows up.
                If Me.Mode = 0 Then
                    ' Whatever is assigned while Mode equals 0 is stored as False.
                    Value = False
                End If
                _Dirty = Value

                'skip while on the add screen
                If _SSManager Is Nothing Then Exit Property
                ' These exits come after the flag is stored, so Dirty stays correct even when
                ' there is no status strip or panel.
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property

                If _Dirty = True Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            Catch ex As Exception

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
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' The title is built only when SecurityID is set, with both parts trimmed: Description
            ' "Pay Names  " and SecurityID "PY01" give "Pay Names (PY01)".
            If Not Value.SecurityID Is Nothing Then
                Me.Title = Trim(Value.Description) + " (" + Trim(Value.SecurityID) + ")"
            End If
        End Set
        Get
            Return _MasterFile
        End Get
    End Property
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
        Get
            Return _Mode
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The prompt appears only when the form is dirty and in Edit or Add mode, and answering No
    ''' cancels the close. SaveSettings still runs even when the close is cancelled.
    ''' </summary>
    Private Sub frmPYNMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.Edit OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.Add Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
        SaveSettings()
    End Sub

    Private Sub frmPYNMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If the third character of the security buffer is anything other than "R", the second
        ' schedule tab is disabled.
        If Mid(UserSecurityManager.USERSEC_PAYCTL.Buffer, 3, 1) <> "R" Then
            tabctrlSchedules.TabPages(1).Enabled = False
        End If
        ' LoadMasterFiles writes to named columns of _PayScheduleMF that it never adds itself, so
        ' those columns must exist before it runs.
        BuildDT()
        LoadMasterFiles()
        GlobalServerCalls.CallForPayrollEditRules()
        ' An added pay name takes the fiscal year the main window lists, preloaded record or none.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.Add Then txtFY.Text = ShortYear(EntryPoint._mainForm.FiscalYear)
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' Every mode except Add with ModeAddNoPreload preloads. The code comes from column 1 of
        ' the current row in the main window's grid.
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.Add OrElse Not ModeAddNoPreload Then
            Dim strCode As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
            SetDropDowns(strCode)
        Else
            LoadBlankGrid()
        End If
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Fills the shared code table and the two schedule tables, and always returns an empty string.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim row As DataRow
        Dim strData() As String
        Dim i As Integer

        ' The table is shared, so columns and the Value primary key are created only the first
        ' time. Its rows are rebuilt on every call, starting with a blank row. A returned code
        ' that is blank or repeated would break the key and throw.
        If modGlobal._PayCodeDataTable.Columns.Count = 0 Then
            Dim colValue As New DataColumn("Value")
            Dim colDescription As New DataColumn("Description")
            Dim colDescriptionCode As New DataColumn("DescriptionCode")
            Dim colCodeDescription As New DataColumn("CodeDescription")
            Dim keys(1) As DataColumn
            modGlobal._PayCodeDataTable.Columns.Add(colValue)
            modGlobal._PayCodeDataTable.Columns.Add(colDescription)
            modGlobal._PayCodeDataTable.Columns.Add(colDescriptionCode)
            modGlobal._PayCodeDataTable.Columns.Add(colCodeDescription)
            keys(0) = colValue
            modGlobal._PayCodeDataTable.PrimaryKey = keys
        End If
        modGlobal._PayCodeDataTable.Rows.Clear()
        row = modGlobal._PayCodeDataTable.NewRow()
        row("Value") = ""
        row("Description") = ""
        row("CodeDescription") = ""
        row("DescriptionCode") = ""
        modGlobal._PayCodeDataTable.Rows.Add(row)

        ' Only records starting with "D" are used. Characters 2-3 hold the code and 4-33 the
        ' description: "01" with "Regular Pay" gives "01 - Regular Pay" and "Regular Pay (01)".
        strData = GlobalServerCalls.CallForMasterFileData("PC  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        For i = 0 To UBound(strData)
            If Mid(strData(i), 1, 1) = "D" Then
                row = modGlobal._PayCodeDataTable.NewRow()
                row("Value") = Mid(strData(i), 2, 2)
                row("Description") = Trim(Mid(strData(i), 4, 30))
                row("CodeDescription") = Mid(strData(i), 2, 2) & " - " & Trim(Mid(strData(i), 4, 30))
                row("DescriptionCode") = Trim(Mid(strData(i), 4, 30)) & " (" & Mid(strData(i), 2, 2) & ")"
                modGlobal._PayCodeDataTable.Rows.Add(row)
            End If
        Next

        ' Characters 4-5 hold the year, 6-11 the code and 14-43 the description. Year "07", code
        ' "BIWKLY" and description "Biweekly" give YearCode "07BIWKLY", Description "BIWKLY -
        ' Biweekly" and DefDescription "07 - BIWKLY - Biweekly".
        strData = GlobalServerCalls.CallForMasterFileData("PS  ", TELTANORClass.UserDiNo, "", "", "", "", "", "", True)
        With _PayScheduleMF
            Dim dv As DataView
            Try
                .Rows.Clear()
            Catch ex As Exception
            End Try
            row = .NewRow()
            row("Year") = ""
            row("Code") = ""
            row("Description") = ""
            row("YearCode") = ""
            row("DefDescription") = ""
            .Rows.Add(row)
            For i = 0 To UBound(strData)
                If Mid(strData(i), 1, 1) = "D" Then
                    row = .NewRow()
                    row("Year") = Mid(strData(i), 4, 2)
                    row("Code") = Mid(strData(i), 6, 6)
                    row("YearCode") = Mid(strData(i), 4, 2) & Mid(strData(i), 6, 6)
                    row("Description") = Mid(strData(i), 6, 6) & " - " & Trim(Mid(strData(i), 14, 30))
                    row("DefDescription") = Mid(strData(i), 4, 2) & " - " & Mid(strData(i), 6, 6) & " - " & Trim(Mid(strData(i), 14, 30))
                    .Rows.Add(row)
                End If
            Next
            _PayScheduleMF.AcceptChanges()
            ' ToTable replaces the field with a new sorted table, so the blank row (empty Year and
            ' Code) sorts first. Any reference still held to the previous table object does not
            ' see these rows.
            dv = New DataView(_PayScheduleMF, Nothing, "Year ASC, Code ASC", DataViewRowState.CurrentRows)
            _PayScheduleMF = dv.ToTable()
            _PayScheduleMF.AcceptChanges()
            ' Copy gives the default schedule list its own table with the same rows, so later
            ' changes to one do not affect the other.
            _DefPayScheduleMF = _PayScheduleMF.Copy()
        End With
        Return ""
    End Function
End Class
