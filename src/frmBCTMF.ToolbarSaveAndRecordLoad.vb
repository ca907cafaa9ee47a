' Loads, edits, saves and deletes a master-file entry made of two fixed-size benefit control
' records, and runs the form's toolbar and menu commands. GetComplicatedMasterFileRecord fetches
' the entry, splits the reply into the two records in _BenefitCtl, and Setdata copies them into
' the district grid and the 24 qtxtBenName boxes. Save reverses that path: it rebuilds both
' records from the screen, joins them and sends them as an add, update or delete. The handlers
' share the wait cursor as a busy flag, _boofromDelete to turn a save into a delete, and Dirty,
' which the change handlers set and a load or successful save clears.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.DatabaseAccess
Imports TELTANORSystem.GUI.Routines
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.DataGridViewComboBoxColumnAccess

Partial Public Class frmBCTMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Adds three columns to the _Districts table and fills _Mask with nine rows whose value and
    ''' description are both the digits "0" through "8". Returns an empty string in every case.
    ''' </summary>
    Private Function BuildDT() As String
        With _Districts
            .Columns.Add(_GRD_DIST_NUM_NAME)
            .Columns.Add(_GRD_DIST_NAME_NAME)
            .Columns.Add(_GRD_DIST_MASK_NAME)
        End With

        With _Mask
            .Columns.Add("Value")
            .Columns.Add("Description")
            Dim drNew As DataRow
            drNew = .NewRow
            drNew("Value") = "0"
            drNew("Description") = "0"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "1"
            drNew("Description") = "1"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "2"
            drNew("Description") = "2"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "3"
            drNew("Description") = "3"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "4"
            drNew("Description") = "4"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "5"
            drNew("Description") = "5"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "6"
            drNew("Description") = "6"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "7"
            drNew("Description") = "7"
            .Rows.Add(drNew)

            drNew = .NewRow
            drNew("Value") = "8"
            drNew("Description") = "8"
            .Rows.Add(drNew)
        End With
        ' The change-all combo is bound to a view of _Mask, so its SelectedValue is one of the
        ' strings "0" to "8".
        With cboChangeAll
            .DataSource = New DataView(_Mask)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Shared by the Save menu item and toolbar button.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' A wait cursor means another command is still running, so a second click is dropped
        ' instead of starting a nested save.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs Finally, so the cursor goes back to default in
            ' clear mode too.
            If Mode = DATA_FORM_MODE.ClearMode Then
                Exit Sub
            End If
            DisplayMessage("") 'clear status bar
            Save()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form raises its closing events while the wait cursor is shown; the Finally
    ''' restores the cursor whether or not Close throws.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears the screen fields under the same wait-cursor guard as the other commands.
    ''' </summary>
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Delete reuses Save: the flag makes Save skip Verify and send the delete option. Save catches
    ''' its own exceptions, so the flag is always reset afterwards.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            Save()
            _boofromDelete = False
            Me.Cursor = Cursors.Default
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The grid is loaded before the record is fetched because Setdata only writes masks into grid
    ''' rows that already exist. holdValue is not used, and the result is always an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""
    End Function

    ''' <summary>
    ''' Failures while saving grid or form layout are swallowed, so closing the form never fails
    ''' because of them.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveGridSettings(qgrdDistricts, True, True, True, "qgrdDistricts")
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 755, 544, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the form is in clear mode, when Verify fails on a normal save, when the
    ''' server rejects the record, or when an exception occurs; otherwise it returns True and clears
    ''' Dirty.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try

            If Mode = DATA_FORM_MODE.ClearMode Then
                Return False
            End If

            ' Deletes skip validation, since only the operation code matters for them.
            If _boofromDelete = False Then
                If Verify() = False Then
                    Return False
                End If
            End If

            Dim udtMode As DATA_FORM_MODE

            ' Assumes an update unless DoesRecordExist finds no stored entry, in which case the
            ' entry is added.
            udtMode = DATA_FORM_MODE.ChangeMode

            If DoesRecordExist("") = False Then
                udtMode = DATA_FORM_MODE.AddMode
            End If
            ' Two records, indexes 0 and 1, rebuilt from the screen on every save. Bcname holds 12
            ' names and DiSig has slots 0 to 100, of which slots 0 to 98 are filled.
            ReDim _BenefitCtl(1)
            Dim intIndex As Integer
            Dim intIndex2 As Integer
            Dim lngControl As Integer = 1
            ' Record 0 gets the text of qtxtBenName1 to 12 and record 1 gets qtxtBenName13 to 24,
            ' because lngControl keeps counting across both passes. The boxes are looked up in
            ' Me.Controls, so they must be direct children of the form; a box found nowhere leaves
            ' Nothing and ends in the "not saved" message.
            For intIndex = 0 To 1
                With _BenefitCtl(intIndex)

                    ReDim .DiSig(100)
                    ReDim .DiSig1(100)
                    ReDim .Bcname(11)
                    ' Keys become "00" and "01".
                    .Key = intIndex.ToString.PadLeft(2, "0")
                    For intIndex2 = 0 To 11
                        Dim TELTANORTextBoxName As String = "qtxtBenName" & lngControl.ToString
                        Dim qtxtTemp As TELTANORTextBox = DirectCast(Me.Controls(TELTANORTextBoxName), TELTANORTextBox)
                        .Bcname(intIndex2) = qtxtTemp.Text
                        lngControl += 1
                    Next

                    ' Both records receive the same district masks. A row whose district number is
                    ' "5" or "05" pads to "05", matches intIndex3 = 5 and stores its mask in
                    ' DiSig(4). District numbers outside 1 to 99 never match and are not saved.
                    For intIndex2 = 0 To (qgrdDistricts.RowCount - 1)
                        For intIndex3 = 1 To 99
                            If qgrdDistricts.Item(_GRD_DIST_NUM, intIndex2).Value.ToString.PadLeft(2, "0") = intIndex3.ToString.PadLeft(2, "0") Then
                                .DiSig(intIndex3 - 1) = qgrdDistricts.Item(_GRD_DIST_MASK, intIndex2).Value.ToString
                            End If
                        Next
                    Next

                End With
            Next
            Dim UpdateType As GlobalServerCalls.MFOption

            ' An explicit delete overrides the add or update choice made above.
            If (udtMode = DATA_FORM_MODE.AddMode) Then
                UpdateType = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                UpdateType = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            If _boofromDelete = True Then
                UpdateType = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim typFileMaintenanceData As New ComplexMasterFileData

            With typFileMaintenanceData
                ' The security ID is padded with spaces to four characters and the user's district
                ' number with zeros to two, e.g. "7" becomes "07".
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " ")
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0")
                .mstrFY = TELTANORClass.UserYear
                .code = ""
                .MFKey = ""
                ' Record 0 followed by record 1, in the same order and format that
                ' GetComplicatedMasterFileRecord splits apart.
                .mstrRecordToSave = _BenefitCtl(0).AsString(EntryPoint._MySocketProxy.ServerDataType) & _BenefitCtl(1).AsString(EntryPoint._MySocketProxy.ServerDataType)
            End With

            ' SaveRecord receives the form itself, presumably so it can report on it; on failure
            ' the record stays dirty.
            If typFileMaintenanceData.SaveRecord(UpdateType, MasterFile, Me) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The message follows the form's Mode property, not udtMode, so a first save outside
            ' AddMode reports "Update complete."
            If Mode = DATA_FORM_MODE.AddMode Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' Only a successful save clears Dirty; every failure path above leaves it set.
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ValidateChildren fires the validation events of the child controls. Its result is not used,
    ''' and True is returned.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ValidateChildren()
        Return True
    End Function

    ''' <summary>
    ''' Only controls placed directly on the form are visited. txtFY keeps its text, every other
    ''' text box is blanked and every check box is cleared.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim cntControl As Control
            For Each cntControl In Me.Controls
                Select Case TypeName(cntControl)
                    Case "TELTANORTextBox"
                        If cntControl.Name = "txtFY" Then
                        Else
                            cntControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim cboBox As TELTANORComboBox
                        cboBox = CType(cntControl, TELTANORComboBox)
                        ' A bound combo can reject a value not in its list, so each setting is
                        ' tried in its own Try. The code moves on to " " and then "0" while
                        ' SelectedValue is still Nothing.
                        Try
                            cboBox.SelectedValue = ""
                        Catch

                        End Try
                        If cboBox.SelectedValue Is Nothing Then
                            Try
                                cboBox.SelectedValue = " "
                            Catch

                            End Try
                        End If
                        If cboBox.SelectedValue Is Nothing Then
                            Try
                                cboBox.SelectedValue = "0"
                            Catch

                            End Try
                        End If
                    Case "TELTANORCheckBox"
                        Dim chkBox As TELTANORCheckBox
                        chkBox = CType(cntControl, TELTANORCheckBox)
                        chkBox.Checked = False
                End Select
            Next
            cntControl = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the toolbar and menu items listed for each mode are set; items not named in a case keep
    ''' their current state.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' A new entry has no audit line to show and nothing to delete or browse, but it
                ' can still be cleared.
                Case DATA_FORM_MODE.AddMode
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
                Case DATA_FORM_MODE.ChangeMode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                ' In clear mode every control except the tool and menu strips is disabled, along
                ' with Save and the other commands.
                Case DATA_FORM_MODE.ClearMode
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    For Each con As Control In Me.Controls
                        If TypeOf (con) Is ToolStrip = False AndAlso TypeOf (con) Is MenuStrip = False Then
                            con.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the mode text to the status strip panel. Failures there are ignored, and the Dirty
    ''' reset for clear mode still happens.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.ClearMode Then
            Dirty = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the status strip manager for the current Mode. The caption combines the user's
    ''' district number with the current district name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        Try
            _SSManager = New TELTANORStatusStripManager(Me)
            _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.SingleLineMode, Mode)

            ssStatus.BringToFront()
            ' Any failure here, such as a missing district record, is swallowed and leaves the
            ' form without a status strip or caption.
            CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each command uses the same icon on its menu item and toolbar button. The tooltips show the
    ''' keyboard shortcut for each command.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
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
    End Sub

    ''' <summary>
    ''' Builds the audit line as ID-date-time, with the ID trimmed and the date in MMDDYYYY form.
    ''' Returns an empty string if any part throws.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, _
                                            ByVal strDate As Date, _
                                            ByVal strTime As Integer) _
       As String
        Dim strReturn As String = ""
        Try
            ' The time integer is padded to eight digits before formatting, e.g. 93015 becomes
            ' "00093015".
            strReturn = strID.Trim & _
                        "-" & _
                        getMMDDYYYYDateFromDate(strDate) & _
                        "-" & _
                        GetTimeFormatted(CType(strTime, String).PadLeft(8, "0"))
        Catch ex As Exception
        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Does nothing if the status label has not been created yet, so it can be called during form
    ''' setup.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets _BenefitCtl to Nothing before the server call, so any failed or unreadable reply leaves
    ''' it Nothing and Setdata is skipped.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try

            Dim typRecordCall As New GlobalServerCalls.RecordCall
            _BenefitCtl = Nothing

            With typRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = ""
                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With
            Dim tmpResult As String
            ' District, year and master-file ID identify the entry; the key is empty because the
            ' entry is a single pair of records.
            tmpResult = GlobalServerCalls.CallForMasterfileRecord(typRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            ' "03" is the only reply that is parsed; every other code shows the same message.
            Select Case tmpResult
                Case "03"
                    Try
                        ' The byte size of one record depends on the server's data type, so the
                        ' split points are computed and not fixed.
                        Dim size As Integer = BENEFIT_CTL.GetSize(EntryPoint._MySocketProxy.ServerDataType)
                        ReDim _BenefitCtl(1)
                        ' The reply must hold at least two full records. A shorter one throws
                        ' here; the Catch says so and resets _BenefitCtl, so Setdata is
                        ' skipped.
                        _BenefitCtl(0) = _BenefitCtl(0).FromString(GlobalServerCalls._LastMFRecord.Substring(0, size), EntryPoint._MySocketProxy.ServerDataType)
                        _BenefitCtl(1) = _BenefitCtl(1).FromString(GlobalServerCalls._LastMFRecord.Substring(size, size), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("Unable to read the benefit control records: " & ex.Message)
                        _BenefitCtl = Nothing
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            If Not IsNothing(_BenefitCtl) Then
                Setdata(Nothing)
            End If

        Catch ex As Exception
        End Try
        ' Runs outside the Try, so the commands are set for the current Mode even when loading
        ' fails.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' The key argument is not used. This makes the same server request as the load, with an extra
    ''' True argument, and parses only the first record.
    ''' </summary>
    Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim typRecordCall As New GlobalServerCalls.RecordCall
            Dim tmpResult As String
            Dim typTempRecord As BENEFIT_CTL = New BENEFIT_CTL

            With typRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = ""
                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With
            tmpResult = GlobalServerCalls.CallForMasterfileRecord(typRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            Select Case tmpResult
                Case "03"
                    Try
                        typTempRecord = New BENEFIT_CTL
                        ' A parse failure is swallowed, and typTempRecord is left as the newly
                        ' created BENEFIT_CTL.
                        typTempRecord = typTempRecord.FromString(GlobalServerCalls._LastMFRecord.Substring(0, BENEFIT_CTL.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select
            ' The entry counts as existing when the parsed first record has a first name slot; any
            ' exception, including from this test, returns False, which makes Save add instead of
            ' update.
            If (IsNothing(typTempRecord.Bcname(0)) = False) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Required by _IComplicatedMasterFile; it has no body here.
    ''' </summary>
    Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

    End Sub

    ''' <summary>
    ''' Required by _IComplicatedMasterFile; it has no body here.
    ''' </summary>
    Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' pvarData is ignored, and the data is read from _BenefitCtl, which must already hold both
    ''' records.
    ''' </summary>
    Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            ' Flags the form as loading while the controls are filled in.
            _FormLoading = True
            _DDLoading = True

            Dim intIndex As Integer
            Dim intIndex2 As Integer
            ' Audit text and district masks come from record 0 only. A grid row for district 12
            ' shows DiSig(11).
            With _BenefitCtl(0)
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
                For intIndex = 1 To 99
                    For intIndex2 = 0 To (qgrdDistricts.RowCount - 1)
                        If qgrdDistricts.Item(_GRD_DIST_NUM, intIndex2).Value.ToString.PadLeft(2, "0") = intIndex.ToString.PadLeft(2, "0") Then
                            qgrdDistricts.Item(_GRD_DIST_MASK, intIndex2).Value = .DiSig(intIndex - 1)
                        End If
                    Next
                Next
            End With

            Dim intIndex3 As Integer
            Dim lngControl As Integer = 1
            ' Record 0 fills qtxtBenName1 to 12 and record 1 fills qtxtBenName13 to 24, matching
            ' the order Save reads them.
            For intIndex3 = 0 To 1
                With _BenefitCtl(intIndex3)

                    For intIndex = 0 To 11
                        Dim TELTANORTextBoxName As String = "qtxtBenName" & lngControl.ToString
                        Dim qtxtTemp As TELTANORTextBox = DirectCast(Me.Controls(TELTANORTextBoxName), TELTANORTextBox)
                        qtxtTemp.Text = .Bcname(intIndex)
                        lngControl += 1
                    Next

                End With
            Next
        Catch ex As Exception
        Finally
            ' Setting the text boxes and grid cells fires the change handlers that set _Dirty, so
            ' Dirty is cleared in Finally to mark the loaded data as unchanged.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler that detaches itself from the server timeout event and clears the shared
    ''' _IsProcessing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Any edit to one of the 24 benefit name boxes marks the record as changed.
    ''' </summary>
    Private Sub qtxtBenName1_TextChanged(sender As Object, e As EventArgs) Handles _
        qtxtBenName1.TextChanged, qtxtBenName2.TextChanged, qtxtBenName4.TextChanged, _
        qtxtBenName3.TextChanged, qtxtBenName8.TextChanged, qtxtBenName7.TextChanged, _
        qtxtBenName6.TextChanged, qtxtBenName5.TextChanged, qtxtBenName12.TextChanged, _
        qtxtBenName11.TextChanged, qtxtBenName10.TextChanged, qtxtBenName9.TextChanged, _
        qtxtBenName24.TextChanged, qtxtBenName23.TextChanged, qtxtBenName22.TextChanged, _
        qtxtBenName21.TextChanged, qtxtBenName20.TextChanged, qtxtBenName19.TextChanged, _
        qtxtBenName18.TextChanged, qtxtBenName17.TextChanged, qtxtBenName16.TextChanged, _
        qtxtBenName15.TextChanged, qtxtBenName14.TextChanged, qtxtBenName13.TextChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Any change to a grid cell marks the record as changed.
    ''' </summary>
    Private Sub qgrdDistricts_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles qgrdDistricts.CellValueChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Writes the combo's selected value, a string from "0" to "8", into the mask cell of every
    ''' grid row. It throws if nothing is selected.
    ''' </summary>
    Private Sub qcmdChangeAll_Click(sender As Object, e As EventArgs) Handles qcmdChangeAll.Click
        For intIndex2 = 0 To (qgrdDistricts.RowCount - 1)
            qgrdDistricts.Item(_GRD_DIST_MASK, intIndex2).Value = cboChangeAll.SelectedValue.ToString
        Next
    End Sub

End Class
