' Checks, loads and displays one master-file record on this form, and keeps its controls in step
' with the current Mode. A record is fetched with a key built from the main form's selected grid
' row, or from cboSiblings when that cell is empty. The server's reply is parsed into _IntRules
' and passed on through Setdata, after which EnableDisableFields sets the menus, toolbar and key
' fields. CheckMapping guards the two mapping grids, and ClearScreen resets top-level inputs.
' SetUpStatusStrips must create _SSManager before SetFormMode can show mode text, and each message
' shown here goes through DisplayMessage to tslStatus.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmIRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Class Level Declarations "

#End Region

#Region "Procedures/Functions"
    ''' <summary>
    ''' Returns True only when at least one of the first four rows of qgrdGlobalSite or qgrdDays has
    ''' From, To and Abs hours all filled, and every row checked before it is either complete or
    ''' fully blank. Rows are visited in order 0 to 3, and for each row the site grid is checked
    ''' before the days grid. The first partial row shows a message, focuses the grid holding it and
    ''' returns False.
    ''' </summary>
    Private Function CheckMapping() As Boolean
        Dim i As Integer
        ' blnOne records whether a complete row was found, and it is the only thing that can turn
        ' the final result to True.
        Dim blnOne As Boolean

        blnOne = False

        ' Only rows 0 to 3 are examined, so rows past index 3 in either grid are never validated.
        For i = 0 To 3
            With qgrdGlobalSite
                ' A cell counts as filled only when its value is not Nothing and its text is not
                ' blank after Trim, so a cell holding only spaces is treated as empty.
                If .Item(_GRD_FROM_HOURS, i).Value IsNot Nothing Then
                    If Trim(.Item(_GRD_FROM_HOURS, i).Value.ToString) <> "" Then
                        If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                                    If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                        ' Exit For leaves the whole row loop at the first complete
                                        ' row, so later rows in both grids are not checked, and
                                        ' neither is the same row of qgrdDays. Example: row 0 of
                                        ' the site grid with From "8", To "16" and Abs "8" returns
                                        ' True without reading qgrdDays at all.
                                        blnOne = True
                                        Exit For
                                    Else
                                        ' From and To are filled but Abs holds only blanks, so the
                                        ' row is partly entered and is rejected.
                                        DisplayMessage("All fields on a row must be entered.")
                                        .Focus()
                                        Return False
                                    End If
                                Else
                                    ' From and To are filled but Abs is Nothing.
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            Else
                                ' From is filled but To holds only blanks.
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        Else
                            ' Reached when From is filled and To is Nothing, and here the row is
                            ' rejected only when Abs holds text.
                            If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                                If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            End If

                            If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                                If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            End If

                        End If
                    Else
                        ' From holds only blanks, so any text in To or Abs makes the row partial.
                        ' Example: From "", To "17" and Abs "" shows the message and returns
                        ' False.
                        If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        End If

                        If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        End If

                    End If
                Else
                    ' From is Nothing, and as with a blank From the row passes only if To and Abs
                    ' are also empty. An empty row neither sets blnOne nor fails the check.
                    If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                        If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                            DisplayMessage("All fields on a row must be entered.")
                            .Focus()
                            Return False
                        End If
                    End If

                    If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                        If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                            DisplayMessage("All fields on a row must be entered.")
                            .Focus()
                            Return False
                        End If
                    End If

                End If
            End With

            ' The site grid's rules are applied to the same row index of qgrdDays. This block is
            ' reached only when row i of the site grid was fully empty, because a partial site row
            ' returns and a complete one exits the loop.
            With qgrdDays
                If .Item(_GRD_FROM_HOURS, i).Value IsNot Nothing Then
                    If Trim(.Item(_GRD_FROM_HOURS, i).Value.ToString) <> "" Then
                        If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                                    If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                        blnOne = True
                                        Exit For
                                    Else
                                        DisplayMessage("All fields on a row must be entered.")
                                        .Focus()
                                        Return False
                                    End If
                                Else
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            Else
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        Else
                            If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                                If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            End If

                            If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                                If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                    DisplayMessage("All fields on a row must be entered.")
                                    .Focus()
                                    Return False
                                End If
                            End If

                        End If
                    Else
                        If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        End If

                        If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                            If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                                DisplayMessage("All fields on a row must be entered.")
                                .Focus()
                                Return False
                            End If
                        End If

                    End If
                Else
                    If .Item(_GRD_TO_HOURS, i).Value IsNot Nothing Then
                        If Trim(.Item(_GRD_TO_HOURS, i).Value.ToString) <> "" Then
                            DisplayMessage("All fields on a row must be entered.")
                            .Focus()
                            Return False
                        End If
                    End If

                    If .Item(_GRD_ABS_HOURS, i).Value IsNot Nothing Then
                        If Trim(.Item(_GRD_ABS_HOURS, i).Value.ToString) <> "" Then
                            DisplayMessage("All fields on a row must be entered.")
                            .Focus()
                            Return False
                        End If
                    End If

                End If
            End With
        Next i

        ' Reached when all four checked rows of both grids were empty, so no grid is given focus.
        If blnOne = False Then
            DisplayMessage("At least one mapping row must be entered.")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Resets the form's direct child controls: text boxes are emptied except txtFY, combos are
    ''' driven to an empty selection, and check boxes are unchecked. Controls inside group boxes or
    ''' panels belong to their container's Controls collection, not Me.Controls, so they keep their
    ''' values. Any error ends the reset silently.
    ''' </summary>
    Private Sub ClearScreen()
        Dim ctl As Control

        Try
            For Each ctl In Me.Controls
                ' TypeName gives the runtime class name as a string, so only controls whose class
                ' has exactly one of these three names are touched, and all other types pass
                ' through unchanged.
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        ' txtFY is skipped, so the fiscal year stays on screen after a clear.
                        If ctl.Name = "txtFY" Then Continue For
                        ctl.Text = ""
                    Case "TELTANORComboBox"
                        With CType(ctl, TELTANORComboBox)
                            Try
                                ' Three candidate empty values are tried in turn, "", then " ",
                                ' then "0", each in its own Try. The next one is tried only while
                                ' SelectedValue is still Nothing, so the combo ends on the first
                                ' value its list accepts, or with no selection if none fits.
                                .SelectedValue = ""
                            Catch ex As Exception

                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception

                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception

                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        CType(ctl, TELTANORCheckBox).Checked = False
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets menu items, toolbar buttons and key fields to match Mode, and each menu command is
    ''' given the same state as its toolbar twin. Modes other than add, change and inquiry leave
    ''' every control as it was, and any exception is ignored.
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim FormMode As DATA_FORM_MODE

        Try
            FormMode = Mode

            Select Case FormMode
                ' Add mode has no current record to delete or move from, so Delete and all
                ' navigation are off, while Clear and the key-field combos are available. Save is
                ' left as it was.
                Case DATA_FORM_MODE.AC_ADD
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

                    cboLeaveGroups.Enabled = True
                    cboSites.Enabled = True
                    grpDefault.Enabled = True
                Case DATA_FORM_MODE.AC_CHG
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    ' First and Previous both follow OnFirstRow, and Next and Last both follow
                    ' OnLastRow. On the first row, only Next and Last stay enabled unless that row
                    ' is also the last.
                    mnuFirst.Enabled = Not (_mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (_mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (_mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (_mainForm.OnLastRow)
                    tsbNext.Enabled = Not (_mainForm.OnLastRow)
                    mnuLast.Enabled = Not (_mainForm.OnLastRow)
                    tsbLast.Enabled = Not (_mainForm.OnLastRow)

                    ' The selection combos and the default group are locked while changing, so the
                    ' key fields cannot change under the record being edited.
                    cboLeaveGroups.Enabled = False
                    cboSites.Enabled = False
                    grpDefault.Enabled = False

                ' Inquiry turns off every command that could change data, and keeps navigation by
                ' the same first and last row rules as change mode.
                Case DATA_FORM_MODE.eDataInquiry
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

                    ' Only direct children of the form are reached by this loop. Apart from
                    ' cboLeaveGroups, cboSites and grpDefault in add mode, nothing in this method
                    ' enables a control again once this loop has disabled it.
                    Dim ctl As Control

                    For Each ctl In Me.Controls
                        ' In inquiry mode every control except the tool and menu strips is
                        ' disabled, grids included, so the record can only be viewed or left.
                        If Not (TypeOf ctl Is ToolStrip OrElse TypeOf ctl Is MenuStrip) Then
                            ctl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode's text in the status strip panel, and clears Dirty when the mode is
    ''' menu-driven. If SetUpStatusStrips has not yet created _SSManager, the panel update throws
    ''' and is skipped. Dirty is still reset in that case, because that line sits outside the Try.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try

        If datamode = DATA_FORM_MODE.eMenuDrivenMode Then Dirty = False

    End Sub

    ''' <summary>
    ''' Creates the status strip manager that SetFormMode later writes into, so this must run before
    ''' any mode text can appear. The strip starts in read-only mode with the current Mode and is
    ''' brought to the front of the z-order. The caption combines UserDiNo with the current district
    ''' record's name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        'This sets up the thread safe status strip
        _SSManager = New TELTANORStatusStripManager(Me)

        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.ReadOnlyMode, Mode)

        ssStatus.BringToFront()
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Loads the form icon and gives each action the same image on its menu item and its toolbar
    ''' button. Each button's tooltip shows its keyboard shortcut. ToBitmap converts each icon
    ''' because menu and toolbar items take an Image rather than an Icon.
    ''' </summary>
    Private Sub SetupIcons()

        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()

        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()

    End Sub

    ''' <summary>
    ''' Builds an audit text shaped as ID-date-time from the trimmed ID, the date as returned by
    ''' getMMDDYYYYDateFromDate, and the time as returned by GetTimeFormatted. The time arrives as
    ''' an integer and is first left-padded with zeros to eight characters, so 93015 becomes
    ''' "00093015" before formatting. If any step throws, for example when strID is Nothing, the
    ''' result is an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strTmp As String = ""

        Try
            strTmp = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception

        End Try
        Return strTmp
    End Function

    ''' <summary>
    ''' Writes a message to the tslStatus label, and each call replaces the previous text, so only
    ''' the latest message is visible. Does nothing when the label does not exist yet, and any error
    ''' from setting Text is ignored.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fetches the record for the row selected on the main form and shows it. _IntRules is cleared
    ''' first and is filled only when the server answers "03" and the reply parses. Setdata runs
    ''' only when the parsed record has a DaiDiNo. EnableDisableFields runs after the Try whatever
    ''' happened, so menu and navigation state follow Mode even after a failed read.
    ''' </summary>
    Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim retval As String
        Dim objRC As GlobalServerCalls.RecordCall

        Try
            objRC = New GlobalServerCalls.RecordCall
            _IntRules = Nothing

            With objRC
                .District = UserDiNo
                .FY = UserYear
                ' The key is the district followed by the first cell of the main grid's current
                ' row. Example: UserDiNo "5" and cell "ABC" give "5ABC". When the eighth character
                ' of the main form's row key is "2", the key is instead the district padded to two
                ' digits, then "0000", then the cell, here "050000ABC".
                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = .District & CType(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow), String).ToString
                    If (Mid(_mainForm.GetRowKeyValue, 8, 1) = "2") Then .MFKey = UserDiNo.PadLeft(2, "0") & "0000" & CType(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow), String).ToString
                Else
                    ' With no value in the grid cell, the selected value of cboSiblings supplies
                    ' the code instead, with the same rule for the "2" case. If the combo has no
                    ' selection, ToString on Nothing throws, and the outer Catch shows that error
                    ' text.
                    .MFKey = ""
                    .MFKey = UserDiNo.PadLeft(2, "0") & Trim(cboSiblings.SelectedValue.ToString)
                    If (Mid(_mainForm.GetRowKeyValue, 8, 1) = "2") Then .MFKey = UserDiNo.PadLeft(2, "0") & "0000" & Trim(cboSiblings.SelectedValue.ToString)
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With


            ' The reply code decides the outcome: only "03" leads to parsing. "04" and every other
            ' code show the same message and leave _IntRules as Nothing.
            retval = GlobalServerCalls.CallForMasterfileRecord(objRC, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case retval
                Case "03"
                    Try
                        'make sure that the data sent from the server was what was expected.
                        _IntRules = New TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES
                        ' Only the first GetSize characters for the server data type are parsed.
                        ' If the reply is shorter, Substring throws; the Catch says so and clears
                        ' _IntRules.
                        _IntRules = _IntRules.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        _IntRules = Nothing
                        DisplayMessage("Record could not be read")
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select


            If IsNothing(_IntRules.DaiDiNo) = False Then
                Setdata(Nothing)
            End If

        Catch ex As Exception
            DisplayMessage(ex.Message)
        End Try

        EnableDisableFields()

    End Sub
    ''' <summary>
    ''' Asks the server whether a record exists for the given full key, sending the same district,
    ''' year and security ID as GetComplicatedMasterFileRecord. The answer is True when the parsed
    ''' record has a DaiLeaveGroup value. If the reply is not "03" or the parse throws, the test is
    ''' made on the freshly constructed record instead. Any other exception returns False.
    ''' </summary>
    Function DoesRecordExist(ByVal key As String) As Boolean
        Dim retval As String
        Dim objRC As GlobalServerCalls.RecordCall
        Dim IntRulesRec As TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES

        Try
            objRC = New GlobalServerCalls.RecordCall

            IntRulesRec = New TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES

            With objRC
                .District = UserDiNo
                .FY = UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            retval = GlobalServerCalls.CallForMasterfileRecord(objRC, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            If retval = "03" Then
                Try
                    IntRulesRec = New TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES
                    IntRulesRec = IntRulesRec.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.D_ABT_INT_RULES.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch ex As Exception

                End Try
            End If

            If IsNothing(IntRulesRec.DaiLeaveGroup) = False Then
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception

        End Try

        Return (False)
    End Function

    ''' <summary>
    ''' Rebuilds the sibling list from a string array and binds it to cboSiblings. _FormLoading is
    ''' True for the whole load and is reset in Finally, so it returns to False even when the load
    ''' fails.
    ''' </summary>
    Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim i As Integer
        Dim dr As DataRow
        Dim s As String

        Try
            _FormLoading = True

            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                ' The first 30 characters of each entry, right-trimmed, become both Key and
                ' Description, so the combo shows the same text it stores. Example: "SITE01"
                ' followed by padding spaces gives "SITE01" for both columns. An empty array has a
                ' UBound of -1 and adds no rows. A Nothing array makes UBound throw, so the combo
                ' is not rebound.
                For i = 0 To UBound(pstrSibs)
                    s = pstrSibs(i)
                    dr = .NewRow
                    dr("Key") = RTrim(Mid(s, 1, 30))
                    dr("Description") = RTrim(Mid(s, 1, 30))
                    .Rows.Add(dr)
                Next i

            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' The combo is set to the code in the main grid's current row. If reading that
                ' cell throws, the error is ignored and the combo keeps whatever selection the
                ' binding gave it.
                Try
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception

                End Try

            End With
        Catch ex As Exception

        Finally
            _FormLoading = False

        End Try

    End Sub

    Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

#End Region

End Class
