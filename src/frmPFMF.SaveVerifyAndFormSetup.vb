Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls

''' <summary>
''' PAF action codes: saving, verifying, fetching and showing the record, and the form's set-up.
''' The form navigates through the main form's grid and saves through the master file server.
''' </summary>
Partial Public Class frmPFMF

#Region "Combo Box Events"

    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedValueChanged
        ' The wait cursor also works as a guard against re-entry: while one change is being
        ' handled, any further change exits here at once. This exit comes before the Try, so the
        ' Finally does not reset the cursor on this path.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Selection changes made while the form loads are ignored. The Finally still sets the
            ' cursor back to Default.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' In add mode the selection is only the template; nothing is reloaded.
            If _Mode = DATA_FORM_MODE.ADD_MODE Then Exit Sub
            ' Only edit mode with unsaved changes asks first. Answering No keeps the current
            ' record on screen, while inquiry mode reloads without asking.
            If _Mode = DATA_FORM_MODE.EDIT_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & _
                                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
            End If
            ' The grid is moved to the chosen code first, because the fetch takes its key from the
            ' grid's current row.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            ' The fetch reads the key from the row just selected, then fills the form and
            ' refreshes the button states.
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            ' Runs on every path through the Try, including the early exits and any exception
            ' swallowed by the empty Catch.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Interface Functions"

    ''' <summary>
    ''' Add, update or delete (delete when _boofromDelete is set). Returns False on a verify
    ''' failure, a duplicate code, a server refusal or any exception.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            Dim strMessage As String = ""
            Dim MFOpt As GlobalServerCalls.MFOption
            ' Inquiry or any other mode returns False without a message.
            If _Mode <> DATA_FORM_MODE.ADD_MODE AndAlso _Mode <> DATA_FORM_MODE.EDIT_MODE Then Return False
            ' VerifyData shows its own message and sets focus, so nothing more is shown here.
            If VerifyData(strMessage) = False Then Return False

            If _Mode = DATA_FORM_MODE.ADD_MODE Then
                ' Duplicates are caught against the loaded sibling list before any server call.
                If _Siblings IsNot Nothing Then
                    ' The filter compares the trimmed code and doubles single quotes, so a typed
                    ' O'B becomes Key = 'O''B' and the filter expression stays valid.
                    Dim arrCodes() As DataRow = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                    If arrCodes IsNot Nothing AndAlso arrCodes.Length > 0 Then
                        DisplayMessage(Trim(txtCode.Text) & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
                ' Only add creates a new record. In edit mode the fetched record is reused, so any
                ' field not assigned below keeps its fetched value.
                _PAFAction = New M_PAF_CODES
            End If

            ' In edit mode this is the record last fetched; if none was fetched the Catch returns
            ' False.
            With _PAFAction
                .DiNo = UserDiNo
                ' Code stores the text as typed, while the server key below is built from the
                ' trimmed text.
                .Code = txtCode.Text
                .Name = txtName.Text
                .NameAbbr = qtxtAbbr.Text
                ' The description is kept as up to three lines of the wrapped text.
                LoadCommentsIntoArray()
                ' ReDim Preserve grows the array to at least three slots and keeps existing
                ' entries; a Nothing array is created. For example, with two wrapped lines in
                ' strHoldArray, AddDesc(2) becomes "".
                If .AddDesc Is Nothing OrElse UBound(.AddDesc) < 2 Then ReDim Preserve .AddDesc(2)
                For intI As Integer = 0 To 2
                    If intI <= UBound(strHoldArray) Then .AddDesc(intI) = strHoldArray(intI) Else .AddDesc(intI) = ""
                Next
                ' A combo with no selection stores "" rather than Nothing.
                .BoardAgenda = If(qcmbBoardAgenda.SelectedValue Is Nothing, "", qcmbBoardAgenda.SelectedValue.ToString)
                .PafCategory = If(qcmbPAFCategory.SelectedValue Is Nothing, "", qcmbPAFCategory.SelectedValue.ToString)
                ' Both arrays are grown to indexes 0 to 5 so the six field and title pairs fit,
                ' keeping any existing entries.
                If .FieldName Is Nothing OrElse UBound(.FieldName) < 5 Then ReDim Preserve .FieldName(5)
                If .PafTitle Is Nothing OrElse UBound(.PafTitle) < 5 Then ReDim Preserve .PafTitle(5)
                For intI As Integer = 0 To 5
                    ' Loop index intI maps to the control suffix intI + 1, so intI = 0 reads
                    ' qcmbField1 and qtxtPAFTitle1. If a name is not found, Controls.Item returns
                    ' Nothing and the access throws, which ends in the Catch with "The record was
                    ' not saved."
                    Dim cboField As TELTANORComboBox = CType(GroupBox1.Controls.Item("qcmbField" & (intI + 1).ToString), TELTANORComboBox)
                    .FieldName(intI) = If(cboField.SelectedValue Is Nothing, "", cboField.SelectedValue.ToString)
                    .PafTitle(intI) = GroupBox1.Controls.Item("qtxtPAFTitle" & (intI + 1).ToString).Text
                Next
            End With

            If _Mode = DATA_FORM_MODE.ADD_MODE Then
                MFOpt = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                MFOpt = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' The delete flag overrides add or update, but the record is still verified and built
            ' first.
            If _boofromDelete Then MFOpt = GlobalServerCalls.MFOption.MF_OPTION_DELETE

            Dim optMF As New ComplexMasterFileData
            With optMF
                ' The server fields have fixed widths. The ID is right-padded with spaces to 4
                ' characters, and district and year are left-padded with zeros to 2, so district
                ' "5" becomes "05". Longer values are not cut.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = UserDiNo.PadLeft(2, "0"c)
                .mstrFY = UserYear.PadLeft(2, "0"c)
                .code = Trim(txtCode.Text)
                ' The key is the padded district followed by the trimmed code; district "05" and
                ' code "A1" give "05A1".
                .MFKey = .mstrDistrict & Trim(txtCode.Text)
                ' The record is serialised in the format that matches the server's data type.
                .mstrRecordToSave = _PAFAction.AsString(_MySocketProxy.ServerDataType)
            End With

            ' On a False result Dirty is left unchanged, so the form still counts as changed.
            If optMF.SaveRecord(MFOpt, MasterFile, Me) = False Then Return False

            If _Mode = DATA_FORM_MODE.ADD_MODE Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            ' Cleared only after the server accepted the record.
            Dirty = False
            Return True

        Catch ex As Exception
            ' Any exception above ends here with Dirty unchanged.
            DisplayMessage("The record was not saved.")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops at the first failure, shows its message and focuses the field.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            ' Code is checked before Name, so when both are blank only the code message is shown.
            ' Text made only of spaces counts as blank.
            If txtCode.Text.Trim.Length = 0 Then
                msg = "Code is required"
                DisplayMessage(msg)
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Trim.Length = 0 Then
                msg = "Name is required"
                DisplayMessage(msg)
                txtName.Focus()
                Return False
            End If
        Catch ex As Exception
            ' An exception returns False without showing a message.
            Return False
        End Try
        Return True
    End Function

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' When there is no status label, the message is dropped.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record for the main grid's current row and shows it.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim Rec As New GlobalServerCalls.RecordCall
            Dim strReturn As String
            ' Cleared first, so any failure below leaves no record from the previously shown row.
            _PAFAction = Nothing
            With Rec
                .District = UserDiNo
                .FY = UserYear
                ' The key is the grid's last (hidden "Key Value") column of the current row.
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    ' An empty key cell sends an empty key to the server.
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            ' The result code decides the outcome: any code other than "03", including not found,
            ' is reported as no response.
            strReturn = GlobalServerCalls.CallForMasterfileRecord(Rec, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case strReturn
                Case "03" 'Record found
                    Try
                        _PAFAction = New M_PAF_CODES
                        ' Only the first GetSize characters of the last returned record are
                        ' parsed. A shorter string makes Substring throw, which sets the record
                        ' back to Nothing and shows the exception text.
                        _PAFAction = _PAFAction.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_PAF_CODES.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        _PAFAction = Nothing
                        DisplayMessage("Unable to read the PAF action code: " & ex.Message)
                    End Try
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' The form is filled only when a record was parsed. Otherwise the previous values stay
            ' on screen.
            If IsNothing(_PAFAction) = False Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        ' Called outside the Try, so the button states are refreshed even when the fetch fails.
        EnableDisableFields()
    End Sub

#End Region

#Region "Form Level Functions"

    Private Sub ClearScreen()
        Try
            ' Only the direct children of these three containers are visited. TypeName matches the
            ' exact class name, so a subclass of either control type is skipped.
            For Each ctlParent As Control In New Control() {Me, qgrpBoxOption, GroupBox1}
                For Each ctlObj As Control In ctlParent.Controls
                    Select Case TypeName(ctlObj)
                        Case "TELTANORTextBox"
                            ctlObj.Text = ""
                        Case "TELTANORComboBox"
                            ' The siblings list is left alone; its change would fetch a record.
                            If ctlObj Is cboSiblings Then Continue For
                            ' Each combo is reset in its own Try, so one combo that rejects ""
                            ' does not stop the rest.
                            Try
                                CType(ctlObj, TELTANORComboBox).SelectedValue = ""
                            Catch ex As Exception
                            End Try
                    End Select
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EnableDisableFields()
        Try
            Select Case _Mode
                ' Add mode turns off Delete and all navigation, and enables Clear and the code
                ' box. Save is not changed here.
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
                    txtCode.Enabled = True
                Case DATA_FORM_MODE.EDIT_MODE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' First/Previous are off on the grid's first row, Next/Last on its last.
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    ' The code forms the record key, so it cannot be edited on an existing record.
                    txtCode.Enabled = False
                Case Else
                    ' Inquiry: view only. Navigation stays; every control other than the strips
                    ' is disabled.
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
                    ' Only top-level controls are disabled. A disabled container also disables the
                    ' controls it holds.
                    For Each ctlControl As Control In Me.Controls
                        If Not TypeOf ctlControl Is ToolStrip AndAlso Not TypeOf ctlControl Is MenuStrip AndAlso ctlControl IsNot cboSiblings Then
                            ctlControl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.MODE_RTFM, _Mode)
        ' Moves the status strip to the front of the form's z-order.
        ssStatus.BringToFront()

        ' The caption shows the district number and the current district name.
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    Private Sub SetupIcons()
        ' Each icon is looked up by name. Menu items and toolbar buttons share the same image for
        ' each action.
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        ' Chr(91) and Chr(93) are "[" and "]", so the tooltip reads "Save - [F9]".
        tsbSave.ToolTipText = "Save - " & Chr(91) & "F9" & Chr(93)
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - " & Chr(91) & "F12" & Chr(93)
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - " & Chr(91) & "Shift + F1" & Chr(93)
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - " & Chr(91) & "Ctrl + F8" & Chr(93)
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - " & Chr(91) & "Shift + F5" & Chr(93)
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - " & Chr(91) & "F6" & Chr(93)
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - " & Chr(91) & "F5" & Chr(93)
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - " & Chr(91) & "Shift + F6" & Chr(93)
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen " & Chr(91) & "F11" & Chr(93)
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    Private Sub SaveSettings()
        Try
            ' A failure to save the layout is ignored, so closing goes on.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' The size values are passed through to LoadFormSettings; a failure to load is ignored
            ' and the form opens with its designer layout.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Form Audit Information"
    ''' <summary>
    ''' ID, date and time joined by dashes; the time is zero-padded to 8 digits before formatting.
    ''' Any failure gives an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        ' Starts empty, so any failure below returns "".
        Dim strAudit As String = ""
        Try
            ' Despite their names, strDate is a Date and strTime an Integer. For example, a time
            ' of 93000 is padded to "00093000" before GetTimeFormatted is applied, and the ID is
            ' trimmed.
            strAudit = strID.Trim() & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strAudit
    End Function
#End Region

End Class
