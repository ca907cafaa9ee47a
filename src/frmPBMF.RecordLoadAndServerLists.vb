' Fetches one bonus code master record from the server, shows it in the form's fields, and loads
' the lookup lists the form needs. GetComplicatedMasterFileRecord parses the server reply into
' _BonusCode. Setdata then copies it into the controls and enables or clears the twenty rows of
' level, amount and bonus-code controls, based on the row selected in qcmbType. GetBusinessRules
' and GetBonusCodeRecords each send a socket command, then pump UI events until a reply handler or
' a timeout handler clears the shared _IsProcessing flag. Each handler unsubscribes itself first.
' The same flag serves both waits.
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.Databases.PERPAY
Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Rows 1 to pintEndAt are enabled and keep their text; the other rows are disabled and
    ''' blanked. If pblnDisable is True, all 20 rows are blanked. For example, pintEndAt = 5 leaves
    ''' rows 1–5 editable and clears rows 6–20.
    ''' </summary>
    Private Sub EnableDisableLevelAmountAndBonus(ByVal pintEndAt As Integer, ByVal pblnDisable As Boolean)

        Dim i As Integer
        Dim qtxt As TELTANORSystem.GUI.Controls.TELTANORTextBox
        Dim qtxt2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
        Dim qcmb As TELTANORSystem.GUI.Controls.TELTANORComboBox


        ' The controls are found by name in the form's own Controls collection, so each numbered
        ' row must be a direct child of the form.
        For i = 1 To 20
            qtxt = DirectCast(Controls("qtxtAmount" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)


            qtxt2 = DirectCast(Controls("qtxtLevel" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)

            qcmb = DirectCast(Controls("qcmbBC" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORComboBox)

            If pblnDisable Then
                qtxt.Editable = False
                qtxt.Enabled = False
                qtxt.Text = ""
                qtxt2.Editable = False
                qtxt2.Enabled = False
                qtxt2.Text = ""
                qcmb.Editable = False
                qcmb.Enabled = False
                qcmb.Text = ""
            Else
                If pintEndAt >= i Then
                    qtxt.Editable = True
                    qtxt.Enabled = True
                    qtxt2.Editable = True
                    qtxt2.Enabled = True
                    qcmb.Editable = True
                    qcmb.Enabled = True
                Else
                    qtxt.Editable = False
                    qtxt.Enabled = False
                    qtxt.Text = ""
                    qtxt2.Editable = False
                    qtxt2.Enabled = False
                    qtxt2.Text = ""
                    qcmb.Editable = False
                    qcmb.Enabled = False
                    qcmb.Text = ""
                End If
            End If

        Next


    End Sub

    ''' <summary>
    ''' Only the level text boxes are cleared and locked. The amount and bonus-code controls in the
    ''' same rows keep their state.
    ''' </summary>
    Private Sub RemoveLevels()
        Dim i As Integer

        Dim qtxt As TELTANORSystem.GUI.Controls.TELTANORTextBox

        For i = 1 To 20

            qtxt = DirectCast(Controls("qtxtLevel" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)
            qtxt.Editable = False
            qtxt.Enabled = False
            qtxt.Text = ""
        Next

    End Sub
    ''' <summary>
    ''' Builds the request key from the user's district, the fiscal year and the grid row selected
    ''' on the main form. It then asks the server for that record and fills the form if the reply
    ''' parses.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim RC As GlobalServerCalls.RecordCall
        Dim strStatus As String

        Try

            RC = New GlobalServerCalls.RecordCall
            _BonusCode = New M_PC_BONUS_CODE

            With RC
                .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                ' Takes characters 3–4 of the current fiscal year. For example, "2024" gives "24".
                .FY = Mid(EntryPoint._mainForm.CurFY(), 3, 2)
                ' The record key is read from the last column of the main grid's current row. A
                ' missing cell becomes an empty key rather than an error.
                If IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = ""
                Else
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With


            ' The status code decides the outcome. "03" means a record came back; any other value
            ' is reported as no response.
            strStatus = GlobalServerCalls.CallForMasterfileRecord(RC, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)


            Select Case strStatus
                Case "03"
                    Try
                        _BonusCode = New M_PC_BONUS_CODE
                        ' The record is the first GetSize characters of the reply. A shorter reply
                        ' throws, and the user is told.
                        _BonusCode = _BonusCode.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_PC_BONUS_CODE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("The record returned by the server could not be read")
                    End Try

                Case "04"
                    DisplayMessage("Server did not respond")

                Case Else
                    DisplayMessage("Server did not respond")

            End Select

            ' Every failing status also leaves the blank instance from above, whose MpbDiNo is
            ' Nothing, so the form is not filled from it.
            If Not IsNothing(_BonusCode.MpbDiNo) Then
                ' Setdata reads _BonusCode, not its argument, so Nothing is passed.
                Setdata(Nothing)
            End If

        Catch ex As Exception
            DisplayMessage(ex.Message)
        End Try

        ' Runs after any failure too, so field enabling always matches whatever ended up in the
        ' form.
        EnableDisableFields()


    End Sub

    ''' <summary>
    ''' Each sibling string is fixed-width: characters 1–30 hold the name and 31–60 hold the key.
    ''' All errors are swallowed, so a bad list leaves the combo with whatever was bound before the
    ''' failure.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            ' Raised while the combo is rebound so that handlers checking it can ignore the
            ' selection changes caused by binding.
            _FormLoading = True

            Dim row As DataRow
            Dim i As Integer
            Dim s As String

            _Siblings = New DataTable

            With _Siblings
                .Clear()

                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For i = 0 To UBound(pstrSibs)
                    s = pstrSibs(i)
                    row = .NewRow
                    ' For example, a name "Signing Bonus" padded to 30 characters followed by
                    ' "SB01" gives Key "SB01" and Description "Signing Bonus - SB01".
                    row.Item("Key") = RTrim(Mid(s, 31, 30))
                    row.Item("Description") = RTrim(Mid(s, 1, 30)) & " - " & RTrim(Mid(s, 31, 30))
                    .Rows.Add(row)
                Next

            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' Preselects the sibling matching column 1 of the main grid's current row. A
                ' missing cell or an unmatched value is ignored.
                Try
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                    Exit Try
                End Try
            End With

        Catch ex As Exception

        Finally
            _FormLoading = False

        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Copies every field of _BonusCode into the controls, then sets Dirty back to False. This is
    ''' needed because the change handlers below set Dirty = True as each control is filled.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

        Try
            Dim dr As DataRowView
            Dim tqtxtLevel As TELTANORSystem.GUI.Controls.TELTANORTextBox
            Dim tqtxtAmount As TELTANORSystem.GUI.Controls.TELTANORTextBox
            Dim i, NumLevels As Integer

            _FormLoading = True

            With _BonusCode
                ' In Add mode, the name, code and abbreviation the user is typing are not
                ' overwritten by the loaded record.
                If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add Then
                    txtName.Text = .MpbName
                    txtCode.Text = .MpbCode
                    qtxtAbbr.Text = .MpbAbbr
                End If

                ' The year number is shown as two digits. For example, 5 becomes "05".
                txtFY.Text = CStr(.MpbYrNo).PadLeft(2, "0"c)
                qcmbType.SelectedValue = CStr(.MpbType)
                qcmbDP.SelectedValue = .MpbDPFlag
                qcmbBonusClass.SelectedValue = .MpbClassFlag
                qcmbPayType.SelectedValue = .MpbLoadPayType
                qcmbPayrollLoad.SelectedValue = .MpbPayrollLoadFlag


                ' A default code containing "##" is put in as display text instead of being
                ' matched against the combo's value list.
                If _BonusCode.MpbDefPayBonusCode.Contains("##") Then
                    qcmbDefaultBonus.Text = .MpbDefPayBonusCode
                Else
                    qcmbDefaultBonus.SelectedValue = .MpbDefPayBonusCode
                End If

                qtxtInclHist.Text = .MpbInclInHistFlag

                ' A rule value that the combo cannot select is ignored, and the rest of the load
                ' continues.
                Try
                    qcmbRule.SelectedValue = CStr(.MpbRule)
                Catch ex As Exception

                End Try


                ' The selected type row supplies NumberOfLevels and LevelFlag, which were filled
                ' by ProcessBusinessRules. With no type selected, dr is Nothing, the next line
                ' throws, and the silent Catch skips the rest of the fill.
                dr = qcmbType.SelectedItem

                NumLevels = CInt(dr("NumberOfLevels").ToString)
                For i = 1 To NumLevels
                    tqtxtLevel = DirectCast(Controls("qtxtLevel" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    tqtxtAmount = DirectCast(Controls("qtxtAmount" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    ' A level of "0000" means the row is unused, so both its level and amount are
                    ' shown blank.
                    If .MpbLevel(i - 1) = "0000" Then
                        tqtxtLevel.Text = ""
                        tqtxtAmount.Text = ""
                    Else

                        tqtxtLevel.Text = .MpbLevel(i - 1)
                        ' When the flag is "P", the stored amount is divided by 100. For example,
                        ' 1250 is shown as 12.5; other flags show the value unchanged.
                        Select Case .MpbDPFlag
                            Case "P"
                                tqtxtAmount.Text = (.MpbAmount(i - 1) / 100).ToString
                            Case Else
                                tqtxtAmount.Text = (.MpbAmount(i - 1)).ToString
                        End Select

                    End If
                    ' Stops at the 20th row, because only 20 rows of controls exist even if the
                    ' type reports more levels.
                    If i = 20 Then Exit For
                Next

                ' Bonus codes are set for all 20 rows, regardless of the type's level count.
                For i = 1 To 20
                    DirectCast(Controls("qcmbBC" & i.ToString), TELTANORSystem.GUI.Controls.TELTANORComboBox).SelectedValue = _BonusCode.MpbLevelBonusCode(i - 1)
                Next

                ' These boxes are only ever checked here. A flag other than "Y" leaves the box as
                ' it was.
                If .MpbProrateFlag = "Y" Then
                    qchkProrate.Checked = True
                End If
                If .MpbUseFteFlag = "Y" Then
                    qchkUseFTE.Checked = True
                End If

                ' MpbFlagsRfu is read by position. Character 1 drives Add Base, character 2 drives
                ' Add Base Include, and characters 3 and 4 go to the two RFU boxes.
                If Mid(.MpbFlagsRfu, 1, 1) = "Y" Then
                    qchkAddBase.Checked = True
                End If
                If Mid(.MpbFlagsRfu, 2, 1) = "Y" Then
                    qchkAddBaseInclude.Checked = True
                End If
                qtxtRFU1.Text = Mid(.MpbFlagsRfu, 3, 1)
                qtxtRFU2.Text = Mid(.MpbFlagsRfu, 4, 1)
                tslAudit.Text = CreateAuditInfo(.MpbAuditId, .MpbAuditDate, .MpbAuditTime)


                ChangeAmountFormat()

                ' A count of 0 locks all rows, and counts 1, 5 and 20 unlock that many rows. Any
                ' other count leaves the row controls unchanged.
                Select Case CInt(dr("NumberOfLevels").ToString)
                    Case 0
                        EnableDisableLevelAmountAndBonus(20, True)
                    Case 1, 5, 20
                        EnableDisableLevelAmountAndBonus(CInt(dr("NumberOfLevels").ToString), False)
                End Select

                ' Unless the type's LevelFlag is "M" or "Y", the level boxes are cleared,
                ' including any just filled above.
                Select Case dr("LevelFlag").ToString
                    Case "M", "Y"
                    Case Else
                        RemoveLevels()
                End Select


            End With
        Catch

        Finally
            ' Runs even after a failed fill, so the form never starts out marked as changed.
            Dirty = False

            _FormLoading = False
        End Try

        ' Called outside the Try, after _FormLoading is cleared, so any exception from it reaches
        ' the caller.
        ProcessTypeValues()

    End Sub

    ''' <summary>
    ''' Sends command 15/01 with a fixed key and blocks the caller, while still pumping UI events,
    ''' until ProcessBusinessRules or HandleTimeout clears _IsProcessing. The parsed type rows end
    ''' up in _Type.
    ''' </summary>
    Private Function GetBusinessRules(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy) As M_JOB_CODE()

        ' The callback is told to collect the reply records, so the handler can read them
        ' afterwards with Records().
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        _JobCodes = New M_JOB_CODE(0) {}

        Dim i As Integer, key As String
        key = "PB  001"


        ' Removing before adding ensures each handler is attached once, even if an earlier call
        ' left it subscribed.
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBusinessRules
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBusinessRules
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _IsProcessing = True
        Dim taskInfo As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        SearchSocket.SendCommand(taskInfo, New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(taskInfo, "15", "01", "00", "N", key))
        ' DoEvents keeps the form responsive and lets the socket callback run. Other UI events can
        ' also fire during this wait.
        While _IsProcessing


            System.Windows.Forms.Application.DoEvents()
            'Wait until done
        End While


        Return _JobCodes

    End Function

    Private Sub ProcessBusinessRules(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)

        Dim key As String
        ' A reply matches only if its trimmed app, module and task plus command and option equal
        ' this string. Unmatched replies leave the wait running.
        key = "HRE.HRMFMNT.GENERAL.15.01"


        'Make sure this message is for the current business

        If MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption = key Then
            If MH.strCmd = "15" And MH.strOption = "01" Then
                ' Both handlers are detached before parsing, so a later reply or timeout cannot
                ' run this again.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBusinessRules
                RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

                Dim RecCnt As Integer
                Dim S() As String

                S = EntryPoint._SCB.Records()

                ' An empty record set clears the type list and ends the wait.
                If S(LBound(S)) Is Nothing Then
                    _Type.Rows.Clear()
                    _IsProcessing = False
                    Exit Sub
                End If

                Dim strRecords() As String
                strRecords = EntryPoint.SplitRecords(S, CInt(MH.strRec_Size), False)

                Try
                    Select Case MH.strStatus
                        Case "03"

                            RecCnt = CInt(MH.strRec_Size)

                            Dim dr As DataRow
                            Dim i As Integer


                            ' Each record is fixed-width. Characters 8–11 hold the type code,
                            ' 12–61 the description, 62–64 the rule, prorate and FTE flags, 65 the
                            ' level flag, and 66–67 the level count.
                            For i = 0 To UBound(strRecords)
                                dr = _Type.NewRow
                                dr.Item("TypeCode") = Mid(strRecords(i), 8, 4)
                                dr.Item("Description") = Mid(strRecords(i), 12, 50)
                                dr.Item("RuleFlag") = IIf(Mid(strRecords(i), 62, 1) = "Y", True, False)
                                dr.Item("ProrateFlag") = IIf(Mid(strRecords(i), 63, 1) = "R", True, False)
                                dr.Item("FTEFlag") = IIf(Mid(strRecords(i), 64, 1) = "R", True, False)
                                dr.Item("LevelFlag") = Mid(strRecords(i), 65, 1)
                                ' A non-numeric count becomes 0. For example, "05" gives 5, and
                                ' two spaces give 0.
                                dr.Item("NumberOfLevels") = IIf(IsNumeric(Mid(strRecords(i), 66, 2)), Mid(strRecords(i), 66, 2), 0)
                                _Type.Rows.Add(dr)
                            Next
                        ' On "03", rows are appended to _Type without clearing it first. On "04",
                        ' the list is emptied. "05" and unknown statuses leave it unchanged.
                        Case "04"
                            _Type.Rows.Clear()
                        Case "05"

                        Case Else
                            'Do nothing for now...

                    End Select
                Catch ex As Exception
                    ' A record that fails to parse empties the whole list rather than keeping a
                    ' partial one.
                    _Type.Rows.Clear()
                End Try

                ' Clearing the flag releases the DoEvents loop in GetBusinessRules.
                _IsProcessing = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches both handlers and ends the wait, leaving _Type as it was.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBusinessRules
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try


        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Shared, so the list can be loaded without a form instance. It returns the parsed bonus codes
    ''' and also fills _PayBonusCodeDT for combo binding.
    ''' </summary>
    Friend Shared Function GetBonusCodeRecords(ByRef SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy, ByVal District As String, ByVal Year As String) As M_BONUS_CODE()

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        _PayBonusCode = New M_BONUS_CODE(0) {}
        SetupBonusCodeDT()

        ' A blank first row gives the bound combos an empty choice ahead of the server's codes.
        _PayBonusCodeDT.Rows.Clear()
        Dim dr As DataRow
        dr = _PayBonusCodeDT.NewRow
        dr.Item("Code") = ""
        dr.Item("Name") = ""
        dr.Item("Description") = ""
        _PayBonusCodeDT.Rows.Add(dr)

        Dim key As String = ""
        Dim taskInfo As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Try
            ' Builds a four-character key from a two-digit district and the year. For example,
            ' District "7" and Year "24" give "0724". On any error the key stays four spaces.
            key = key.PadRight(4, " "c)
            Mid(key, 1, 2) = District.PadLeft(2, "0"c)
            Mid(key, 3, 2) = Year
        Catch ex As Exception

        End Try
        _BonusCodeDist = District
        _BonusCodeYear = Year

        ' The loop ends when a 12/26 reply arrives or the server times out.
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleBonusCodeTimeout
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
        AddHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleBonusCodeTimeout

        ' The receive handler is added without removing an earlier subscription first, unlike the
        ' timeout handler.
        _IsProcessing = True

        taskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        SearchSocket.SendCommand(taskInfo, New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(taskInfo, "12", "26", "00", "N", key))
        ' The same wait pattern as GetBusinessRules, ended by ProcessBonusCodeRecord or
        ' HandleBonusCodeTimeout.
        While _IsProcessing


            System.Windows.Forms.Application.DoEvents()
            'Wait until done
        End While

        Return _PayBonusCode

    End Function

    ''' <summary>
    ''' Ends the wait with _PayBonusCode still holding the one-element array set before sending.
    ''' </summary>
    Private Shared Sub HandleBonusCodeTimeout(ByVal sender As Object)
        RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
        RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleBonusCodeTimeout
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Any 12/26 reply is accepted, whatever its task name.
    ''' </summary>
    Private Shared Sub ProcessBonusCodeRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        If MH.strCmd = "12" And MH.strOption = "26" Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessBonusCodeRecord
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleBonusCodeTimeout

            Dim S() As String

            S = EntryPoint._SCB.Records()

            ' An empty record set returns the one-element placeholder array.
            If S(LBound(S)) Is Nothing Then
                _PayBonusCode = New M_BONUS_CODE(0) {}
                _IsProcessing = False
                Exit Sub
            End If

            Dim strRecords() As String
            strRecords = modGlobal.SplitRecords(S, CInt(MH.strRec_Size), False)

            Try
                Select Case MH.strStatus
                    Case "03"
                        Dim RecSize As Integer
                        Dim i As Integer

                        ' Each record is cut to this size before parsing, so any trailing data is
                        ' ignored.
                        RecSize = M_BONUS_CODE.GetSize(EntryPoint._MySocketProxy.ServerDataType)

                        ' One array slot per record, so the result lines up with the split records
                        ' by index.
                        ReDim _PayBonusCode(UBound(strRecords))

                        Dim dtrow As DataRow

                        For i = 0 To UBound(strRecords)
                            Dim PayBonusCode As M_BONUS_CODE

                            PayBonusCode = New M_BONUS_CODE

                            ' A parse failure jumps to the outer Catch, which resets the array.
                            ' Rows already added to the table stay.
                            PayBonusCode = PayBonusCode.FromString(Mid(strRecords(i), 1, RecSize), EntryPoint._MySocketProxy.ServerDataType)

                            _PayBonusCode(i) = PayBonusCode

                            ' A failed table row is skipped, but its array entry is already
                            ' stored.
                            Try
                                With _PayBonusCodeDT
                                    dtrow = .NewRow
                                    dtrow.Item("Code") = PayBonusCode.MbcCode
                                    ' For example, code "REG" with name "Regular" gives Name
                                    ' "Regular (REG)" and Description "REG    - Regular", with the
                                    ' code padded to six characters.
                                    dtrow.Item("Name") = Trim(PayBonusCode.MbcName) & " (" & PayBonusCode.MbcCode & ")"
                                    dtrow.Item("Description") = PayBonusCode.MbcCode.PadRight(6, " "c) & " - " & Trim(PayBonusCode.MbcName)
                                    .Rows.Add(dtrow)
                                End With
                            Catch ex As Exception
                                Continue For
                            End Try

                        Next

                    Case "04"
                        _PayBonusCode = New M_BONUS_CODE(0) {}
                    Case "05"

                    Case Else
                        'Do nothing for now...

                End Select
            Catch ex As Exception
                ' Any failure during parsing returns the one-element placeholder array.
                _PayBonusCode = New M_BONUS_CODE(0) {}
            End Try

            _IsProcessing = False

        End If

    End Sub

    ''' <summary>
    ''' Shared by all 20 bonus-code combos, which are identified through sender.
    ''' </summary>
    Private Sub qcmbBC1_SelectedValueChanged(sender As Object, e As EventArgs) Handles qcmbBC1.SelectedValueChanged, qcmbBC2.SelectedValueChanged, qcmbBC3.SelectedValueChanged, qcmbBC4.SelectedValueChanged, qcmbBC5.SelectedValueChanged, qcmbBC6.SelectedValueChanged, qcmbBC7.SelectedValueChanged, qcmbBC8.SelectedValueChanged, qcmbBC9.SelectedValueChanged, qcmbBC10.SelectedValueChanged, qcmbBC11.SelectedValueChanged, qcmbBC12.SelectedValueChanged, qcmbBC13.SelectedValueChanged, qcmbBC14.SelectedValueChanged, qcmbBC15.SelectedValueChanged, qcmbBC16.SelectedValueChanged, qcmbBC17.SelectedValueChanged, qcmbBC18.SelectedValueChanged, qcmbBC19.SelectedValueChanged, qcmbBC20.SelectedValueChanged
        Dim tcmb As TELTANORSystem.GUI.Controls.TELTANORComboBox
        tcmb = DirectCast(sender, TELTANORSystem.GUI.Controls.TELTANORComboBox)
        ' A Nothing selection is replaced by "", which can raise this event again.
        If tcmb.SelectedValue Is Nothing Then
            tcmb.SelectedValue = ""
        End If
        Dirty = True

    End Sub

    Private Sub qtxtAmount1_TextChanged(sender As Object, e As EventArgs) Handles qtxtAmount1.TextChanged, qtxtAmount2.TextChanged, qtxtAmount3.TextChanged, qtxtAmount4.TextChanged, qtxtAmount5.TextChanged, qtxtAmount6.TextChanged, qtxtAmount7.TextChanged, qtxtAmount8.TextChanged, qtxtAmount9.TextChanged, qtxtAmount10.TextChanged, qtxtAmount11.TextChanged, qtxtAmount12.TextChanged, qtxtAmount13.TextChanged, qtxtAmount14.TextChanged, qtxtAmount15.TextChanged, qtxtAmount16.TextChanged, qtxtAmount17.TextChanged, qtxtAmount18.TextChanged, qtxtAmount19.TextChanged, qtxtAmount20.TextChanged
        Dirty = True
    End Sub

    ''' <summary>
    ''' Formats an amount once the user leaves the box. Blank boxes are left blank.
    ''' </summary>
    Private Sub qtxtAmount1_Validated(sender As Object, e As EventArgs) Handles qtxtAmount1.Validated, qtxtAmount2.Validated, qtxtAmount3.Validated, qtxtAmount4.Validated, qtxtAmount5.Validated, qtxtAmount6.Validated, qtxtAmount7.Validated, qtxtAmount8.Validated, qtxtAmount9.Validated, qtxtAmount10.Validated, qtxtAmount11.Validated, qtxtAmount12.Validated, qtxtAmount13.Validated, qtxtAmount14.Validated, qtxtAmount15.Validated, qtxtAmount16.Validated, qtxtAmount17.Validated, qtxtAmount18.Validated, qtxtAmount19.Validated, qtxtAmount20.Validated
        Dim tqtxt As TELTANORSystem.GUI.Controls.TELTANORTextBox
        tqtxt = DirectCast(sender, TELTANORSystem.GUI.Controls.TELTANORTextBox)
        If tqtxt.Text.Length = 0 Then
            Exit Sub
        End If

        Dim vntDP As Object
        vntDP = qcmbDP.SelectedValue

        ' A "P" flag gives four decimals and any other flag gives two. For example, "12.5" becomes
        ' "12.5000" or "12.50".
        Select Case vntDP.ToString
            Case "P"
                tqtxt.Text = FormatNumber(tqtxt.Text, 4)
            Case Else
                tqtxt.Text = FormatNumber(tqtxt.Text, 2)
        End Select

    End Sub

    ''' <summary>
    ''' A Nothing selection is turned into a single space, and then the amount boxes are reformatted
    ''' for the new flag.
    ''' </summary>
    Private Sub qcmbDP_SelectedValueChanged(sender As Object, e As EventArgs) Handles qcmbDP.SelectedValueChanged
        If qcmbDP.SelectedValue Is Nothing Then
            qcmbDP.SelectedValue = " "
        End If
        ChangeAmountFormat()
        Dirty = True

    End Sub
    ''' <summary>
    ''' Changing the type reapplies its settings to the form through ProcessTypeValues.
    ''' </summary>
    Private Sub qcmbType_SelectedValueChanged(sender As Object, e As EventArgs) Handles qcmbType.SelectedValueChanged
        ProcessTypeValues()
        Dirty = True
    End Sub
End Class
