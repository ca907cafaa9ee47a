' Code for a credential master-file maintenance form: it moves between records, builds and binds
' the drop-down lists, checks and saves the record, and loads the current record from the server.
' BuildDataTables adds the columns and a blank row to _CertLevel and _CertType. GetCertLevels and
' GetCertTypes append server rows to those tables, and LoadHardCodedDropDowns fills _Subjects and
' binds every combo. Save runs Verify, copies the controls into _Credential and sends it, while
' GetComplicatedMasterFileRecord fetches the record for the main form's current grid row. Mode,
' Dirty and _FormLoading are shared across these handlers, and _FormLoading stops the sibling
' combo from reloading during programmatic changes.
Imports System.Data
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Partial Public Class frmCRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Member Fields"


#End Region 'Member Fields


#Region "Methods"

#Region "Instance Methods"


    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuLast.Click, tsbLast.Click
        ' The wait cursor works as a re-entry guard, so a click that arrives while an earlier
        ' action is still running is ignored.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Only add and edit modes can hold unsaved changes. Answering No leaves the
                ' current record on screen, and the Finally block still restores the cursor and
                ' the flag.
                If (Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dfAdd) OrElse (Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dfEdit) Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Set before cboSiblings.SelectedValue changes, so
                ' cboSiblings_SelectedIndexChanged returns at once instead of loading the record a
                ' second time.
                _FormLoading = True
                ' A blank key means there is no row to show, so the form is left as it is.
                Dim strID As String = _mainForm.GoToLastRow(1)
                If strID.Trim() = "" Then
                Else
                    ' The combo is synced first, and then the record is read for the grid row that
                    ' GoToLastRow just made current.
                    Me.cboSiblings.SelectedValue = strID
                    GetComplicatedMasterFileRecord()
                End If
            Catch lException As Exception
            Finally
                ' Any exception above has been swallowed, so this reset is the only cleanup that
                ' runs after a failure.
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Printing errors are swallowed, so only the cursor reset shows that the attempt
                ' ended.
                TELTANORFormPrinter.PrintForm(Me, True, True)
            Catch lException As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub


    '*****************************************************************
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        Else
            Try
                ' This returns before the cursor is changed, so a programmatic selection leaves
                ' the cursor alone.
                If _FormLoading = True Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' In add mode, picking a sibling never replaces the record being entered.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAdd Then
                    Exit Sub
                End If
                ' Add mode has already returned above, so this prompt is reached only in edit
                ' mode.
                If (Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dfAdd) OrElse (Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.dfEdit) Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Moves the main form's grid to the chosen code, because
                ' GetComplicatedMasterFileRecord reads its key from the grid's current row.
                _mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString(), False)
                GetComplicatedMasterFileRecord()
            Catch lException As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub SaveSettings()
        Try
            ' Failures are ignored, so a settings problem never blocks the form from closing.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch lException As Exception
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' Failures are ignored, so the form still opens with whatever size and layout it
            ' already had.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch lException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clear removes rows but not columns, and adding a column name that already exists throws.
    ''' This must therefore run once per table, before GetCertLevels and GetCertTypes add rows. The
    ''' blank first row lets a combo show no selection when SelectedValue is "".
    ''' </summary>
    Private Function BuildDataTables() As String
        ' lDataTable refers to the same table object as the field, so these changes land in
        ' _CertLevel itself.
        Dim lDataTable As DataTable = _CertLevel
        lDataTable.Clear()
        lDataTable.Columns.Add("Value", Type.GetType("System.String"))
        lDataTable.Columns.Add("Description", Type.GetType("System.String"))
        Dim lDataRow As DataRow = lDataTable.NewRow
        lDataRow("Value") = ""
        lDataRow("Description") = ""
        lDataTable.Rows.Add(lDataRow)

        lDataTable = _CertType
        lDataTable.Clear()
        lDataTable.Columns.Add("Value", Type.GetType("System.String"))
        lDataTable.Columns.Add("Description", Type.GetType("System.String"))
        lDataRow = lDataTable.NewRow
        lDataRow("Value") = ""
        lDataRow("Description") = ""
        lDataTable.Rows.Add(lDataRow)
        Return ""
    End Function

    Private Function GetCertLevels() As String
        Dim lDataRow As DataRow
        Dim lstrDDArray() As String
        Dim lstrReturnMessage As String
        ' Requires BuildDataTables to have run, because the rows use its "Value" and "Description"
        ' columns. A Nothing or empty reply adds no rows.
        lstrDDArray = GlobalServerCalls.CallForMasterFileData("CL", TELTANORClass.UserDiNo, TELTANORClass.UserYear, "", "", "", "", True)
        If lstrDDArray Is Nothing OrElse lstrDDArray.Length = 0 Then
            Return ""
        End If
        Dim x As Integer
        With _CertLevel
            ' Elements before index 6 are skipped. Mid is 1-based: characters 2–3 are the code and
            ' characters 4–33 the text, so "xAB Name" gives Value "AB" and Description "AB -
            ' Name".
            For x = 6 To UBound(lstrDDArray)
                lDataRow = .NewRow
                lDataRow("Value") = Mid(lstrDDArray(x), 2, 2)
                lDataRow("Description") = Mid(lstrDDArray(x), 2, 2) & " - " & Mid(lstrDDArray(x), 4, 30)
                .Rows.Add(lDataRow)
            Next x
        End With
        Return ""
    End Function 'GetCertLevels

    Private Function GetCertTypes() As String
        Dim lDataRow As DataRow
        Dim lstrDDArray() As String
        Dim lstrReturnMessage As String
        ' Same steps as GetCertLevels, filling _CertType for the certificate type combo.
        lstrDDArray = GlobalServerCalls.CallForMasterFileData("CT", TELTANORClass.UserDiNo, TELTANORClass.UserYear, "", "", "", "", True)
        If lstrDDArray Is Nothing OrElse lstrDDArray.Length = 0 Then
            Return ""
        End If

        Dim x As Integer
        With _CertType
            For x = 6 To UBound(lstrDDArray)
                lDataRow = .NewRow
                lDataRow("Value") = Mid(lstrDDArray(x), 2, 2)
                lDataRow("Description") = Mid(lstrDDArray(x), 2, 2) & " - " & Mid(lstrDDArray(x), 4, 30)
                .Rows.Add(lDataRow)
            Next x
        End With
        Return ""
    End Function 'GetCertTypes

    ''' <summary>
    ''' Clear only drops rows, so this must run once on _Subjects. It also binds qcmbCertLevel and
    ''' qcmbCertType, which should already be filled by then.
    ''' </summary>
    Private Function LoadHardCodedDropDowns() As String
        Dim lDataTable As DataTable = _Subjects
        lDataTable.Clear()
        lDataTable.Columns.Add("Value", Type.GetType("System.String"))
        lDataTable.Columns.Add("Description", Type.GetType("System.String"))
        Dim lDataRow As DataRow = _Subjects.NewRow
        lDataRow("Value") = ""
        ' A blank value with a padded description forms the "no subject" entry that SelectedValue
        ' "" selects.
        lDataRow("Description") = "       "
        _Subjects.Rows.Add(lDataRow)
        Dim lClass As TELTANORSystem.Databases.PERPAY.M_SUBJECT = Nothing
        Dim lInteger As Integer

        For Each pair As KeyValuePair(Of String, IMasterfileRetriever) In _SubjectDictionary
            lClass = pair.Value
            ' Only subjects for the user's district are listed, compared as trimmed strings.
            If TELTANORClass.UserDiNo = lClass.Dist.ToString.Trim Then
                Integer.TryParse(lClass.Code, lInteger)
                lDataRow = _Subjects.NewRow
                ' The value is zero-padded to 4 characters, so code "7" is stored as "0007" while
                ' the description shows "7 - name".
                lDataRow("Value") = lClass.Code.PadLeft(4, "0"c)
                lDataRow("Description") = lClass.Code & " - " & lClass.Name
                _Subjects.Rows.Add(lDataRow)
            Else
            End If
        Next pair

        ' The subject combos are found by name, qcmbSubject1 to qcmbSubject18, inside GroupBox1.
        ' Each one gets its own DataView over the shared _Subjects table, so choosing a subject in
        ' one combo does not move the others.
        For x As Integer = 1 To 18
            TryCast(GroupBox1.Controls.Item("qcmbSubject" & x.ToString()), TELTANORComboBox).DataSource = New DataView(_Subjects)
            CType(GroupBox1.Controls.Item("qcmbSubject" & x.ToString()), TELTANORComboBox).ValueMember = "Value"
            CType(GroupBox1.Controls.Item("qcmbSubject" & x.ToString()), TELTANORComboBox).DisplayMember = "Description"
            CType(GroupBox1.Controls.Item("qcmbSubject" & x.ToString()), TELTANORComboBox).SelectedValue = ""
        Next
        With qcmbCertLevel
            .DataSource = New DataView(_CertLevel)
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = ""
        End With
        With qcmbCertType
            .DataSource = New DataView(_CertType)
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = ""
        End With
        Return ""
    End Function 'LoadHardCodedDropDowns

    ''' <summary>
    ''' Returns a Boolean as Object. Dirty is cleared only after the server save succeeds; every
    ''' failure returns False and leaves Dirty set.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' With no record open there is nothing to save.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfNone Then Return False
            Dim strMsg As String = ""
            If Verify(strMsg) = False Then
                Return False
            End If
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAdd Then
                ' The duplicate check runs against the loaded sibling keys. Single quotes are
                ' doubled for DataTable.Select filter syntax, so O'B becomes 'O''B'.
                Dim lFoundRows As DataRow() = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If Not (lFoundRows Is Nothing) Then
                    If lFoundRows.Length > 0 Then
                        DisplayMessage(txtCode.Text & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
            End If
            With _Credential
                .Code = txtCode.Text
                .NameAbbr = qtxtAbbr.Text
                .Name = txtName.Text
                .Kind = qcmbCertType.SelectedValue.ToString()
                .Level = qcmbCertLevel.SelectedValue.ToString()
                ' The array holds 19 elements, indexes 0 to 18. The loop fills 0 to 17, combo N
                ' going to index N-1, and index 18 stays 0.
                .Subject = New Integer(0 To 18) {}

                For iMasterFile As Integer = 1 To 18
                    Dim qcmbSubjectL As TELTANORComboBox = CType(GroupBox1.Controls.Item("qcmbSubject" & iMasterFile.ToString()), TELTANORComboBox)
                    If qcmbSubjectL.SelectedValue.ToString() = "" Then
                        .Subject(iMasterFile - 1) = 0
                    Else
                        ' A padded value such as "0007" converts to 7, and a blank selection
                        ' stores 0.
                        .Subject(iMasterFile - 1) = CType(qcmbSubjectL.SelectedValue.ToString(), Integer)
                    End If
                Next iMasterFile
            End With

            Dim lMFOption As GlobalServerCalls.MFOption
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAdd Then
                lMFOption = GlobalServerCalls.MFOption.MF_OPTION_ADD

            Else
                lMFOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' The delete flag overrides add or update, so the same record send also performs
            ' deletions.
            If _boofromDelete = True Then
                lMFOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If


            Dim lSaveRecord As New ComplexMasterFileData
            ' The ID is space-padded on the right to 4 characters, and district and year are
            ' zero-padded to 2, so "5" becomes "05".
            lSaveRecord.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            lSaveRecord.mstrDistrict = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            lSaveRecord.mstrFY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c)
            lSaveRecord.code = txtCode.Text
            lSaveRecord.MFKey = txtCode.Text
            ' _Credential is serialized in the server's data format, taken from the socket proxy.
            lSaveRecord.mstrRecordToSave = _Credential.AsString(_MySocketProxy.ServerDataType)
            ' No message is shown here when SaveRecord fails.
            If lSaveRecord.SaveRecord(lMFOption, MasterFile, Me) = False Then
                Return False
            End If
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAdd Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            Dirty = False
            Return True
        Catch lException As Exception
            ' The full exception text goes to the status label behind 16 spaces.
            DisplayMessage(Space(16) & lException.ToString)
            Return False
        End Try

    End Function 'Save

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which puts a message in the
    ''' status label and focuses that field. Only length is tested, so spaces pass. An exception,
    ''' such as a Nothing SelectedValue, returns False with no message. Level and subjects are
    ''' optional.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            If txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
            If qtxtAbbr.Text.Length = 0 Then
                DisplayMessage("Abbreviation is required")
                qtxtAbbr.Focus()
                Return False
            End If

            If qcmbCertType.SelectedValue.ToString() = "" Then
                DisplayMessage("Certificate Type is required")
                qcmbCertType.Focus()
                Return False
            End If
        Catch lException As Exception
            Return False
        End Try
        Return True
    End Function 'Verify

    ''' <summary>
    ''' Only top-level controls are visited, so the subject combos inside GroupBox1 are not reset.
    ''' The match is on the exact type name, so subclasses are skipped.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim lControl As Control
            For Each lControl In Me.Controls
                Select Case TypeName(lControl)
                    Case "TELTANORTextBox"
                        lControl.Text = ""
                    Case "TELTANORComboBox"
                        Dim lcboControl As TELTANORComboBox = CType(lControl, TELTANORComboBox)
                        ' Each combo has its own Try, so one failed reset does not stop the loop.
                        Try
                            lcboControl.SelectedValue = ""
                        Catch lException As Exception
                        End Try
                End Select
            Next
            lControl = Nothing
        Catch lException As Exception
        End Try
    End Sub 'ClearScreen
    '****************************************
    Private Sub EnableDisableFields()
        Try
            ' Each case sets only the items it lists, so anything not named keeps its previous
            ' state. In particular, controls disabled in dfNone are not re-enabled by the add or
            ' edit cases.
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.dfAdd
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
                    ' The code is editable only when adding, because it is the record key.
                    txtCode.Enabled = True
                Case TELTANOREnumerations.DATA_FORM_MODE.dfEdit
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' First and Previous turn off on the first grid row, and Next and Last on the
                    ' last.
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow())
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow())
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow())
                    mnuNext.Enabled = Not (_mainForm.OnLastRow())
                    tsbNext.Enabled = Not (_mainForm.OnLastRow())
                    mnuLast.Enabled = Not (_mainForm.OnLastRow())
                    tsbLast.Enabled = Not (_mainForm.OnLastRow())
                    txtCode.Enabled = False
                Case TELTANOREnumerations.DATA_FORM_MODE.dfNone
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow())
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow())
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow())
                    mnuNext.Enabled = Not (_mainForm.OnLastRow())
                    tsbNext.Enabled = Not (_mainForm.OnLastRow())
                    mnuLast.Enabled = Not (_mainForm.OnLastRow())
                    tsbLast.Enabled = Not (_mainForm.OnLastRow())
                    ' Every top-level control except the tool and menu strips is disabled, so
                    ' navigation still works with no record open.
                    For Each lcontrol As Control In Me.Controls
                        If TypeOf lcontrol Is ToolStrip OrElse TypeOf lcontrol Is MenuStrip Then
                        Else
                            lcontrol.Enabled = False
                        End If

                    Next
            End Select
        Catch lException As Exception
        End Try
    End Sub 'EnableDisableFields

    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            ' This fails quietly if _SSManager is not yet created by SetUpStatusStrips, and the
            ' Dirty reset below still runs.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch lException As Exception
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.dfNone Then Me.Dirty = False
    End Sub 'SetFormMode

    Private Sub SetUpStatusStrips()
        ' Creates the manager that SetFormMode later writes the mode text into.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.Normal, Mode)
        ssStatus.BringToFront()
        ' The caption shows the user's district number and the current district name.
        SetupFormCaption(Me, _MyTitle,
                         TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    Private Sub SetupIcons()
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        ' The tooltips advertise the keyboard shortcuts for each toolbar button.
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
    End Sub

    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Try
            ' The time is zero-padded to 8 digits before formatting, so 93000 becomes "00093000".
            ' Any exception yields "".
            Return strID.Trim() & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch lException As Exception
            Return ""
        End Try
    End Function

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Lets messages be sent before the status label exists without failing.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch lException As Exception
        End Try


    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim lstrError As String
        Try
            Dim lRecordCall As New GlobalServerCalls.RecordCall
            ' Cleared first so that a failed fetch leaves _Credential as Nothing and Setdata is
            ' skipped.
            _Credential = Nothing
            With lRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' The key comes from the last column of the grid's current row. If that cell is
                ' empty, "1" is zero-padded to the MaxLength of the siblings' first key column, so
                ' a length of 4 gives "0001".
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = 1.ToString.PadLeft(_Siblings.PrimaryKey(0).MaxLength, "0"c)
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            lstrError = GlobalServerCalls.CallForMasterfileRecord(lRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case lstrError
                ' Only this result leads to parsing. The reply is cut to the M_CREDENTIAL size for
                ' the server data type before FromString, and a parse error leaves _Credential as
                ' Nothing.
                Case "03"
                    Try
                        _Credential = Nothing
                        _Credential = _Credential.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.M_CREDENTIAL.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch lException1 As Exception
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Setdata is called only when a record was parsed, so a failed fetch leaves the
            ' previous values on screen.
            If IsNothing(_Credential) = False Then
                Setdata(Nothing)
            End If
        Catch lException As Exception
        End Try
        ' Runs outside the Try, so the toolbar and fields match the mode and grid position even
        ' after a failed fetch.
        EnableDisableFields()
    End Sub
#End Region 'Instance Methods

#End Region 'Methods

End Class
