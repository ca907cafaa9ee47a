' Screen-state and server-record logic for a calendar master-file form: it switches menu and
' toolbar items by add, update or view mode, fetches a calendar record from the server and loads
' it into the fields and the calendar control, and marks holidays copied from the district's
' "0000" calendar. Records are fetched through CallForMasterfileRecord with a key built from the
' last column of the main form's current grid row. The parsed record lands in _WorkCalendar,
' Setdata copies it to the screen, and EnableDisableFields then sets which actions are allowed.
' _FormLoading is raised while controls are filled, and Dirty tracks unsaved edits.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.GUI.Controls
Imports System.ComponentModel.Design


Partial Public Class frmWCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Sets the enabled state of menu items and toolbar buttons for the current Mode. Any exception
    ''' is swallowed, so a control left unset keeps its earlier state.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Me.Mode
                ' A new record has no current grid row, so record navigation and delete are turned
                ' off and only Clear stays available.
                Case DATA_FORM_MODE.ADD_MODE
                    tslAudit.Visible = False

                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    ' The default calendar "0000" cannot merge holidays from itself. In add mode
                    ' nothing turns the button back on for other codes.
                    If txtCode.Text = "0000" Then
                        tsbMergeHolidays.Enabled = False
                    End If
                 Case DATA_FORM_MODE.UPDATE_MODE
                    ' In update mode navigation follows the main form's grid position, so First
                    ' and Previous go dark on the first row and Next and Last on the last.
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    ' Same rule as in add mode: "0000" cannot merge from itself. Moving on to any
                    ' other code turns the button back on.
                    If txtCode.Text = "0000" Then
                        tsbMergeHolidays.Enabled = False
                    Else
                        tsbMergeHolidays.Enabled = True
                    End If
                    ' Code and fiscal year form part of the record key, so they are locked once a
                    ' record exists.
                    txtCode.Enabled = False
                    txtFY.Enabled = False
                Case DATA_FORM_MODE.VIEW_MODE
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    tsbMergeHolidays.Enabled = False
                    ' Walks only the form's top-level controls, so controls placed inside a
                    ' GroupBox keep their own Enabled value; the toolbar and menu stay usable so
                    ' the user can still navigate or close.
                    For Each c As Control In Controls
                        If TypeOf c Is ToolStrip OrElse TypeOf c Is MenuStrip Then
                            Continue For
                        End If
                        If TypeOf c Is GroupBox Then
                            Continue For
                        End If
                        c.Enabled = False
                    Next
            End Select
        Catch ex As Exception
      
        End Try

    End Sub

    ''' <summary>
    ''' Copies holidays from the "0000" calendar of the same district and year into _Calendar. Days
    ''' already marked "H" stay marked and other days are not cleared, so the merge only adds
    ''' holidays.
    ''' </summary>
    Private Sub MarkHolidays()
        Try
            Dim _MyRecordCall As New RecordCall
            Dim objD_CALENDAR As New D_CALENDAR
            With _MyRecordCall
                .District = UserDiNo
                .FY = UserYear
                If Mode = DATA_FORM_MODE.ADD_MODE Then
                    .MFKey = UserDiNo & UserYear & "0000"
                Else
                    ' The current row's key is taken from the grid's last column, and characters 5
                    ' to 8 are then overwritten with "0000" while its length is kept, so a key
                    ' "XXYY0457" becomes "XXYY0000".
                    If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                        .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                        Mid(.MFKey, 5, 4) = "0000"
                    Else
                        .MFKey = UserDiNo & UserYear & "0000"
                    End If

                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            ' Result "03" means a record came back in _LastMFRecord and "04" means none was found;
            ' the record string is cut to the structure size for the server's data type before it
            ' is parsed.
            Dim strCallResult As String = CallForMasterfileRecord(_MyRecordCall, MFOption.MF_OPTION_GET, 0, 0)
            Select Case strCallResult
                Case "03"
                    Try
                        objD_CALENDAR = New D_CALENDAR
                        objD_CALENDAR = objD_CALENDAR.FromString(_LastMFRecord.Substring(0, objD_CALENDAR.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception

                    End Try
                Case "04"
                    _IComplicatedMasterFile_DisplayMessage("No 0000 calendar found.")
                Case Else
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            End Select
            If Not IsNothing(objD_CALENDAR) Then
                ' Rows are matched to days by position, so row i of _Calendar takes Day(i); the
                ' row order of _Calendar must follow the day order of the record.
                Dim i As Integer = -1
                For Each dr As DataRow In _Calendar.Rows
                    i += 1
                    If objD_CALENDAR.Day(i) = "H" Then
                        dr("RecordValue") = "H"
                    End If
                Next
                uctlCalendar1.RefreshCalendar()
            End If
            ' Dirty is set after every fetch attempt, whatever the result code, unless an earlier
            ' exception jumps to the Catch.
            Dirty = True
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' SQLString is a DataTable.Select filter expression. Every matching calendar row gets NewCode
    ''' as its RecordValue, and the control is redrawn once after the loop.
    ''' </summary>
    Private Overloads Sub ApplyChangesToDataset(ByVal SQLString As String, ByVal NewCode As String)
        Try
            For Each drow As DataRow In _Calendar.Select(SQLString)
                drow("RecordValue") = NewCode
            Next
            uctlCalendar1.RefreshCalendar()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Only the status-panel update sits inside the Try, so if _SSManager has not been created yet
    ''' the error is swallowed and view mode still clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try

            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try
        If datamode = DATA_FORM_MODE.VIEW_MODE Then
            Dirty = False
        End If
    End Sub
    Private Sub SetUpStatusStrips()
        ' Must run before SetFormMode, which writes to the DataAccessModePanel of the manager
        ' created here.
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)

        With _SSManager
            .SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.SVL_PANELS, Mode)
        End With
        ssStatus.BringToFront()

        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Each menu item and its matching toolbar button get the same icon, and the tooltips show the
    ''' keyboard shortcut for each action.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap

        mnuDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

        mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap

        mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap

        mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap

        mnuPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        mnuMassChangeOptions.Image = GetTELTANORIcon("icoUP24").ToBitmap
        tsbMergeHolidays.Image = GetTELTANORIcon("icoQSSBDE24").ToBitmap
        tsbPrintCalendar.Image = GetTELTANORIcon("icoPRINT24").ToBitmap
        mnuUndoChanges.Image = GetTELTANORIcon("icoREFRESH24").ToBitmap
        tsbUndoChanges.ToolTipText = "Undo Changes"
        tsbUndoChanges.Image = GetTELTANORIcon("icoREFRESH24").ToBitmap

        mnuViewChanges.Image = GetTELTANORIcon("icoSEARCH324").ToBitmap
        tsbViewChanges.ToolTipText = "View Changes"
        tsbViewChanges.Image = GetTELTANORIcon("icoSEARCH324").ToBitmap


    End Sub
    ''' <summary>
    ''' Builds "id-date-time" text for the audit label. The time is padded to eight digits before
    ''' formatting, so 93015 becomes "00093015". With id "ABC " the result starts "ABC-" followed by
    ''' the MMDDYYYY date. Any failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strReturn As String = ""
        Try
            strReturn = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception

        End Try
        Return strReturn
    End Function

    Private Sub _IComplicatedMasterFile_DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Returns without effect while the status label has not been created, so messages sent
            ' early in form setup are dropped.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current grid row's calendar from the server into _WorkCalendar and shows it.
    ''' EnableDisableFields runs after the Try block, so button states are reset even when the fetch
    ''' or display fails.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim _MyRecordCall As New RecordCall
            ' A fresh structure is assigned first so that data from the previous record cannot be
            ' shown if this fetch fails.
            _WorkCalendar = New D_CALENDAR

            With _MyRecordCall
                .District = UserDiNo
                .FY = UserYear
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString

                Else
                    ' A null key cell sends an empty key to the server instead of raising an
                    ' exception.
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            Dim strCallResult As String = CallForMasterfileRecord(_MyRecordCall, MFOption.MF_OPTION_GET, 0, 0)
            Select Case strCallResult
                Case "03"
                    Try
                        _WorkCalendar = New D_CALENDAR

                        _WorkCalendar = _WorkCalendar.FromString(_LastMFRecord.Substring(0, _WorkCalendar.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        _IComplicatedMasterFile_DisplayMessage("Unable to read the calendar: " & ex.Message)
                    End Try
                Case "04"
                    ' A missing record and an unexpected result code both show the same message.
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
                Case Else
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            End Select
            ' _WorkCalendar is a structure, never Nothing. Its Calendar stays Nothing unless a record
            ' was read, so a failed fetch or parse leaves the form as it was.
            If Not IsNothing(_WorkCalendar.Calendar) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception

        End Try
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Rebuilds the sibling drop-down from fixed-width strings: characters 1 to 30 hold the
    ''' description and 31 to 60 the key. A record "Main" padded to 30 and then "0001" gives key
    ''' "0001" and the text "Main - 0001". _FormLoading is raised for the whole load and lowered in
    ''' Finally, even on failure.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True

            Dim drwRow As System.Data.DataRow
            Dim intIndex As Integer
            Dim strRecord As String

            _Siblings = New System.Data.DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))

                ' If pstrSibs is Nothing, UBound throws, the outer Catch swallows it, and the
                ' combo is not rebound.
                For intIndex = 0 To UBound(pstrSibs)
                    strRecord = pstrSibs(intIndex)

                    drwRow = .NewRow
                    drwRow.Item("Key") = RTrim$(Mid$(strRecord, 31, 30))
                    drwRow.Item("Description") = RTrim(Mid(strRecord, 1, 30)) & " - " & RTrim$(Mid$(strRecord, 31, 30))

                    .Rows.Add(drwRow)

                Next
            End With
            With cboSiblings
                .Clear()

                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the sibling whose key matches column 1 of the grid's current row;
                    ' a null cell or a missing key is ignored.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception

                End Try

            End With

        Catch ex As Exception

        Finally
            _FormLoading = False

        End Try
    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' The argument is not read; every field comes from _WorkCalendar, so it must be filled before
    ''' this call.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata

        Try
            _FormLoading = True
            With _WorkCalendar
                txtName.Text = .Name
                ' Code and year are zero-padded to four and two characters, so the "0000" checks
                ' in EnableDisableFields can match a stored value such as "0".
                txtCode.Text = .Calendar.PadLeft(4, "0"c)
                txtFY.Text = .Year.PadLeft(2, "0"c)
                txtHrDay.ClipText = .HoursPerDay.ToString()
                txtHrDay.TextAlign = HorizontalAlignment.Right
                txtMoYr.ClipText = .MonthsPerYear.ToString()
                txtMoYr.TextAlign = HorizontalAlignment.Right
                ' Pay days are shown only when Rfu begins with "*": characters 2 to 4 give the
                ' whole part and 5 to 6 the decimals, so "*18250" shows "182.50". Otherwise the
                ' field keeps whatever it held before.
                If Mid(.Rfu, 1, 1) = "*" Then
                    txtPayDays.ClipText = Mid(.Rfu, 2, 3) & "." & Mid(.Rfu, 5, 2)
                End If

                txtPayDays.TextAlign = HorizontalAlignment.Right
                ' Contract dates are stored as CCYYMMDD numbers and converted to dates here, while
                ' the calendar start and end dates are assigned directly.
                dtpContractFrom.Value = getDateFromCCYYMMDDString(.ContractFrom.ToString())
                dtpContractTo.Value = getDateFromCCYYMMDDString(.ContractTo.ToString())
                dtpCalendarFrom.Value = .StartDate
                dtpCalendarTo.Value = .EndDate
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
                ' SetupCalendar rebuilds _Calendar from the year and day data before the table is
                ' bound to the control below.
                SetupCalendar(.Year, .Day)
                ' The control shows twelve months running from July through the following June,
                ' then opens on the month given by StartDate for the calendar year.
                uctlCalendar1.FirstMonth = 7
                uctlCalendar1.LastMonth = 6
                uctlCalendar1.CalendarDataTable = _Calendar
                uctlCalendar1.GoToMonth(StartDate(.Year))

            End With
        Catch ex As Exception

        Finally
            ' Loading a record counts as no user change, so Dirty is cleared even if filling a
            ' field failed.
            Dirty = False
            _FormLoading = False
        End Try


    End Sub
End Class
