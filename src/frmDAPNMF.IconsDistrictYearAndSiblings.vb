' This code sets up toolbar and menu icons and tooltips, and resolves the fiscal year and district
' record the form works against. It totals percentages and FTE for account lines that are active
' at the GL software date, and fills the position selector combo with sibling records.
' LoadSiblings clears the combo when a reload is asked for and fills it through LoadSiblingsCombo,
' from the passed array or a regenerated one. It then reselects the current row's position and, in
' add mode, prepares the add screen. _LoadingSiblings stays True while it runs and is reset before
' each of its Exit Sub points and at its normal end, each time followed by EnableDisableFields.
Imports System.Data.OleDb
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase


Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Each toolbar button and its matching menu item load the same icon name. For allocation,
    ''' odometer and clear account line, the menu item's image is loaded once and reused for the
    ''' button, and the button tooltip is built from the menu text and shortcut display string, so
    ''' the two always agree.
    ''' </summary>
    Private Sub SetupIcons()
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuSaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save and Stay [F9]"
        mnuSaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add [Ctrl+F6]"
        mnuAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsmAddAllocation1.Image = TELTANORGlobal.GetTELTANORIcon("icoADDROW24").ToBitmap
        tsbAddAllocation.ToolTipText = tsmAddAllocation1.Text & "[" & tsmAddAllocation1.ShortcutKeyDisplayString & "]"
        tsbAddAllocation.Image = tsmAddAllocation1.Image
        tsmAddAllocation.Image = tsmAddAllocation1.Image
        tsbAddNoPreload.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24").ToBitmap
        tsbAddNoPreload.ToolTipText = "Add No Preload [Shift+F6]"
        mnuAddNoPreload.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24").ToBitmap

        tsmOverrideOdometer.Image = TELTANORGlobal.GetTELTANORIcon("icoPENCILSMALL24").ToBitmap
        tsbOverrideOdometer.Image = tsmOverrideOdometer.Image
        tsbOverrideOdometer.ToolTipText = tsmOverrideOdometer.Text & " [" & tsmOverrideOdometer.ShortcutKeyDisplayString & "]"
        tsbDelete.ToolTipText = "Delete Position [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Tab [Ctrl+F1]"
        mnuClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        tsbGridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        tsbGridOutput.ToolTipText = "Grid Output [Shift + F11]"
        mnuGridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap

        tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint - [Ctrl + F11] "
        mnuInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap

        tsmClearAccountLine.Image = TELTANORGlobal.GetTELTANORIcon("icoREMOVEROW24").ToBitmap
        tsbClearAccountLine.ToolTipText = tsmClearAccountLine.Text & " [" & tsmClearAccountLine.ShortcutKeyDisplayString & "]"
        tsbClearAccountLine.Image = tsmClearAccountLine.Image

        btnSearch.Image = TELTANORGlobal.GetTELTANORIcon("icoBINOCULR16").ToBitmap()
        btnRecalcFTE.Image = Global.TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTOOLS24").ToBitmap()
        modGlobal.SetupMenuAndButton(tsmSearchForEmployees, tsbSearchForEmployees, "icoBINOCULR24", "", Nothing)
    End Sub
    Private Sub SetMyYear()

        Dim myfy As String = _mainForm.CurFY
        ' In add mode with a blank key, the key is seeded with the current district followed by
        ' the third and fourth characters of CurFY, so a CurFY of "WXYZ" adds "YZ". A CurFY
        ' shorter than four characters makes Substring throw.
        If Mode = DATA_FORM_MODE.ModeAdd AndAlso Trim(_CurrentKey) = "" Then _CurrentKey = _mainForm.CurDi & myfy.Substring(2, 2)
        qlFY.Text = "Fiscal Year: " & CurrentYear4Digits

    End Sub
    ''' <summary>
    ''' Waits in a DoEvents loop until EntryPoint.BackgroundMFReceived is True, so other UI events
    ''' can run while it waits. It then binds the account entry control to the district record for
    ''' the form's year and sets _MyDistrictFound.
    ''' </summary>
    Private Sub SetMyDistrict()
        'Get the district
        If Not EntryPoint.BackgroundMFReceived Then
            EntryPoint._mainForm.DisplayStatus("Waiting for district masterfile ...")
        End If
        Do Until EntryPoint.BackgroundMFReceived
            'Wait till we have the background Master FILE
            System.Windows.Forms.Application.DoEvents()
        Loop
        _mainForm.DisplayStatus("")
        _MyDistRecord = modGlobal.CurrentDistRecord
        ' The account control is first set up from the global district record. It is set up again
        ' below if that record belongs to another year, and AllowQuestionMark is reapplied after
        ' each setup call.
        SetUpAccountDataEntry(internalAcctControl, _MyDistRecord)
        internalAcctControl.AllowQuestionMark = False
        If CurrentDistRecord.YrNo <> CurrentYear2Digits Then
            _MyDistRecord = getDistrict(CurrentDistrict, CurrentYear2Digits)
            ' A fetched record whose district or year differs from the requested ones counts as
            ' not found. _MyDistrictFound is then False, and _MyDistRecord keeps the mismatched
            ' record.
            If _MyDistRecord.GlDiNo <> CurrentDistrict OrElse _MyDistRecord.YrNo <> CurrentYear2Digits Then
                'no record for that year
                'no data yet
                _MyDistrictFound = False
                MessageBox.Show("A district record for district " & CurrentDistrict & " year " & CurrentYear2Digits & " was not found", "HR Code Maintenance DAPN", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            SetUpAccountDataEntry(internalAcctControl, _MyDistRecord)
            internalAcctControl.AllowQuestionMark = False
        End If
        _MyDistrictFound = True
    End Sub
    ''' <summary>
    ''' For each grid row this renumbers the line cell. It skips rows whose masked account text has
    ''' the wrong length and rows outside the date window, then sums the numeric percent and FTE
    ''' cells into the two total boxes.
    ''' </summary>
    Private Sub ShowAcctTotals()
        Try
            'Get all pcts and ftes for rows that are active for the current accounting period
            With grdMain

                Dim i As Integer
                Dim strpct As String = ""
                Dim strfte As String = ""
                Dim intpct As Double
                Dim intfte As Double
                Dim startDate As Date
                Dim fromDate As Date
                ' toDate, the GL software date for the current year, is the only date the row
                ' filter compares against.
                Dim toDate As Date = GlobalServerCalls.GetSoftwareDateGL(CurrentYear2Digits)
                startDate = GlobalServerCalls.GlobalSoftwareDateTo
                fromDate = GlobalServerCalls.GlobalSoftwareDateFrom
                Dim acctClassText As String
                ' A grid with two or fewer columns leaves the total boxes unchanged.
                If .Columns.Count > 2 Then
                    Dim tmpac As New TELTANORSystem.GUI.Controls.TELTANORAccountClass
                    Dim tmpDist As Databases.GLDSYS.DISTRICT
                    ' The district record is read again for the current year, and its account
                    ' class length decides which account texts count as complete.
                    tmpDist = getDistrict(CurrentDistrict, CurrentYear2Digits)
                    SetUpAccountClass(tmpac, tmpDist)


                    For i = 0 To .RowCount - 1
                        Dim tmpStartDate As Date = Nothing
                        Dim tmpEndDate As Date = Nothing
                        .Rows(i).Cells(CLineNum).Value = (i + 1).ToString & "."
                        If .GetCellValue(CAccount, i) Is Nothing = False Then
                            Try
                                acctClassText = .GetCellValue(CAccount, i).ToString
                                tmpac.Text = acctClassText
                                ' If reading or assigning the account text throws, the exception
                                ' is swallowed and the row is still filtered and summed.
                                If tmpac.ClipText.Length <> tmpDist.AcctclassLen Then Continue For
                            Catch ex As Exception

                            End Try

                            'make sure this is the active one
                            If .GetCellValue(CStart, i) Is Nothing = False Then
                                ' An unparseable or empty date leaves the variable at
                                ' Date.MinValue, the same value as an absent cell.
                                Date.TryParse(.GetCellValue(CStart, i).ToString, tmpStartDate)
                            End If
                            If .GetCellValue(CEnd, i) Is Nothing = False Then
                                Date.TryParse(.GetCellValue(CEnd, i).ToString, tmpEndDate)
                            End If
                            ' Rows with neither date are always counted. With only an end date,
                            ' the row is skipped if it ends before toDate. With only a start date,
                            ' it is skipped if it starts after toDate. With both, it is counted
                            ' only when start <= toDate <= end.
                            If isZeroDate(tmpStartDate) = False OrElse isZeroDate(tmpEndDate) = False Then

                                If isZeroDate(tmpStartDate) AndAlso isZeroDate(tmpEndDate) = False Then

                                    If tmpEndDate < toDate Then Continue For

                                ElseIf isZeroDate(tmpStartDate) = False AndAlso isZeroDate(tmpEndDate) Then
                                    If tmpStartDate > toDate Then Continue For


                                Else
                                    ' start date is less than to date
                                    If tmpStartDate > toDate Then Continue For
                                    If tmpEndDate < toDate Then Continue For

                                End If
                            End If

                            'get the pct
                            If .GetCellValue(CPercent, i) Is Nothing = False Then
                                strpct = .GetCellValue(CPercent, i).ToString
                                ' Non-numeric percent or FTE text is ignored, not treated as zero
                                ' or as an error.
                                If IsNumeric(strpct) Then
                                    intpct += CDbl(strpct)
                                End If
                            End If
                            'get the fte
                            If .GetCellValue(CFTE, i) Is Nothing = False Then
                                strfte = .GetCellValue(CFTE, i).ToString
                                If IsNumeric(strfte) Then
                                    intfte += CDbl(strfte)
                                End If
                            End If
                        End If

                    Next
                    ' Totals are written as unformatted Double strings. Any exception earlier in
                    ' the method leaves both boxes at their previous values.
                    qmbAcctPctTotal.ClipText = intpct.ToString
                    qmbAcctFTETotal.ClipText = intfte.ToString
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks the main form's master grid, taking the position number from column 1 of each row. It
    ''' stops at the first row after which _AccountRecord is not Nothing and shows that position
    ''' number, so it relies on GetPositionAccountRecord setting _AccountRecord.
    ''' </summary>
    Private Sub findapositionwithaccountrecords()
        Dim posno As String
        With _mainForm.qgrdMasterFileData
            For i As Integer = 0 To .Rows.Count - 1
                posno = .GetCellValue(1, i).ToString
                DisplayMessage("row " & i.ToString & " getting account for " & posno)
                GetPositionAccountRecord(posno)
                If _AccountRecord IsNot Nothing Then
                    MessageBox.Show(posno)
                    Exit Sub
                End If
            Next
        End With
    End Sub

    Private Sub FocusDateControl(ByVal ctl As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2)
        Try
            ' Focus goes to the picker's inner masked text box, and only when it exists and can
            ' take focus. Any error is swallowed.
            If ctl.MaskedTB IsNot Nothing AndAlso ctl.MaskedTB.CanFocus Then
                ctl.MaskedTB.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DisplayUsersec(ByVal pstrMessage As String)
        ' Nothing is shown when no status manager is attached.
        If _SSManager Is Nothing = False Then _SSManager.setUsersecString("Usersec:" & pstrMessage)
    End Sub
    ''' <summary>
    ''' Sends the message to the status manager. It is a no-op without one, and manager errors are
    ''' swallowed.
    ''' </summary>
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If _SSManager Is Nothing Then Exit Sub
            _SSManager.setStatusMessage(pstrMessage)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This form does no work for this interface member.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Exit Sub
    End Sub
    Private Sub ClearSiblingsCombo()
        Try
            With cboSelectPosition

                ' After clearing, a single blank item is added, so a reloaded combo always starts
                ' with a blank entry.
                .Clear()
                Dim ti As New TELTANORListItem(" ", " ")
                .Items.Add(ti)
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each record is fixed width: characters 1-30 hold the code, 31-60 the description, and 61-90
    ''' an optional class. Code "P1", description "CLERK" and class "A" display as "P1 : CLERK (A)"
    ''' with value "P1". A 60-character record has no class, so Mid returns "" and no parentheses
    ''' are added.
    ''' </summary>
    Private Sub LoadSiblingsCombo(ByRef pstrSibs() As String)
        Try
            With cboSelectPosition
                ' An empty or blank first record adds nothing. In add mode it instead calls
                ' SetupAdd.
                If pstrSibs Is Nothing OrElse pstrSibs.Length = 0 OrElse Trim(pstrSibs(0)) = "" Then
                    'no positions yet
                    If Me.Mode = DATA_FORM_MODE.ModeAdd Then
                        SetupAdd()
                    End If
                    Exit Sub
                End If
                Dim ti As TELTANORListItem
                Dim tmp As String
                Dim i As Integer
                'pstrsibs is an array of records of code desc(,class) - no need to do a parse
                For i = 0 To UBound(pstrSibs)
                    tmp = Mid(pstrSibs(i), 1, 30).Trim
                    Dim tmp2 As String = tmp & " : " & Mid(pstrSibs(i), 31, 30).Trim
                    If Mid(pstrSibs(i), 61, 30).Trim <> "" Then
                        Dim tmp3 As String = Mid(pstrSibs(i), 61, 30).Trim
                        tmp2 &= " (" & tmp3 & ")"
                    End If

                    ti = New TELTANORListItem(tmp2, tmp)
                    .Items.Add(ti)

                Next

            End With
        Catch ex As Exception

        Finally
            ' The dropped width is recalculated in Finally, so it also runs after the early exit
            ' and after swallowed errors.
            modGlobal.SetDroppedWidth(cboSelectPosition, True)
        End Try
    End Sub
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        _LoadingSiblings = True
        Dim tmp As String
        ' The current selection is kept to reselect it after loading. Its display text is cut to
        ' end at the colon.
        tmp = Trim(cboSelectPosition.Text)

        If tmp <> "" Then
            If InStr(tmp, ":") > 0 Then
                ' InStr is 1-based, so Substring keeps the colon. For "P1 : CLERK", InStr gives 4
                ' and tmp becomes "P1 :".
                tmp = tmp.Substring(0, InStr(tmp, ":"))

            End If
        End If
        If pblnReload Then
            Call ClearSiblingsCombo()
        End If

        If pstrSibs Is Nothing OrElse pstrSibs.Length = 0 OrElse Trim(pstrSibs(0)) = "" Then
            'no positions yet
            If Me.Mode = DATA_FORM_MODE.ModeAdd Then
                SetupAdd()
            End If
            _LoadingSiblings = False
            EnableDisableFields()
            Exit Sub
        End If
        ' When location info is wanted but the first record is not 90 characters long, the passed
        ' array is replaced by one from GetAllSiblings. And evaluates both sides, and pstrSibs(0)
        ' is known to be non-blank here.
        If LoadSiblingsWithLocationInfo() And pstrSibs(0).Length <> 90 Then

            'just call the getallsiblings with these codes swapped - only works if codes are different lengths
            Dim tmparr() As String
            tmparr = _mainForm.GetAllSiblings(1, 2, 4)
            LoadSiblingsCombo(tmparr)

        Else
            LoadSiblingsCombo(pstrSibs)
        End If
        'select my own row
        If GettingMyOwnSiblings = False Then
            'this is the new way of getting my own row, trusting that the original parent grid did not change
            Try
                ' The search text becomes the master grid's current-row position plus " : ",
                ' matching the display format LoadSiblingsCombo builds. With no current row, the
                ' earlier selection text is kept. An exception ends the load early, but flags and
                ' fields are still reset.
                If _mainForm.qgrdMasterFileData.GetCurrentRow >= 0 Then
                    tmp = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim & " : "
                End If
            Catch ex As Exception
                _LoadingSiblings = False
                EnableDisableFields()
                Exit Sub

            End Try

        End If

        Try
            With cboSelectPosition
                ' Reselection is skipped in add-no-preload mode, so nothing from an existing
                ' position is preselected.
                If ModeAddNoPreload = False Then

                    SelectItemByString(cboSelectPosition, tmp, True, True, 0)

                End If

                ' In add mode the add fields are prepared after the selection and focus moves to
                ' txtPosition. A focus failure is ignored.
                If Me.Mode = DATA_FORM_MODE.ModeAdd Then

                    SetupAdd()
                    EnableDisableFields()
                    EnableFunctionsGrid()
                    Try
                        txtPosition.Focus()
                    Catch ex As Exception

                    End Try

                End If
            End With

        Catch ex As Exception

        End Try
        _LoadingSiblings = False
        EnableDisableFields()
    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        Try
            With cboSelectPosition
                ' Removes the currently selected combo item. With no selection, SelectedIndex is
                ' -1, RemoveAt throws, and the exception is swallowed, leaving the list unchanged.
                .Items.RemoveAt(.SelectedIndex)
                .Refresh()
            End With
        Catch ex As Exception

        End Try
    End Sub
#Region "Data Variables"


#End Region

End Class
