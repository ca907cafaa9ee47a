Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmDAPNMF
    Inherits Form

    ''' <summary>
    ''' populates skills from the M_SKILL_CODE land into the 4th tab
    ''' I'm just going to actually get the skills from the dictionary.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateSkills()

        ' Waits for any other master-file request to finish, because all three loaders share
        ' _masterfilesReceived and the one callback. On the request path this method leaves
        ' __XDSBusy set, so whatever sets _masterfilesReceived must release it too, or the
        ' next loader spins here forever.
        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True

        'On new dictionary, we don't have to load these again

        'On top, register our callback so it goes to our form
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        'Request only if the dictionary has no records yet, then stall and wait for a callback

        Dim bNeedToStall As Boolean = False
        ' A request is sent only while the dictionary is empty. If the master file returns no
        ' records, every later call requests and waits again.
        If _SkillDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_SKILL_CODE", " ")
            _requestedSkills = True
            bNeedToStall = True
        Else
            _requestedSkills = False
        End If
        If (bNeedToStall) Then
            ' Reset before GetRequestedMF so that a receipt left over from an earlier request
            ' cannot end the wait early.
            _masterfilesReceived = False
            Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            ' Pumps messages until the callback sets the flag. User events can run during this
            ' wait, and the loop never ends if no callback arrives.
            While _masterfilesReceived = False
                Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If
        'Now we know our skill masterfile had been populated

        'Don't hit the SkillsDictionary when we are doing other stuff in first while loop
        'but now.  We should have it all
        _SkillsDataSet.Clear()
        ' Clear removes rows but keeps columns, so the columns are added only once. Adding
        ' them again would throw a duplicate-column error.
        If Not _SkillsColumnsAdded Then
            _SkillsDataSet.Columns.Add("Value", GetType(System.String))
            _SkillsDataSet.Columns.Add("Description", GetType(System.String))
            _SkillsColumnsAdded = True
        End If

        'add the blank line
        Dim dr As DataRow = _SkillsDataSet.NewRow
        ' The blank row lets index 0 mean "no selection", which ClearTab and ClearComboBoxes
        ' rely on. Its all-space Description sorts ahead of any "code - name" text, so it
        ' stays first in the ascending view.
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _SkillsDataSet.Rows.Add(dr)

        Dim Skill As PERPAY.M_SKILL_CODE = Nothing
        For Each Skill In _SkillDictionary.Values
            ' Only records whose trimmed Dist equals CurrentDistrict are listed.
            ' CurrentDistrict itself is not trimmed.
            If CurrentDistrict = Skill.Dist.ToString.Trim Then
                'Must grow it by adding to datasource
                dr = _SkillsDataSet.NewRow
                dr.Item("Value") = Skill.Code
                ' For example, code "AB" and name "Typing" become "AB - Typing". The sort uses
                ' this text, so the order follows the code.
                dr.Item("Description") = Skill.Code & " - " & Skill.Name
                _SkillsDataSet.Rows.Add(dr)
            End If
        Next

        Dim OrderbyFieldName As String = ""
        Dim OrderbyDirection As String = ""
        Dim OrderbySorter As String = ""

        OrderbyFieldName = "Description"
        OrderbyDirection = " ASC"
        OrderbySorter = "{0} {1}"
        Try
            ' The result is "Description  ASC", with two spaces because the direction carries
            ' its own leading space. If this throws, the view stays in dictionary order.
            _SkillsDataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try

        ' Copy takes the schema and rows but not the DefaultView sort, so each copy is sorted
        ' again. Each combo can then filter its own table without affecting the others.
        _Skills2DataSet = _SkillsDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Skills2DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try
        _Skills3DataSet = _SkillsDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Skills3DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' populates degree from the M_DEGREE_TYPE land into the third tab
    ''' I'm just going to actually get the Degree from the dictionary.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateDegrees()

        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True

        'On new dictionary, we don't have to load these again

        'On top, register our callback so it goes to our form
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        'Request only if the dictionary has no records yet, then stall and wait for a callback

        Dim bNeedToStall As Boolean = False
        If _DegreeDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_DEGREE_TYPE", " ")
            _requestedDegree = True
            bNeedToStall = True
        Else
            _requestedDegree = False
        End If
        If (bNeedToStall) Then
            _masterfilesReceived = False
            Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If
        'Now we know our degree masterfile had been populated

        'Don't hit the DegreeDictionary when we are doing other stuff in first while loop
        'but now.  We should have it all
        _DegreeDataSet.Clear()
        If Not _DegreeColumnsAdded Then
            _DegreeDataSet.Columns.Add("Value", GetType(System.String))
            _DegreeDataSet.Columns.Add("Description", GetType(System.String))
            _DegreeColumnsAdded = True
        End If

        'add the blank line
        Dim dr As DataRow = _DegreeDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _DegreeDataSet.Rows.Add(dr)

        Dim MDegreeType As PERPAY.M_DEGREE_TYPE = Nothing
        For Each MDegreeType In _DegreeDictionary.Values
            If CurrentDistrict = MDegreeType.Dist.ToString.Trim Then
                'Must grow it by adding to datasource
                dr = _DegreeDataSet.NewRow
                dr.Item("Value") = MDegreeType.Code
                dr.Item("Description") = MDegreeType.Code & " - " & MDegreeType.Name
                _DegreeDataSet.Rows.Add(dr)
            End If
        Next

        Dim OrderbyFieldName As String = ""
        Dim OrderbyDirection As String = ""
        Dim OrderbySorter As String = ""

        OrderbyFieldName = "Description"
        OrderbyDirection = " ASC"
        OrderbySorter = "{0} {1}"
        Try
            _DegreeDataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try

        _Degree2DataSet = _DegreeDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Degree2DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try
        _Degree3DataSet = _DegreeDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Degree3DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' populates credentials from the M_CREDENTIAL land into the 2nd tab
    ''' I'm just going to actually get the Credentials from the dictionary.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateCredentials()

        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True

        'On new dictionary, we don't have to load these again

        'On top, register our callback so it goes to our form
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        'Request only if the dictionary has no records yet, then stall and wait for a callback

        Dim bNeedToStall As Boolean = False
        If _CredentialsTypeDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_CREDENTIAL", " ")
            _requestedCredentials = True
            bNeedToStall = True
        Else
            _requestedCredentials = False
        End If
        If (bNeedToStall) Then
            _masterfilesReceived = False
            Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If
        'Now we know our credential masterfile had been populated

        'Don't hit the credentialDictionary when we are doing other stuff in first while loop
        'but now.  We should have it all
        _CredentialsDataSet.Clear()
        If Not _CredentialsColumnsAdded Then
            _CredentialsDataSet.Columns.Add("Value", GetType(System.String))
            _CredentialsDataSet.Columns.Add("Description", GetType(System.String))
            ' Credentials carry extra Type and Level columns. The blank row fills them with
            ' spaces so every column has a value.
            _CredentialsDataSet.Columns.Add("Type", GetType(System.String))
            _CredentialsDataSet.Columns.Add("Level", GetType(System.String))
            _CredentialsColumnsAdded = True
        End If

        'add the blank line
        Dim dr As DataRow = _CredentialsDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        dr.Item("Type") = "  "
        dr.Item("Level") = "  "
        _CredentialsDataSet.Rows.Add(dr)

        Dim MCredentials As PERPAY.M_CREDENTIAL = Nothing
        ' Unlike skills and degrees, every credential record is listed with no district check.
        For Each MCredentials In _CredentialsTypeDictionary.Values
            'Must grow it by adding to datasource
            dr = _CredentialsDataSet.NewRow
            dr.Item("Value") = MCredentials.Code
            dr.Item("Description") = MCredentials.Code & " - " & MCredentials.Name
            dr.Item("Type") = MCredentials.Kind
            dr.Item("Level") = MCredentials.Level
            _CredentialsDataSet.Rows.Add(dr)
        Next

        Dim OrderbyFieldName As String = ""
        Dim OrderbyDirection As String = ""
        Dim OrderbySorter As String = ""

        OrderbyFieldName = "Description"
        OrderbyDirection = " ASC"
        OrderbySorter = "{0} {1}"
        Try
            _CredentialsDataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try

        _Credentials2DataSet = _CredentialsDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Credentials2DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try
        _Credentials3DataSet = _CredentialsDataSet.Copy 'so seperate filters are applied to the record source
        Try
            _Credentials3DataSet.DefaultView.Sort = String.Format(OrderbySorter, OrderbyFieldName, OrderbyDirection)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub LoadGrdMain()

        internalMoneyControl.DisplayZeroWhenEmpty = False 'important otherwise "empty" is actually 0 dollars.
        internalMoneyControl.DisplayDollarSign = False
        internalMoneyControl.DisplayCommas = False
        internalMoneyControl.MoneyPrecision = 2
        internalMoneyControl.AllowNegativeNumbers = False

        Try

            ' With no columns the load is skipped. The jump still reaches the label, so the
            ' flag is reset and totals are shown.
            If grdMain.ColumnCount = 0 Then GoTo LeaveLoadGrdMain
            _LoadingGrdMain = True
            grdMain.ClearGrid()
            Dim cntr As Integer = 0
            ' The grid always has 24 rows, numbered "1." to "24.". Account records beyond
            ' index 23 are not shown, and rows past UBound stay blank.
            For cntr = 0 To 23
                grdMain.AddRow()
                ' Both date columns start blank and are overwritten only when the record holds
                ' a non-zero date.
                grdMain.SetCellValue(CStart, cntr, FormatTELTANORDate(""))
                grdMain.SetCellValue(CEnd, cntr, FormatTELTANORDate(""))

                grdMain.SetCellValue(CLineNum, cntr, CStr(cntr + 1) & ".")
                ' Column 3 gets "L" on every row, including rows with no account record.
                grdMain.SetCellValue(CAccountLookup, cntr, "L")

                If Not IsNothing(_AccountRecord) Then
                    If cntr <= UBound(_AccountRecord) Then
                        ' Set again on every row because the FTE step below leaves the
                        ' precision at 4.
                        internalMoneyControl.MoneyPrecision = 2 'remember for value display we only show two decimal places for zeroes.. so 2 is enough
                        internalMoneyControl.ClipText = _AccountRecord(cntr).Percent.ToString
                        grdMain.SetCellValue(CPercent, cntr, internalMoneyControl.Text)
                        ' Must be set before ClipText below, or the FTE share would be rounded
                        ' to two decimals.
                        internalMoneyControl.MoneyPrecision = 4
                        Dim fte As Double = 0.0
                        If Not IsNothing(_PositionRecord) Then
                            Try
                                ' FTE share = JobFte × Percent / 100. For example, JobFte 1.0
                                ' at 50 percent gives 0.5, shown as 0.5000 at precision 4. If
                                ' this fails, or there is no position record, the share shows
                                ' 0.
                                fte = _PositionRecord.JobFte * _AccountRecord(cntr).Percent / 100

                            Catch ex As Exception
                            End Try
                        End If
                        internalMoneyControl.ClipText = fte.ToString
                        grdMain.SetCellValue(CFTE, cntr, internalMoneyControl.Text)
                        internalAcctControl.ClipText = _AccountRecord(cntr).Acctclass
                        grdMain.SetCellValue(CAccount, cntr, internalAcctControl.Text)
                        If Not isZeroDate(_AccountRecord(cntr).DateStart) Then
                            grdMain.SetCellValue(CStart, cntr, _AccountRecord(cntr).DateStart)
                        End If
                        If Not isZeroDate(_AccountRecord(cntr).DateEnd) Then
                            grdMain.SetCellValue(CEnd, cntr, _AccountRecord(cntr).DateEnd)
                        End If
                        grdMain.SetCellValue(CXColumn, cntr, _AccountRecord(cntr).WkLocFlag)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
' Reached by the skip, by normal completion and after a swallowed exception, so _LoadingGrdMain
' never stays True.
LeaveLoadGrdMain:
        _LoadingGrdMain = False
        ShowAcctTotals()
    End Sub

    ''' <summary>
    ''' Rebuilds the same 24 numbered rows with blank dates, but leaves column 3 empty and does
    ''' not set _LoadingGrdMain.
    ''' </summary>
    Private Sub BuildBlankGrid()

        Try
            grdMain.ClearGrid()

            Dim cntr As Integer = 0
            For cntr = 0 To 23
                grdMain.AddRow()
                grdMain.SetCellValue(CLineNum, cntr, CStr(cntr + 1) & ".")
                grdMain.SetCellValue(CStart, cntr, FormatTELTANORDate(""))
                grdMain.SetCellValue(CEnd, cntr, FormatTELTANORDate(""))
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearTab()
        Try
            ' Every combo here is set to index 0, which relies on the blank first row. An
            ' empty combo throws, and the catch then skips every remaining reset on the tab.
            If TabAddresses.SelectedIndex = 1 Then  'clear new tab

                cboCredReq1.SelectedIndex = 0
                cboCredReq2.SelectedIndex = 0
                cboCredReq3.SelectedIndex = 0
                cboCredentials1.SelectedIndex = 0
                cboCredentials2.SelectedIndex = 0
                cboCredentials3.SelectedIndex = 0
                txtCredType1.Clear()
                txtCredType2.Clear()
                txtCredType3.Clear()
                txtCredLevel1.Clear()
                txtCredLevel2.Clear()
                txtCredLevel3.Clear()
                cboEdRequired1.SelectedIndex = 0
                cboEdRequired2.SelectedIndex = 0
                cboEdRequired3.SelectedIndex = 0
                cboEdDegree1.SelectedIndex = 0
                cboEdDegree2.SelectedIndex = 0
                cboEdDegree3.SelectedIndex = 0
                cboEdProgram1.SelectedIndex = 0
                cboEdProgram2.SelectedIndex = 0
                cboEdProgram3.SelectedIndex = 0
                cboSubRequired1.SelectedIndex = 0
                cboSubRequired2.SelectedIndex = 0
                cboSubRequired3.SelectedIndex = 0
                cboSubRequired4.SelectedIndex = 0
                cboSubRequired5.SelectedIndex = 0
                cboSubRequired6.SelectedIndex = 0
                cboSubject1.SelectedIndex = 0
                cboSubject2.SelectedIndex = 0
                cboSubject3.SelectedIndex = 0
                cboSubject4.SelectedIndex = 0
                cboSubject5.SelectedIndex = 0
                cboSubject6.SelectedIndex = 0
            End If
            If TabAddresses.SelectedIndex = 2 Then  'clear new tab
                cboSkRequired1.SelectedIndex = 0
                cboSkRequired2.SelectedIndex = 0
                cboSkRequired3.SelectedIndex = 0
                cboSkills1.SelectedIndex = 0
                cboSkills2.SelectedIndex = 0
                cboSkills3.SelectedIndex = 0
                cboTestRequired1.SelectedIndex = 0
                cboTestRequired2.SelectedIndex = 0
                cboTestRequired3.SelectedIndex = 0
                cboTestRequired4.SelectedIndex = 0
                cboTestRequired5.SelectedIndex = 0
                cboTestRequired6.SelectedIndex = 0
                cboTest1.SelectedIndex = 0
                cboTest2.SelectedIndex = 0
                cboTest3.SelectedIndex = 0
                cboTest4.SelectedIndex = 0
                cboTest5.SelectedIndex = 0
                cboTest6.SelectedIndex = 0
                txtTest1.Clear()
                txtTest2.Clear()
                txtTest3.Clear()
                txtTest4.Clear()
                txtTest5.Clear()
                txtTest6.Clear()
                cboExpRequired1.SelectedIndex = 0
                cboExpRequired2.SelectedIndex = 0
                cboExpRequired3.SelectedIndex = 0
                cboExperience1.SelectedIndex = 0
                cboExperience2.SelectedIndex = 0
                cboExperience3.SelectedIndex = 0
                txtYears1.Clear()
                txtYears2.Clear()
                txtYears3.Clear()

            End If
            ' BuildBlankGrid clears the grid again before adding rows.
            If TabAddresses.SelectedIndex = 3 Then  'clear our grid
                grdMain.ClearGrid()
                BuildBlankGrid()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ClearScreen()
        Try

            ' Reset after the catch, so the flag is cleared even when a clearing step throws.
            _ClearingScreen = True

            UcD_PC_Position1.PositionNumber = "" 'to be safe, the control

            ClearTextBoxes(Me)
            ClearComboBoxes(Me)
            ClearDates(Me)

            chkMultiplierEnabled.Checked = False
            grdMain.ClearGrid()
            ' A blank grid is built only in add mode without preload. Otherwise the grid is
            ' left with no rows.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If ModeAddNoPreload Then
                    BuildBlankGrid()
                End If
            End If
            ' Set only after every control has been reset.
            Dirty = False
        Catch ex As Exception
        End Try
        _ClearingScreen = False
    End Sub

    Friend Sub ClearComboBoxes(ByRef theForm As Form)
        Dim Ctrl_Asc_AL As ArrayList
        Ctrl_Asc_AL = getAllControlsOnForm(theForm)
        For Each ctl As Control In Ctrl_Asc_AL
            ' The type must match exactly, so combos of a derived type are not reset.
            If ctl.GetType Is GetType(TELTANORSystem.GUI.Controls.TELTANORComboBox) Then
                ' The position selector keeps its selection.
                If ctl.Name = cboSelectPosition.Name Then Continue For

                Dim combo As TELTANORSystem.GUI.Controls.TELTANORComboBox = CType(ctl, TELTANORSystem.GUI.Controls.TELTANORComboBox)
                Try
                    ' Combos with no items are skipped, since setting index 0 on them would
                    ' throw.
                    If combo.Items.Count = 0 Then GoTo NoSel
                    combo.SelectedIndex = 0
NoSel:
                Catch ex As Exception

                End Try
                combo = Nothing
            End If
        Next
        Try
            ' Runs after the loop, so the fiscal-year combo ends on the current year rather
            ' than index 0. If that value is not in its list, the error is swallowed.
            cboFY.SelectedValue = CurrentYear2Digits

        Catch ex As Exception

        End Try

    End Sub

End Class
