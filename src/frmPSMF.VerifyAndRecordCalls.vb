' Checks and clears the pay schedule master-file form, switches menus, toolbar buttons and
' controls by form mode, and loads pay schedule records from the server.
' GetComplicatedMasterFileRecord builds a key from the main form's current grid row, calls
' CallForMasterfileRecord, slices _LastMFRecord into the _PaySchedule array, hands it to Setdata,
' and then calls EnableDisableFields. Verify runs the business rules in a fixed order and stops at
' the first failure, focusing the offending control. Each message goes to tslStatus through
' _IComplicatedMasterFile_DisplayMessage. State is shared through Mode, _mainForm, _SSManager,
' _PaySchedule, the _LastMF* fields filled by the server call, _Siblings and _FormLoading.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmPSMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


    ''' <summary>
    ''' ValidateChildren first raises the child controls' validation events, so the checks below
    ''' read committed values. Rules run in order: header fields, then each payroll row, then the
    ''' deferment rule. The first failure shows its message and focuses that field. Any exception
    ''' returns False with no new message, and msg is not written here.
    ''' </summary>
    Private Function _IComplicatedMasterFile_Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Me.ValidateChildren()
        Try
            ' Cleared on every call. Only the deferment loop below sets it again, so a True left
            ' from an earlier run cannot survive.
            _booDeferredEntered = False

            'Pay Schedule Business rules -- Fiscal Year is required
            If txtFY.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Fiscal Year is required")
                txtFY.Focus()
                Return False
            End If

            'Pay Schedule Business rules -- Pay Schedule Code is required
            If txtPaySchedule.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Pay Schedule Code is required")
                txtPaySchedule.Focus()
                Return False
            End If

            'Pay Schedule Business rules -- Pay Schedule Name is required
            If txtName.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Pay Schedule Name is required")
                txtName.Focus()
                Return False
            End If

            ' Either radio button satisfies the rule.
            If rbRegular.Checked = False AndAlso rbSupplemental.Checked = False Then
                _IComplicatedMasterFile_DisplayMessage("Regular or Supplemental is required")
                rbRegular.Focus()
                Return False
            End If

            Dim intCount As Integer
            ' Rows whose payroll cell is blank after trimming are skipped entirely, so empty grid
            ' lines never fail. A cell whose Value is Nothing makes ToString throw, and the outer
            ' Catch then returns False silently.
            For intCount = 0 To qgrdPayrolls.RowCount - 1
                If Trim(qgrdPayrolls.Item(_GRD_PAYROLL, intCount).Value.ToString) <> "" Then
                    ' Within a row the order is Start, End, Paid, ranges, then Deferred. The first
                    ' rule that fails decides which cell GotoCell moves to.
                    If isZeroDate(qgrdPayrolls.Item(_GRD_START, intCount).Value.ToString) = True Then
                        _IComplicatedMasterFile_DisplayMessage("Start Date is required")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_START, True)
                        Return False
                    End If
                    If isZeroDate(qgrdPayrolls.Item(_GRD_END, intCount).Value.ToString) = True Then
                        _IComplicatedMasterFile_DisplayMessage("End Date is required")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_END, True)
                        Return False
                    End If
                    If isZeroDate(qgrdPayrolls.Item(_GRD_PAID, intCount).Value.ToString) = True Then
                        _IComplicatedMasterFile_DisplayMessage("Paid Date is required")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_PAID, True)
                        Return False
                    End If
                    ' CDate parses the cell text with the current culture. Equal dates pass,
                    ' because only a strictly later Start fails.
                    If CDate(qgrdPayrolls.Item(_GRD_START, intCount).Value.ToString) > CDate(qgrdPayrolls.Item(_GRD_END, intCount).Value.ToString) Then
                        _IComplicatedMasterFile_DisplayMessage("Start Date may not be greater than End date")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_START, True)
                        Return False
                    End If
                    ' Only Start is compared with Paid. End and Paid are never compared with each
                    ' other.
                    If CDate(qgrdPayrolls.Item(_GRD_START, intCount).Value.ToString) > CDate(qgrdPayrolls.Item(_GRD_PAID, intCount).Value.ToString) Then
                        _IComplicatedMasterFile_DisplayMessage("Start Date may not be greater than Paid date")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_START, True)
                        Return False
                    End If
                    'Pay Schedule business rules -- Deferred is required for each payroll line
                    If Trim(qgrdPayrolls.Item(_GRD_DEFERRED, intCount).Value.ToString) = "" Then
                        _IComplicatedMasterFile_DisplayMessage("Deferred is required")
                        qgrdPayrolls.Focus()
                        qgrdPayrolls.GotoCell(intCount, _GRD_DEFERRED, True)
                        Return False
                    End If
                End If
            Next intCount

            'Pay Schedule business rules -- Def Pay and Payback must differ when a deferment is defined.
            If Mid(USERSEC_PAYCTL.Buffer, 3, 1) = "R" Then
                For intCount = 0 To qgrdPayrolls.RowCount - 1
                    If Trim(qgrdPayrolls.Item(_GRD_PAYROLL, intCount).Value.ToString) <> "" Then
                        ' The first non-blank row with Deferred "R" decides the result. The two
                        ' combos do not vary by row, so checking one such row is enough. If no row
                        ' is "R", the combos are never compared and _booDeferredEntered stays
                        ' False.
                        If qgrdPayrolls.Item(_GRD_DEFERRED, intCount).Value.ToString = "R" Then
                            _booDeferredEntered = True
                            ' Exit For leaves with _booDeferredEntered True and falls through to
                            ' Return True. Equal values reach the message below instead.
                            If qcmbDefPay.SelectedValue.ToString <> qcmbPayback.SelectedValue.ToString Then Exit For
                            _IComplicatedMasterFile_DisplayMessage("Def Pay value can't be the same as Payback value")
                            qcmbDefPay.Focus()
                            Return False
                        End If
                    End If
                Next intCount
            End If

        Catch odumb As Exception
            ' Any exception in any check, such as a Nothing SelectedValue or an unparsable date,
            ' makes the record invalid.
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Walks only the form's top-level Controls, so controls nested inside containers are not
    ''' reached. Radio buttons and the payroll grid are not touched here.
    ''' </summary>
    Private Sub ClearScreen()

        Try
            For Each objControl As Control In Me.Controls
                ' TypeName returns the runtime class name, so only those exact three class names
                ' match. Subclasses with other names fall through untouched.
                Select Case TypeName(objControl)
                    Case "TELTANORTextBox"

                        ' The fiscal year survives a clear, while every other matching text box is
                        ' emptied.
                        If objControl.Name <> "txtFY" Then
                            objControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With CType(objControl, TELTANORComboBox)

                            ' Tries "", then " ", then "0" as a blank value, stopping once
                            ' SelectedValue reads back non-Nothing. This relies on an unaccepted
                            ' value leaving SelectedValue as Nothing. Each set is wrapped so a
                            ' rejected value cannot abort the loop over the remaining controls.
                            Try
                                .SelectedValue = ""
                            Catch dumb As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch dumb As Exception
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch dumb As Exception
                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        DirectCast(objControl, TELTANORCheckBox).Checked = False
                End Select

            Next
        Catch odumb As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each mode branch sets only the items it names. Anything not mentioned, such as Save in add
    ''' mode or Delete in edit mode, keeps its earlier state. Exceptions are swallowed.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' A new record has no position in the main grid, so all navigation is off. Both
                ' key fields are editable so the key can be typed.
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FM_ADD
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
                    tsbImport.Enabled = True
                    mnuImport.Enabled = True

                    txtPaySchedule.Enabled = True
                    txtFY.Enabled = True

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FM_EDIT

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    ' First and Previous share the first-row test, and Next and Last share the
                    ' last-row test, all read from _mainForm.
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (_mainForm.OnLastRow)
                    tsbNext.Enabled = Not (_mainForm.OnLastRow)
                    mnuLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbImport.Enabled = True
                    mnuImport.Enabled = True

                    ' The key fields are locked in edit mode, so an existing record's fiscal year
                    ' and code cannot change.
                    txtPaySchedule.Enabled = False
                    txtFY.Enabled = False

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FM_VIEW
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (_mainForm.OnLastRow)
                    tsbNext.Enabled = Not (_mainForm.OnLastRow)
                    mnuLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbImport.Enabled = False
                    mnuImport.Enabled = False


                    ' Disables every top-level control except tool and menu strips. The grid and
                    ' cboSiblings are re-enabled afterwards, so this loop must come before those
                    ' lines.
                    For Each objControl As Control In Me.Controls
                        If TypeOf (objControl) IsNot ToolStrip AndAlso TypeOf (objControl) IsNot MenuStrip Then objControl.Enabled = False
                    Next
                    ' The grid stays enabled but not editable, so rows can still be scrolled and
                    ' selected in view mode.
                    qgrdPayrolls.Enabled = True
                    qgrdPayrolls.Editable = False

                    cboSiblings.Enabled = True
            End Select

        Catch odumb As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If _SSManager has not yet been created by SetUpStatusStrips, the NullReferenceException is
    ''' swallowed and only the Dirty rule applies.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch odumb As Exception

        End Try
        ' Entering view mode clears Dirty, so a record that is only being viewed is not flagged as
        ' changed.
        If datamode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FM_VIEW Then Me.Dirty = False
    End Sub
    Private Sub SetUpStatusStrips()
        ' Creates _SSManager, which SetFormMode later writes to. The boolean flags are passed
        ' positionally to the manager.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, _
                                    TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.SSM_NORMAL, Me.Mode)
        ssStatus.BringToFront()
        ' The caption combines the user's district number with the current district record's name.
        SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub
    ''' <summary>
    ''' Each menu item and its toolbar twin get the same icon. The key names appear only in tooltip
    ''' text here.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap
        tsbImport.ToolTipText = "Import Pay Schedule Data"
        tsbImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap
        qcmdAddLine.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        qcmdRemoveLine.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        qcmdUp.Image = TELTANORGlobal.GetTELTANORIcon("icoMOVEROWUP24").ToBitmap
        qcmdDown.Image = TELTANORGlobal.GetTELTANORIcon("icoMOVEROWDOWN24").ToBitmap
    End Sub

    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As DateTime, ByVal strTime As Int32) As String
        Dim strAudit As String = ""
        Try
            ' The integer time is left-padded to eight digits before formatting: 93015 becomes
            ' "00093015". The result has the form trimmed ID, "-", date, "-", formatted time. Any
            ' exception, such as a Nothing strID, yields an empty string.
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try
        Return strAudit
    End Function


    Private Sub _IComplicatedMasterFile_DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Callers use this for validation and server messages. The guard skips calls made
            ' before the status label exists.
            If tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch dumb As Exception
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim objCall As New GlobalServerCalls.RecordCall
            ' The grid table is cleared and _PaySchedule is reallocated with six slots (0 to 5)
            ' before the call, so no earlier record's rows or slots carry over.
            _PayScheduleGridDT.Rows.Clear()

            ReDim _PaySchedule(5)
            Dim strResponse As String
            With objCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' Key is "00" plus main-grid cells 0 and 1 of the current row. For example, "X1"
                ' and "R01" give "00X1R01". When cell 0 is Nothing, the fiscal-year and code text
                ' boxes are used instead.
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = "00" & _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString &
                             _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = "00" & txtFY.Text & txtPaySchedule.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            '***************Server Call*************
            strResponse = CallForMasterfileRecord(objCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            '***************************************
            Select Case strResponse
                Case "03"

                    Try
                        For X As Integer = 0 To CInt(_LastMFNumRecs) - 1
                            ' Records are fixed-width: record X starts at X times _LastMFParm4_2.
                            ' With width 200, record 2 covers characters 400 to 599. A count above
                            ' six fails at index 6; the inner Catch swallows it and keeps the
                            ' slots already filled.
                            _PaySchedule(X) = _PaySchedule(X).FromString(_LastMFRecord.Substring(X * CInt(_LastMFParm4_2), CInt(_LastMFParm4_2)), _MySocketProxy.ServerDataType)
                        Next
                    Catch dumb As Exception
                    End Try
                Case "04"
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
                Case Else
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")

            End Select
            ' Setdata runs only when slot 0 carries a MpsYrNo value. EnableDisableFields runs
            ' afterwards in every case, outside the Try.
            If Not IsNothing(_PaySchedule(0).MpsYrNo) Then
                Setdata(Nothing)

            End If
        Catch dumb As Exception

        End Try
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Unlike GetComplicatedMasterFileRecord, this passes an extra True to the server call. It
    ''' parses only the first record, whose width comes from M_PAY_SCHEDULE.GetSize. Any response
    ''' other than "03" leaves the freshly created record in place, so the result then rests on that
    ''' record's default MpsYrNo.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean

        Try
            Dim objCall As New GlobalServerCalls.RecordCall
            Dim objRecord As New M_PAY_SCHEDULE
            Dim strResponse As String
            With objCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            '***************Server Call*************
            strResponse = CallForMasterfileRecord(objCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            '***************************************
            Select Case strResponse
                Case "03"

                    Try
                        objRecord = New M_PAY_SCHEDULE
                        objRecord = objRecord.FromString(_LastMFRecord.Substring(0, M_PAY_SCHEDULE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch dumb As Exception
                    End Try
            End Select
            ' Existence means the parsed record's MpsYrNo is not Nothing. Any exception returns
            ' False.
            If IsNothing(objRecord.MpsYrNo) = False Then
                Return True
            Else
                Return False
            End If
        Catch dumb As Exception
            Return False
        End Try
    End Function

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim rowdata As DataRow
        Try
            ' _FormLoading stays raised while the sibling list is rebuilt and bound, and Finally
            ' lowers it even on failure.
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                Dim X As Integer
                Dim strsibrecord As String
                ' Each sibling string is fixed-width: characters 1 to 30 hold the key and 31 to 60
                ' the description, both right-trimmed. "A1" padded to 30 followed by "Main" gives
                ' key "A1" and display "A1 - Main". An empty array (UBound -1) adds no rows.
                For X = 0 To UBound(pstrSibs)
                    strsibrecord = pstrSibs(X)
                    rowdata = .NewRow
                    rowdata.Item("Key") = RTrim(Mid(strsibrecord, 1, 30))
                    rowdata.Item("Description") = RTrim(Mid(strsibrecord, 1, 30)) & " - " & RTrim(Mid(strsibrecord, 31, 30))
                    .Rows.Add(rowdata)
                Next
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the sibling that matches column 1 of the main grid's current row.
                    ' If nothing matches or the cell is Nothing, the exception is swallowed and
                    ' the selection is left as binding set it.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch dumb As Exception
                End Try
            End With
        Catch dumb As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

End Class
