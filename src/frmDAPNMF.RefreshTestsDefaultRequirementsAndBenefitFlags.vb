' Keeps a position-editing form's lookup lists and defaults in step with server data and the
' current record. The six test combo boxes are rebuilt from _TestCodes, keeping each one's
' selection and the Dirty flag. The position sibling list is reloaded, and the selected job code's
' default requirements are copied into the requirement controls. The menu and toolbar odometer
' override toggles are kept in step and drive the position textbox. The benefits grid is filled
' from server benefit flags and the _PositionRecord benefit masks. SetupAdd prepares a blank
' record for Add mode.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.QSSNETControls

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves each test combo's value, requests the test master records, and rebuilds one list table
    ''' from _TestCodes. Each of the six combos is bound to its own copy of that table. The saved
    ''' values and the Dirty flag are then put back, so a refresh does not lose a selection.
    ''' </summary>
    Private Sub mnuRefreshTestMasterCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshTestMasterCodes.Click
        Dim TestSelected1 As String = ""
        Dim TestSelected2 As String = ""
        Dim TestSelected3 As String = ""
        Dim TestSelected4 As String = ""
        Dim TestSelected5 As String = ""
        Dim TestSelected6 As String = ""
        ' SelectedValue is Nothing when no item is chosen, so ToString throws; the empty catch
        ' leaves that combo's saved value as "".
        Try
            TestSelected1 = cboTest1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            TestSelected2 = cboTest2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            TestSelected3 = cboTest3.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            TestSelected4 = cboTest4.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            TestSelected5 = cboTest5.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            TestSelected6 = cboTest6.SelectedValue.ToString
        Catch ex As Exception

        End Try
        ' Taken before rebinding and reselecting, because those steps run change handlers;
        ' whatever they do to Dirty is undone at the end of the method.
        Dim ThisDirty As Boolean = Dirty

        GlobalServerCalls.GetTestMasterRecords(EntryPoint._MySocketProxy, CurrentDistrict)
        ' Clear removes rows but keeps columns, so the flag stops the two columns being added a
        ' second time, which would throw a duplicate-name exception.
        _TestInfoDataSet.Clear()
        If _TestInfoColumnsAdded = False Then
            _TestInfoDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _TestInfoDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _TestInfoColumnsAdded = True
        End If
        ' Every list starts with a blank row whose value is "", so a saved "" reselects it. Its
        ' description of spaces sorts ahead of every code-led description under the ascending
        ' sort.
        Dim testrow As DataRow = _TestInfoDataSet.NewRow()
        testrow.Item("Value") = ""
        testrow.Item("Description") = "       "
        _TestInfoDataSet.Rows.Add(testrow)
        If Not IsNothing(_TestCodes) Then
            Dim count As Integer = 0
            ' UBound of an empty array is -1, so no rows follow the blank one. A code "A1" named
            ' "Reading" gets the value "A1" and shows as "A1 - Reading".
            For count = 0 To UBound(_TestCodes)
                testrow = _TestInfoDataSet.NewRow()
                testrow.Item("Value") = _TestCodes(count).Code
                testrow.Item("Description") = _TestCodes(count).Code & " - " & _TestCodes(count).Name
                _TestInfoDataSet.Rows.Add(testrow)
            Next
        End If

        Dim SortBy1 As String = ""
        Dim SortOrder1 As String = ""
        Dim SortRule1 As String = ""
        SortBy1 = "Description"
        SortOrder1 = " ASC"
        ' The format yields "Description  ASC"; SortOrder1 carries its own leading space.
        SortRule1 = "{0} {1}"
        Try
            _TestInfoDataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try
        ' Each combo gets a separate table because combos bound to one table share a position, and
        ' choosing a test in one would move the others. The sort is set again on each copy's own
        ' view.
        _TestInfo2DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo2DataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try
        _TestInfo3DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo3DataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try
        _TestInfo4DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo4DataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try
        _TestInfo5DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo5DataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try
        _TestInfo6DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo6DataSet.DefaultView.Sort = String.Format(SortRule1, SortBy1, SortOrder1)
        Catch ex As Exception

        End Try

        cboTest1.DataSource = _TestInfoDataSet
        cboTest1.DisplayMember = "Description"
        cboTest1.ValueMember = "Value"
        cboTest2.DataSource = _TestInfo2DataSet
        cboTest2.DisplayMember = "Description"
        cboTest2.ValueMember = "Value"
        cboTest3.DataSource = _TestInfo3DataSet
        cboTest3.DisplayMember = "Description"
        cboTest3.ValueMember = "Value"
        cboTest4.DataSource = _TestInfo4DataSet
        cboTest4.DisplayMember = "Description"
        cboTest4.ValueMember = "Value"
        cboTest5.DataSource = _TestInfo5DataSet
        cboTest5.DisplayMember = "Description"
        cboTest5.ValueMember = "Value"
        cboTest6.DataSource = _TestInfo6DataSet
        cboTest6.DisplayMember = "Description"
        cboTest6.ValueMember = "Value"

        ' A saved value missing from the refreshed list is not matched, and any failure to select
        ' is ignored, leaving that combo as binding left it.
        Try
            cboTest1.SelectedValue = TestSelected1
        Catch ex As Exception

        End Try
        Try
            cboTest2.SelectedValue = TestSelected2
        Catch ex As Exception

        End Try
        Try
            cboTest3.SelectedValue = TestSelected3
        Catch ex As Exception

        End Try
        Try
            cboTest4.SelectedValue = TestSelected4
        Catch ex As Exception

        End Try
        Try
            cboTest5.SelectedValue = TestSelected5
        Catch ex As Exception

        End Try
        Try
            cboTest6.SelectedValue = TestSelected6
        Catch ex As Exception

        End Try
        Dirty = ThisDirty

    End Sub

    Private Sub mnuSortPositionList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSortPositionList.Click
        ' The list is reloaded only in Inspect mode; in any other mode the user gets a message and
        ' nothing changes.
        If _Mode <> DATA_FORM_MODE.DATA_MODE_INSPECT Then
            DisplayMessage("Reloading the 'Select Position' list can only be done in Inspect mode")
            Return
        End If
        GetMySiblings()
    End Sub
    ''' <summary>
    ''' True only when the main form's grid has more than four columns and the fifth (index 4) is
    ''' headed "Location". Any exception returns the default False.
    ''' </summary>
    Private Function LoadSiblingsWithLocationInfo() As Boolean
        Dim rValue As Boolean
        Try
            rValue = (EntryPoint._mainForm.qgrdMasterFileData.ColumnCount > 4 AndAlso EntryPoint._mainForm.qgrdMasterFileData.Columns(4).HeaderText = "Location")
        Catch ex As Exception
            Return rValue
        End Try
        Return rValue
    End Function

    ''' <summary>
    ''' GettingMyOwnSiblings is True only while the list loads; Finally clears it even when the load
    ''' throws, and such exceptions are swallowed. Column index 4 is passed when the location column
    ''' exists, otherwise -1.
    ''' </summary>
    Private Sub GetMySiblings()
        Try
            GettingMyOwnSiblings = True
            If LoadSiblingsWithLocationInfo() Then
                LoadSiblings(EntryPoint._mainForm.GetAllSiblings(1, 2, 4), True)
            Else
                LoadSiblings(EntryPoint._mainForm.GetAllSiblings(1, 2, -1), True)
            End If
        Catch ex As Exception
        Finally
            GettingMyOwnSiblings = False
        End Try
    End Sub

    ''' <summary>
    ''' Finds the selected job code in _JobCodes and copies its default credential, education,
    ''' subject, skill, test and experience requirements into the matching controls.
    ''' </summary>
    Private Sub mnuDefaultRequirements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefaultRequirements.Click
        Dim ThisJobCode As String = ""
        Try
            ThisJobCode = cboJobCode.SelectedValue.ToString()
        Catch ex As Exception

        End Try
        ' With no job code selected, nothing is changed.
        If ThisJobCode.Trim = "" Then
            Return
        End If

        Dim counter As Integer = 0
        counter = 0
        If Not IsNothing(_JobCodes) Then
            Dim tUBound As Integer = UBound(_JobCodes)
            ' Stored codes are zero-padded to six characters before comparing, so code 123 matches
            ' a selected value of "000123". If nothing matches, the loop leaves counter one past
            ' the last index. The lookup below then throws, and the catch leaves every control as
            ' it was. With _JobCodes Nothing, counter stays 0 and the same happens.
            For counter = 0 To tUBound
                If ThisJobCode = _JobCodes(counter).Code.ToString.PadLeft(6, "0"c) Then
                    Exit For
                End If
            Next
        End If

        Try
            ' An exception partway through keeps the controls already set above it and skips the
            ' rest.
            With _JobCodes(counter)
                cboCredReq1.SelectedValue = .ReqCr(0)
                cboCredReq2.SelectedValue = .ReqCr(1)
                cboCredReq3.SelectedValue = .ReqCr(2)

                cboCredentials1.SelectedValue = .ReqCredential(0)
                cboCredentials2.SelectedValue = .ReqCredential(1)
                cboCredentials3.SelectedValue = .ReqCredential(2)

                cboEdRequired1.SelectedValue = .ReqDt(0)
                cboEdRequired2.SelectedValue = .ReqDt(1)
                cboEdRequired3.SelectedValue = .ReqDt(2)

                cboEdDegree1.SelectedValue = .ReqDegree(0)
                cboEdDegree2.SelectedValue = .ReqDegree(1)
                cboEdDegree3.SelectedValue = .ReqDegree(2)

                ' Program codes are padded to four digits to match the combo values, so 7 selects
                ' "0007"; subjects below are padded the same way.
                cboEdProgram1.SelectedValue = .ReqProgGrad(0).ToString.PadLeft(4, "0"c)
                cboEdProgram2.SelectedValue = .ReqProgGrad(1).ToString.PadLeft(4, "0"c)
                cboEdProgram3.SelectedValue = .ReqProgGrad(2).ToString.PadLeft(4, "0"c)

                cboSubRequired1.SelectedValue = .ReqSu(0)
                cboSubRequired2.SelectedValue = .ReqSu(1)
                cboSubRequired3.SelectedValue = .ReqSu(2)
                cboSubRequired4.SelectedValue = .ReqSu(3)
                cboSubRequired5.SelectedValue = .ReqSu(4)
                cboSubRequired6.SelectedValue = .ReqSu(5)

                cboSubject1.SelectedValue = .ReqSubject(0).ToString.PadLeft(4, "0"c)
                cboSubject2.SelectedValue = .ReqSubject(1).ToString.PadLeft(4, "0"c)
                cboSubject3.SelectedValue = .ReqSubject(2).ToString.PadLeft(4, "0"c)
                cboSubject4.SelectedValue = .ReqSubject(3).ToString.PadLeft(4, "0"c)
                cboSubject5.SelectedValue = .ReqSubject(4).ToString.PadLeft(4, "0"c)
                cboSubject6.SelectedValue = .ReqSubject(5).ToString.PadLeft(4, "0"c)

                cboSkRequired1.SelectedValue = .ReqSk(0)
                cboSkRequired2.SelectedValue = .ReqSk(1)
                cboSkRequired3.SelectedValue = .ReqSk(2)

                cboSkills1.SelectedValue = .ReqSkill(0)
                cboSkills2.SelectedValue = .ReqSkill(1)
                cboSkills3.SelectedValue = .ReqSkill(2)

                cboTestRequired1.SelectedValue = .ReqTs(0)
                cboTestRequired2.SelectedValue = .ReqTs(1)
                cboTestRequired3.SelectedValue = .ReqTs(2)
                cboTestRequired4.SelectedValue = .ReqTs(3)
                cboTestRequired5.SelectedValue = .ReqTs(4)
                cboTestRequired6.SelectedValue = .ReqTs(5)

                cboTest1.SelectedValue = .ReqTest(0)
                cboTest2.SelectedValue = .ReqTest(1)
                cboTest3.SelectedValue = .ReqTest(2)
                cboTest4.SelectedValue = .ReqTest(3)
                cboTest5.SelectedValue = .ReqTest(4)
                cboTest6.SelectedValue = .ReqTest(5)

                ' A zero score clears the textbox. A score of 85 shows as "0085".
                txtTest1.Text = If(.ReqTestScore(0) <> 0, .ReqTestScore(0).ToString.PadLeft(4, "0"c), "")
                txtTest2.Text = If(.ReqTestScore(1) <> 0, .ReqTestScore(1).ToString.PadLeft(4, "0"c), "")
                txtTest3.Text = If(.ReqTestScore(2) <> 0, .ReqTestScore(2).ToString.PadLeft(4, "0"c), "")
                txtTest4.Text = If(.ReqTestScore(3) <> 0, .ReqTestScore(3).ToString.PadLeft(4, "0"c), "")
                txtTest5.Text = If(.ReqTestScore(4) <> 0, .ReqTestScore(4).ToString.PadLeft(4, "0"c), "")
                txtTest6.Text = If(.ReqTestScore(5) <> 0, .ReqTestScore(5).ToString.PadLeft(4, "0"c), "")

                cboExpRequired1.SelectedValue = .ReqEx(0)
                cboExpRequired2.SelectedValue = .ReqEx(1)
                cboExpRequired3.SelectedValue = .ReqEx(2)

                ' Years are padded to two digits, so 5 shows as "05". Zero clears the box.
                txtYears1.Text = If(.ReqExpYears(0) <> 0, .ReqExpYears(0).ToString.PadLeft(2, "0"c), "")
                txtYears2.Text = If(.ReqExpYears(1) <> 0, .ReqExpYears(1).ToString.PadLeft(2, "0"c), "")
                txtYears3.Text = If(.ReqExpYears(2) <> 0, .ReqExpYears(2).ToString.PadLeft(2, "0"c), "")

                cboExperience1.SelectedValue = .ReqExperience(0)
                cboExperience2.SelectedValue = .ReqExperience(1)
                cboExperience3.SelectedValue = .ReqExperience(2)

            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles both the toolbar button and the menu item. The first three letters of the sender's
    ''' name say which one changed, and the other is set to match. Setting the other raises this
    ''' handler again, but it copies back the same value.
    ''' </summary>
    Private Sub tsbOverrideOdometer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOverrideOdometer.CheckedChanged, tsmOverrideOdometer.CheckedChanged


        Dim ts As ToolStripItem = TryCast(sender, ToolStripItem)

        If ts IsNot Nothing Then
            Select Case Mid(ts.Name, 1, 3).ToLower()
                Case "tsm"
                    tsbOverrideOdometer.Checked = tsmOverrideOdometer.Checked
                Case "tsb"
                    tsmOverrideOdometer.Checked = tsbOverrideOdometer.Checked
            End Select
            ' After syncing, the menu item's state is taken as the override setting.
            _OverrideOdometer = tsmOverrideOdometer.Checked
            ' Only in Add mode can the override open the position textbox. Turning it on clears
            ' the "*AUTO*" placeholder but keeps a typed number; turning it off restores the
            ' placeholder. In any other mode the box stays disabled.
            If Mode = DATA_FORM_MODE.DATA_MODE_ADD Then
                If _OverrideOdometer Then
                    txtPosition.Enabled = True
                    If txtPosition.Text = "*AUTO*" Then
                        txtPosition.Text = ""
                    End If

                Else
                    txtPosition.Enabled = False
                    txtPosition.Text = "*AUTO*"
                End If

            Else
                txtPosition.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Requests benefit flags for the district padded to three digits ("7" becomes "007") and the
    ''' four-digit year. A first pass counts entries with a non-blank name, and that count is passed
    ''' to AddRow. A second pass fills one row per named entry, in the same order.
    ''' </summary>
    Private Sub LoadBenefitFlags()

        grdBenefits.Rows.Clear()
        Dim ArrayBenefits() As GlobalServerCalls.BenefitFlag = GlobalServerCalls.CallForBenefitFlags(CurrentDistrict.PadLeft(3, "0"c), CurrentYear4Digits, " ")
        Dim tBenefit As GlobalServerCalls.BenefitFlag
        Dim counter1 As Integer
        Dim tRow As Integer = 0
        Dim tColumn As Integer = 0
        Dim vAmount As Integer = 0
        ' Only the first element is checked; when it is Nothing the grid is left empty after the
        ' clear.
        If ArrayBenefits(0) IsNot Nothing Then
            For counter1 = 0 To ArrayBenefits.Length - 1
                tBenefit = ArrayBenefits(counter1)
                With tBenefit
                    If Not IsNothing(.Name) AndAlso Not CoreRoutines.BlankStringValue(.Name) Then
                        tRow = tRow + 1
                    End If
                End With
            Next
            grdBenefits.AddRow(tRow)
            With internalMoneyControl
                .DisplayZeroWhenEmpty = False
                .DisplayDollarSign = False
                .DisplayCommas = True
                .MoneyPrecision = 2
            End With
            ' An exception stops the filling; rows already written stay, and the rest keep
            ' whatever AddRow gave them.
            Try
                tRow = 0
                For counter1 = 0 To ArrayBenefits.Length - 1
                    tBenefit = ArrayBenefits(counter1)
                    With tBenefit
                        If Not CoreRoutines.BlankStringValue(.Name) Then
                            ' The row Tag keeps the zero-based index. The shown index is one-based
                            ' and two digits wide, so index 4 shows as "05".
                            grdBenefits.Rows(tRow).Tag = tBenefit.BenefitIndex
                            tColumn = grdBenefits.Columns.Item("colBenefitIndex").Index
                            grdBenefits.SetCellValue(tColumn, tRow, CoreRoutines.GetFixedLengthString(Trim((tBenefit.BenefitIndex + 1).ToString), 2, "0"c, False))
                            tColumn = grdBenefits.Columns.Item("colName").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .Name.Trim)
                            tColumn = grdBenefits.Columns.Item("colSelectFlag").Index
                            ' Indices 0 to 31 are read from BenMaskX1 and 32 upward from BenMaskX2
                            ' shifted down by 32, so index 35 reads BenMaskX2(3). Only "1" ticks
                            ' the box; any other value leaves the cell as set.
                            If tBenefit.BenefitIndex > 31 Then

                                If _PositionRecord.BenMaskX2(tBenefit.BenefitIndex - 32).Trim = "1" Then
                                    grdBenefits.SetCellValue(tColumn, tRow, True)
                                End If

                            Else
                                If _PositionRecord.BenMaskX1(tBenefit.BenefitIndex).Trim = "1" Then
                                    grdBenefits.SetCellValue(tColumn, tRow, True)
                                End If
                            End If
                            tColumn = grdBenefits.Columns.Item("colBenefitType").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .BenefitType.Trim)
                            tColumn = grdBenefits.Columns.Item("colBaseAmount").Index
                            ' Base amounts are stored times 10000. Type "P" shows four decimals
                            ' and other types two, so 125000 shows as 12.50, or 12.5000 for "P".
                            vAmount = 10000
                            If .BenefitType = "P" Then
                                internalMoneyControl.MoneyPrecision = 4
                                internalMoneyControl.ClipText = CDbl(.BaseAmount) / vAmount
                                grdBenefits.SetCellValue(tColumn, tRow, internalMoneyControl.Text)
                            Else
                                internalMoneyControl.MoneyPrecision = 2
                                internalMoneyControl.ClipText = CDbl(.BaseAmount) / vAmount

                                grdBenefits.SetCellValue(tColumn, tRow, internalMoneyControl.Text)
                            End If
                            ' Limit amounts are stored times 100, so 150000 shows as 1,500.00 with
                            ' commas and no dollar sign.
                            vAmount = 100
                            tColumn = grdBenefits.Columns.Item("colLimitAmount").Index
                            internalMoneyControl.MoneyPrecision = 2
                            internalMoneyControl.ClipText = CDbl(.LimitAmount) / vAmount
                            grdBenefits.SetCellValue(tColumn, tRow, internalMoneyControl.Text)
                            tColumn = grdBenefits.Columns.Item("colProjectionType").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .ProjectionType.Trim)
                            tColumn = grdBenefits.Columns.Item("colProjectAmount").Index
                            ' Projection amounts use the same 10000 scale as base amounts, with
                            ' two decimals.
                            vAmount = 10000
                            internalMoneyControl.MoneyPrecision = 2
                            internalMoneyControl.ClipText = CDbl(.ProjectAmount) / vAmount
                            grdBenefits.SetCellValue(tColumn, tRow, internalMoneyControl.Text)
                            tColumn = grdBenefits.Columns.Item("colBenefits_No").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .Benefits_No.Trim)
                            tColumn = grdBenefits.Columns.Item("colBenefits_Name").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .Benefits_Name.Trim)
                            tColumn = grdBenefits.Columns.Item("colVol_Ded_No").Index
                            ' A deduction number of "0000" leaves the cell empty; its name is
                            ' still written.
                            If .Vol_Ded_No <> "0000" Then
                                grdBenefits.SetCellValue(tColumn, tRow, .Vol_Ded_No.Trim)
                            End If
                            tColumn = grdBenefits.Columns.Item("colVol_Ded_Name").Index
                            grdBenefits.SetCellValue(tColumn, tRow, .Vol_Ded_Name.Trim)
                            tRow = tRow + 1
                        End If
                    End With
                Next
            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Resets the form for adding a position: it clears the number, starts a blank record, requests
    ''' the next automatic number and sets up the override toggles.
    ''' </summary>
    Private Sub SetupAdd()
        txtPosition.Clear()
        ' ValidSaveData keys the account lines it checks by _PositionRecord, which is Nothing until a
        ' position has been read; an add starts from a blank record.
        _PositionRecord = New TELTANORSystem.Databases.PERPAY.D_PC_POSITION("Initialize")
        GetAutoPositionNumber()
        ' With the odometer on, the number shows "*AUTO*", and the override toggles work only if
        ' the user's security allows it. Otherwise both toggles are disabled and unchecked, so a
        ' typed number cannot be forced.
        If _UseOdometer Then
            txtPosition.Text = "*AUTO*"
            If _USERSEC_PP0022.AllowAutoNumOverride Then
                tsbOverrideOdometer.Enabled = True
                tsmOverrideOdometer.Enabled = True
            Else
                tsbOverrideOdometer.Enabled = False
                tsmOverrideOdometer.Enabled = False
                tsmOverrideOdometer.Checked = False
                tsbOverrideOdometer.Checked = False
            End If
        Else
            txtPosition.Text = ""
            tsbOverrideOdometer.Enabled = False
            tsmOverrideOdometer.Enabled = False
            tsmOverrideOdometer.Checked = False
            tsbOverrideOdometer.Checked = False
        End If

        ' An add without preloaded values starts clean; any other add starts marked dirty.
        If ModeAddNoPreload Then
            Dirty = False
        Else
            Dirty = True
        End If
        ' Job function records are fetched only when they are absent, empty, or the first entry
        ' has no function.
        If _JobFunctionRecords Is Nothing OrElse _JobFunctionRecords.Length = 0 OrElse _JobFunctionRecords(0).JbfFunction Is Nothing Then
            GetJobFunctionRecords()
        End If

    End Sub


End Class
