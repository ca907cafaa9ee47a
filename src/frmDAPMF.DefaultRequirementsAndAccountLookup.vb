' Fills the job requirement combo boxes from the selected job code, keeps the odometer override
' menu item and toolbar button in step, loads benefit flags into a grid, prepares the form for add
' mode and runs the general-ledger account lookup. The lookup opens on the UI thread, and
' BackgroundWorker2 then polls the lookup wrapper on a worker thread. A returned account is passed
' back through BeginInvoke and written into the main grid, and closing the form cancels the poll.
' Shared form state such as _JobCodes, _PositionRecord, CurrentDistrict, the year fields and Mode
' is read here, while _OverrideOdometer and _op_factor_hours are set here. Most routines swallow
' exceptions and leave the controls as they were.
Imports System.Threading
Imports TELTANOR.TELTANORMessageCenter

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Objects, Variables and constants "

#End Region

#Region " Toolstrip button events "


    ''' <summary>
    ''' Copies the default requirements of the chosen job code into the credential, education,
    ''' subject, skill, test and experience controls. It finds the entry in _JobCodes by a linear
    ''' search, so job code 42 matches a selected value of "000042".
    ''' </summary>
    Private Sub mnuDefaultRequirements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDefaultRequirements.Click
        'Get Jobcode
        Dim jobcode As String = ""
        Dim idx As Integer
        Try
            ' When nothing is selected, SelectedValue is Nothing and ToString throws. The empty
            ' Catch leaves jobcode as "", so the handler does nothing.
            jobcode = cboJobCode.SelectedValue.ToString
        Catch ex As Exception

        End Try
        If jobcode.Trim <> "" Then
            idx = 0
            If IsNothing(_JobCodes) = False Then
                Dim Irec As Integer = UBound(_JobCodes)
                For idx = 0 To Irec
                    ' The stored code is padded to six digits before comparing, because the combo
                    ' value is the padded string.
                    If jobcode = _JobCodes(idx).Code.ToString.PadLeft(6, "0"c) Then Exit For
                Next
            End If
            Try
                ' When no code matches, the For loop leaves idx at one past the last element. The
                ' same happens when _JobCodes is Nothing, with idx still 0. Either way this access
                ' throws and the Catch leaves every control unchanged. An exception partway
                ' through keeps the assignments already made.
                With _JobCodes(idx)
                    'Credentials
                    cboCredReq1.SelectedValue = .ReqCr(0)
                    cboCredReq2.SelectedValue = .ReqCr(1)
                    cboCredReq3.SelectedValue = .ReqCr(2)
                    cboCredentials1.SelectedValue = .ReqCredential(0)
                    cboCredentials2.SelectedValue = .ReqCredential(1)
                    cboCredentials3.SelectedValue = .ReqCredential(2)
                    'Education
                    cboEdRequired1.SelectedValue = .ReqDt(0)
                    cboEdRequired2.SelectedValue = .ReqDt(1)
                    cboEdRequired3.SelectedValue = .ReqDt(2)
                    cboEdDegree1.SelectedValue = .ReqDegree(0)
                    cboEdDegree2.SelectedValue = .ReqDegree(1)
                    cboEdDegree3.SelectedValue = .ReqDegree(2)
                    ' Program codes are padded to four digits, so 12 selects the item whose value
                    ' is "0012".
                    cboEdProgram1.SelectedValue = .ReqProgGrad(0).ToString.PadLeft(4, "0"c)
                    cboEdProgram2.SelectedValue = .ReqProgGrad(1).ToString.PadLeft(4, "0"c)
                    cboEdProgram3.SelectedValue = .ReqProgGrad(2).ToString.PadLeft(4, "0"c)
                    ' Subjects and tests have six slots each, while credentials, degrees, skills
                    ' and experience have three.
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
                    'Skills
                    cboSkRequired1.SelectedValue = .ReqSk(0)
                    cboSkRequired2.SelectedValue = .ReqSk(1)
                    cboSkRequired3.SelectedValue = .ReqSk(2)
                    cboSkills1.SelectedValue = .ReqSkill(0)
                    cboSkills2.SelectedValue = .ReqSkill(1)
                    cboSkills3.SelectedValue = .ReqSkill(2)
                    'Testing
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
                    ' A zero score clears the text box. Nonzero
                    ' scores are padded to four digits, so 75 shows as "0075".
                    If .ReqTestScore(0) <> 0 Then
                        txtTest1.Text = .ReqTestScore(0).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest1.Text = ""
                    End If
                    If .ReqTestScore(1) <> 0 Then
                        txtTest2.Text = .ReqTestScore(1).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest2.Text = ""
                    End If
                    If .ReqTestScore(2) <> 0 Then
                        txtTest3.Text = .ReqTestScore(2).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest3.Text = ""
                    End If
                    If .ReqTestScore(3) <> 0 Then
                        txtTest4.Text = .ReqTestScore(3).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest4.Text = ""
                    End If
                    If .ReqTestScore(4) <> 0 Then
                        txtTest5.Text = .ReqTestScore(4).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest5.Text = ""
                    End If
                    If .ReqTestScore(5) <> 0 Then
                        txtTest6.Text = .ReqTestScore(5).ToString.PadLeft(4, "0"c)
                    Else
                        txtTest6.Text = ""
                    End If
                    'Experience
                    cboExpRequired1.SelectedValue = .ReqEx(0)
                    cboExpRequired2.SelectedValue = .ReqEx(1)
                    cboExpRequired3.SelectedValue = .ReqEx(2)
                    ' Years use the same rule with two digits, so 5 shows as "05" and 0 clears the
                    ' box.
                    If .ReqExpYears(0) <> 0 Then
                        txtYears1.Text = .ReqExpYears(0).ToString.PadLeft(2, "0"c)
                    Else
                        txtYears1.Text = ""
                    End If
                    If .ReqExpYears(1) <> 0 Then
                        txtYears2.Text = .ReqExpYears(1).ToString.PadLeft(2, "0"c)
                    Else
                        txtYears2.Text = ""
                    End If
                    If .ReqExpYears(2) <> 0 Then
                        txtYears3.Text = .ReqExpYears(2).ToString.PadLeft(2, "0"c)
                    Else
                        txtYears3.Text = ""
                    End If
                    cboExperience1.SelectedValue = .ReqExperience(0)
                    cboExperience2.SelectedValue = .ReqExperience(1)
                    cboExperience3.SelectedValue = .ReqExperience(2)
                End With
            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region

#Region " Checkbox events "

    ''' <summary>
    ''' Serves both the menu item and the toolbar button, so the two checked states always match. It
    ''' also switches the position box between automatic and manual entry.
    ''' </summary>
    Private Sub tsbOverrideOdometer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOverrideOdometer.CheckedChanged, tsbOverrideOdometer.CheckedChanged
        Dim cbx As ToolStripItem = TryCast(sender, ToolStripItem)
        If Not cbx Is Nothing Then
            ' The first three letters of the sender's name, "tsm" or "tsb", tell which control
            ' changed, so the other one can copy it.
            Dim prefix As String = Mid(cbx.Name, 1, 3).ToLower
            Select Case prefix
                Case "tsm"
                    ' Setting the other control raises its own CheckedChanged. That nested call
                    ' copies the same value back, which is no change, so the chain stops there.
                    tsbOverrideOdometer.Checked = tsmOverrideOdometer.Checked
                Case "tsb"
                    tsmOverrideOdometer.Checked = tsbOverrideOdometer.Checked
            End Select
            ' After syncing, the menu item holds the value both controls share.
            _OverrideOdometer = tsmOverrideOdometer.Checked
            'set the position text box
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeAdd Then
                ' Only add mode lets the position be typed. Overriding clears the "*AUTO*"
                ' placeholder, and turning the override off puts it back and locks the box.
                If _OverrideOdometer Then
                    txtPosition.Enabled = True
                    If txtPosition.Text = "*AUTO*" Then txtPosition.Text = ""
                Else
                    txtPosition.Enabled = False
                    txtPosition.Text = "*AUTO*"
                End If
            Else
                ' In any other mode the position box stays disabled whatever the override state.
                txtPosition.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region " Supporting routines "

    ''' <summary>
    ''' Rebuilds grdBenefits from the server's benefit flags for the current district and four-digit
    ''' year. Only entries with a non-blank name get a row, and the row is marked selected from the
    ''' position record's benefit mask.
    ''' </summary>
    Private Sub LoadBenefitFlags()

        Me.grdBenefits.Rows.Clear()
        Dim i As Integer
        Dim aBenefit As GlobalServerCalls.BenefitFlag

        ' The district is padded to three digits, so "5" is sent as "005".
        Dim allbens() As GlobalServerCalls.BenefitFlag = GlobalServerCalls.CallForBenefitFlags(Me.CurrentDistrict.PadLeft(3, "0"c), _CurrentYear4Digits, " ")

        'Find out how many valid benefits we have
        Dim k As Integer = 0
        Dim cnt As Integer = 0
        ' A Nothing first element is read as no benefits, and the grid stays empty.
        If allbens(0) IsNot Nothing Then
            For k = 0 To allbens.Length - 1
                aBenefit = allbens(k)
                With aBenefit
                    If .Name IsNot Nothing AndAlso TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(.Name) = False Then
                        cnt += 1
                    End If
                End With
            Next

            ' All rows are added up front, one per named benefit, and the second loop fills them
            ' in order.
            Me.grdBenefits.AddRow(cnt)

            'set up money control to write the data
            With Me.internalMoneyControl
                .DisplayZeroWhenEmpty = False
                .DisplayDollarSign = False
                .DisplayCommas = True
                .MoneyPrecision = 2
            End With

            Try
                'move through the benefit flag list and add information to the grid
                'k should be reset by this time.
                k = 0
                Dim workField As Integer
                For i = 0 To allbens.Length - 1
                    aBenefit = allbens(i)
                    With aBenefit
                        If TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(.Name) = False Then
                            'add the new benefit
                            'set the index number
                            Me.grdBenefits.Rows(k).Tag = allbens(i).BenefitIndex

                            workField = grdBenefits.Columns("colBenefitIndex").Index
                            ' The visible index is one-based and two digits wide, so BenefitIndex
                            ' 0 shows as "01".
                            grdBenefits.SetCellValue(workField, k, TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim((allbens(i).BenefitIndex + 1).ToString), 2, "0"c, False))
                            'set the display name
                            workField = grdBenefits.Columns("colName").Index
                            grdBenefits.SetCellValue(workField, k, .Name.Trim)
                            'the next cell is a boolean - set to true if the benefit is 
                            'used by the position

                            workField = grdBenefits.Columns("colSelectFlag").Index

                            ' BenMaskX1 is read at the benefit's index, and a "1" there ticks the
                            ' row. Indexes above 31 are never checked.
                            If allbens(i).BenefitIndex <= 31 AndAlso Me._PositionRecord.BenMaskX1(allbens(i).BenefitIndex).Trim = "1" Then
                                grdBenefits.SetCellValue(workField, k, True)
                            End If

                            'next is benefit type
                            workField = grdBenefits.Columns("colBenefitType").Index
                            grdBenefits.SetCellValue(workField, k, .BenefitType.Trim)
                            'base amount
                            workField = grdBenefits.Columns("colBaseAmount").Index
                            ' Base amounts are stored scaled by 10000. A "P" type shows four
                            ' decimals, so 125000 becomes 12.5 at precision 4, and every other
                            ' type uses two decimals. Precision is set on each row because a "P"
                            ' row changes it.
                            Dim divisor As Integer = 10000
                            If .BenefitType = "P" Then
                                Me.internalMoneyControl.MoneyPrecision = 4
                                Me.internalMoneyControl.ClipText = (.BaseAmount / divisor)
                                grdBenefits.SetCellValue(workField, k, Me.internalMoneyControl.Text)
                            Else
                                Me.internalMoneyControl.MoneyPrecision = 2
                                Me.internalMoneyControl.ClipText = (.BaseAmount / divisor)
                                grdBenefits.SetCellValue(workField, k, Me.internalMoneyControl.Text)
                            End If
                            'benefit limit
                            divisor = 100
                            ' Limits are stored in hundredths, so 150000 becomes 1500 at two
                            ' decimals.
                            workField = grdBenefits.Columns("colLimitAmount").Index
                            Me.internalMoneyControl.MoneyPrecision = 2
                            Me.internalMoneyControl.ClipText = (.LimitAmount / divisor)
                            grdBenefits.SetCellValue(workField, k, Me.internalMoneyControl.Text)
                            'projection type
                            workField = grdBenefits.Columns("colProjectionType").Index
                            grdBenefits.SetCellValue(workField, k, .ProjectionType.Trim)
                            'projection amount
                            workField = grdBenefits.Columns("colProjectAmount").Index
                            ' Projection amounts use the same 10000 scale as base amounts but
                            ' always show two decimals.
                            divisor = 10000
                            Me.internalMoneyControl.MoneyPrecision = 2
                            Me.internalMoneyControl.ClipText = (.ProjectAmount / divisor)
                            grdBenefits.SetCellValue(workField, k, Me.internalMoneyControl.Text)
                            'benefit code
                            workField = grdBenefits.Columns("colBenefits_No").Index
                            grdBenefits.SetCellValue(workField, k, .Benefits_No.Trim)
                            'benefit name
                            workField = grdBenefits.Columns("colBenefits_Name").Index
                            grdBenefits.SetCellValue(workField, k, .Benefits_Name.Trim)
                            'deduction code
                            workField = grdBenefits.Columns("colVol_Ded_No").Index
                            ' "0000" means no voluntary deduction, and the cell is left empty.
                            If .Vol_Ded_No <> "0000" Then
                                grdBenefits.SetCellValue(workField, k, .Vol_Ded_No.Trim)
                            End If

                            'deduction name
                            workField = grdBenefits.Columns("colVol_Ded_Name").Index
                            grdBenefits.SetCellValue(workField, k, .Vol_Ded_Name.Trim)
                            k += 1
                        End If
                    End With
                Next
            Catch

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form for a new record. The position shows "*AUTO*" when numbering is automatic
    ''' and is blank otherwise.
    ''' </summary>
    Private Sub SetupAdd()
        txtPosition.Clear()
        GetAutoPositionNumber()
        If _UseOdometer Then
            txtPosition.Text = "*AUTO*"
            ' Only users whose PP0020 security allows auto-number override get the override
            ' controls. Everyone else has them disabled and unchecked.
            If _USERSEC_PP0020.AllowAutoNumOverride Then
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
        ' A preloaded add starts dirty so its copied data counts as unsaved. An empty add starts
        ' clean.
        If ModeAddNoPreload Then
            Dirty = False
        Else
            Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up and opens the shared GL account lookup and starts the background poll that waits for
    ''' the account the user picks.
    ''' </summary>
    Private Sub LaunchAccountLookup()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        DisplayMessage("Loading account lookup")
        ' DoEvents lets the wait cursor and message paint before the lookup starts.
        Application.DoEvents()
        TELTANORSystem.TELTANORNetBase.GLLookupWrapper.DontReturnAcct = False
        TELTANORSystem.TELTANORNetBase.GLLookupWrapper.SessionID = TELTANORSystem.TELTANORNetBase.TELTANORClass.SessionID
        ' Add mode uses the user's own district, and other modes use the form's district. The
        ' two-digit year is the same in both cases.
        If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeAdd Then
            TELTANORSystem.TELTANORNetBase.GLLookupWrapper.UserDI = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            TELTANORSystem.TELTANORNetBase.GLLookupWrapper.UserYR = _CurrentYear2Digits
        Else
            TELTANORSystem.TELTANORNetBase.GLLookupWrapper.UserDI = CurrentDistrict
            TELTANORSystem.TELTANORNetBase.GLLookupWrapper.UserYR = _CurrentYear2Digits
        End If
        TELTANORSystem.TELTANORNetBase.GLLookupWrapper.UserSite = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserSite
        ' The data name always uses the form's district, even in add mode.
        TELTANORSystem.TELTANORNetBase.GLLookupWrapper.DATAName = "AccountEntryList" & CurrentDistrict & _CurrentYear2Digits
        ' A nonzero result means another lookup is already open. The user is told, and no poll
        ' starts.
        If TELTANORSystem.TELTANORNetBase.GLLookupWrapper.InitLookup() <> 0 Then
            MsgBox("QSSGLAccountLookup is currently in use - Please close current QSSGLAccountLookup screen", MsgBoxStyle.OkOnly)
        Else
            Try
                DisplayMessage("")
                TELTANORSystem.TELTANORNetBase.GLLookupWrapper.ShowLookUp(Nothing)
                BackgroundWorker2.WorkerSupportsCancellation = True
                ' RunWorkerAsync throws if the worker is already running, so a poll left over from
                ' an earlier lookup is reused.
                If Not BackgroundWorker2.IsBusy Then
                    BackgroundWorker2.RunWorkerAsync()
                End If
            Catch ex As Exception

            End Try
        End If
        DisplayMessage("")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            Dim accountText As String = ""
            ' This runs on a worker thread and checks for the returned account every 100 ms. The
            ' loop ends when the lookup reports a non-blank account or a cancel request (sent when
            ' the form closes) comes.
            Do While accountText.Trim.Length <= 0 AndAlso Not BackgroundWorker2.CancellationPending
                accountText = TELTANORSystem.TELTANORNetBase.GLLookupWrapper.AccountReturned
                Thread.Sleep(100)
            Loop
            ' A cancelled poll ends with blank text, so nothing is written.
            If accountText.Trim.Length > 0 Then UpdateAccountClass(accountText)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing the form asks the poll to stop, and the DoWork loop sees the request within about
    ''' 100 ms.
    ''' </summary>
    Private Sub StopAccountLookupPoll(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If BackgroundWorker2.IsBusy AndAlso BackgroundWorker2.WorkerSupportsCancellation Then BackgroundWorker2.CancelAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. BeginInvoke queues UpdateClipText on the form's UI thread without
    ''' waiting, because controls may only be changed on the thread that owns them.
    ''' </summary>
    Private Sub UpdateAccountClass(ByVal clipText As String)
        Me.BeginInvoke(New UpdateAcctClassClipText(AddressOf UpdateClipText), New Object() {clipText})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Formats the account for the district, then writes it to the account column of whichever grid
    ''' row is current when this runs. The account is read again from the wrapper, and View mode
    ''' leaves the grid unchanged.
    ''' </summary>
    Private Sub UpdateClipText(ByVal clipText As String)
        SetUpAccountDataEntry(internalAcctControl, _MyDistRecord)
        internalAcctControl.ClipText = TELTANORSystem.TELTANORNetBase.GLLookupWrapper.AccountReturned
        If Me.Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ModeView Then
            grdMain.SetCellValue(CAccount, grdMain.GetCurrentRow(), internalAcctControl.FormattedText)
        End If
    End Sub

    ''' <summary>
    ''' Sets _op_factor_hours from the PP0020 program option record for the current district.
    ''' </summary>
    Private Sub LoadProgramOptionRecord()
        Try
            Dim progOption As New TELTANORSystem.Databases.PERPAY.PROG_OPTION
            progOption = GlobalServerCalls.GetProgramOptionRecord(EntryPoint._MySocketProxy, CurrentDistrict, "PP0020")
            Try
                ' Only ParmData that trims to an uppercase "Y" turns the flag on. Nothing, any
                ' other value such as "y", or any exception while fetching or reading sets it to
                ' False.
                If IsNothing(progOption.ParmData) Then
                    _op_factor_hours = False
                ElseIf progOption.ParmData.ToString.Trim = "Y" Then
                    _op_factor_hours = True
                Else
                    _op_factor_hours = False
                End If
            Catch ex As Exception
                _op_factor_hours = False
            End Try
        Catch ex As Exception
            _op_factor_hours = False
        End Try
    End Sub

#End Region

End Class
