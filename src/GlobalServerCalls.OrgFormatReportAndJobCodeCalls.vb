' Sends HR requests to the server and waits for the replies: org level formatting, org level
' formats, report submission, date range deletion, and job code and job allocation lookups. Each
' public call clears the cached records in _SCB, attaches its own receive-complete handler plus
' HandleTimeout, sets a busy flag, sends a task/command/option through a socket proxy, then pumps
' Application.DoEvents until the handler clears the flag. Handlers check the reply header, detach
' themselves, and copy the status and data into shared fields such as _MFStatus, _JobCodes or
' _DeleteAllSSRangesResult, which the caller then returns. All of these calls share the busy flags
' and result fields, and DeleteAllSSRanges refuses to start while either flag is set.
#Region "Imports"
Imports TELTANORSystem.Databases.JCL
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports System.ComponentModel
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

#End Region

Partial Public NotInheritable Class GlobalServerCalls

#Region "Constants"

#End Region



#Region "Private Members"


#End Region

   ''' <summary>
   ''' Receive handler for HRE.HRMFMN2.GENERAL 11 04. It appends rows to modGlobal._OrgLevelFormats
   ''' (one per level the server defines) and to modGlobal._OrgLevels (one per org level record).
   ''' Status "03" or "04" ends the caller's wait loop.
   ''' </summary>
   Private Shared Sub ProcessGetOrgLevelFormats(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      Dim strTaskCmdOpt As String
      Dim intI As Integer
      Dim levelPresent() As Boolean

      strTaskCmdOpt = "HRE.HRMFMN2.GENERAL.11.04"
      ' Replies for any other task, command or option are ignored, so this handler can stay
      ' attached while other traffic arrives on the same callback.
      If ((MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strTaskCmdOpt) AndAlso MH.strCmd = "11" And MH.strOption = "04" Then
         Dim strMF00Status As String
         Dim strRec() As String
         Dim orgTable As System.Data.DataTable
         Dim orgRow As System.Data.DataRow

         strMF00Status = MH.strStatus
         ' Only status "02" carries data here. "01" does nothing, and only "03" and "04" release
         ' _IsProcessing.
         Select Case strMF00Status
            Case "01"
            Case "02"
               ' levelPresent records which levels exist, so each later record fills only the Desc
               ' columns that have a matching level.
               ReDim levelPresent(5)
               ' The first 60 characters hold five 12-character level slots. For example, intI = 2
               ' reads the slot at positions 25-36, and its description is positions 27-36.
               For intI = 0 To 4
                  orgTable = modGlobal._OrgLevelFormats
                  ' A blank slot adds no format row and leaves levelPresent false, so that level's
                  ' code column is skipped for every record below.
                  If Trim(Mid(strInfo, intI * 12 + 1, 12)) <> "" Then
                     orgRow = orgTable.NewRow
                     With orgRow
                        .Item("Description") = Trim(Mid(strInfo, intI * 12 + 3, 10))
                        orgTable.Rows.Add(orgRow)
                        levelPresent(intI) = True
                     End With
                     orgTable = Nothing
                  End If
               Next

               ' Records begin after the five level slots, at position 61, and are split using a
               ' record length of 58.
               strRec = modGlobal.SplitRecords(New String() {Mid(strInfo, 61)}, 58, False)
               For intI = 0 To strRec.Length - 1
                  ' A record whose first 4-character code is blank is skipped entirely.
                  If Trim(Mid(strRec(intI), 1, 4)) <> "" Then
                     orgTable = modGlobal._OrgLevels
                     Dim strValue As String = ""
                     orgRow = orgTable.NewRow
                     With orgRow

                        ' Codes sit in 4-character fields at positions 1, 5, 9, 13 and 17. Each
                        ' present level stores its trimmed code in DescN and appends the untrimmed
                        ' code to strValue, which keeps the column alignment inside Value.
                        If levelPresent(0) Then .Item("Desc1") = Trim(Mid(strRec(intI), 1, 4)) : strValue = Mid(strRec(intI), 1, 4)
                        If levelPresent(1) Then .Item("Desc2") = Trim(Mid(strRec(intI), 5, 4)) : strValue &= Mid(strRec(intI), 5, 4)
                        If levelPresent(2) Then .Item("Desc3") = Trim(Mid(strRec(intI), 9, 4)) : strValue &= Mid(strRec(intI), 9, 4)
                        If levelPresent(3) Then .Item("Desc4") = Trim(Mid(strRec(intI), 13, 4)) : strValue &= Mid(strRec(intI), 13, 4)
                        If levelPresent(4) Then .Item("Desc5") = Trim(Mid(strRec(intI), 17, 4)) : strValue &= Mid(strRec(intI), 17, 4)
                        ' Takes the 30-character name at position 21 and the text from position 51
                        ' onward. For example, "SALES" and "NORTH" give "SALES ( NORTH )".
                        .Item("OverallDesc") = Trim(Mid(strRec(intI), 21, 30)) & " ( " & Trim(Mid(strRec(intI), 51, 58)) & " )"

                        ' Only outer spaces are trimmed. With levels 1 and 2 present and codes "01
                        ' " and "A   ", Value becomes "01  A".
                        .Item("Value") = Trim(strValue)
                        orgTable.Rows.Add(orgRow)
                     End With
                  End If
               Next

            Case "03"
               _IsProcessing = False
            Case "04"
               _IsProcessing = False
         End Select
      End If
   End Sub
   ''' <summary>
   ''' Server Command 11 01: To access the HRMFMN2 MF to format the org level records. 
   ''' </summary>
   ''' <param name="ip122ByteData"></param>
   ''' <param name="FormName" ></param>
   ''' <remarks></remarks>
   Public Shared Sub SendRawOrgDataToServerForFormatting(ByRef ip122ByteData As String, FormName As String)
      ' Records are reset before sending so the handler reads only this reply. Removing each
      ' handler before adding it stops a repeat call from subscribing twice and running the
      ' handler twice.
      _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
      _SCB.ResetRecords()
      RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendRawOrgDataToServerForFormatting
      RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
      AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendRawOrgDataToServerForFormatting
      AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

      ' Set before SendCommand so the wait loop below cannot miss a reply that arrives quickly.
      _IsProcessing = True

      Dim STI As ServerTaskInfo
      Dim SCI As ServerCommandInfo

      STI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
      ' Command 11, option 01 carries the raw org data unchanged as its payload. MessParm_2_1 and
      ' MessParm_2_2 add the current form mode (as an integer) and the form name.
      SCI = New ServerCommandInfo(STI, "11", "01", STR_00, "N", ip122ByteData)
      SCI.MessParm_2_1 = CInt(_FormMode)
      SCI.MessParm_2_2 = FormName
      _MySocketProxy.SendCommand(STI, SCI)
      'wait for response
      Do While _IsProcessing
         ' DoEvents keeps the UI thread processing messages, so the receive handler can run and
         ' clear _IsProcessing.
         Application.DoEvents()
      Loop

   End Sub

   ''' <summary>
   ''' Handles the 11 01 reply. It detaches both handlers so later traffic cannot re-enter it, and
   ''' reads the cached records.
   ''' </summary>
   Private Shared Sub ProcessSendRawOrgDataToServerForFormatting(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      Dim strTaskCmdOpt As String

      strTaskCmdOpt = "HRE.HRMFMN2.GENERAL.11.01"
      If ((MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strTaskCmdOpt) AndAlso MH.strCmd = "11" And MH.strOption = "01" Then
         RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendRawOrgDataToServerForFormatting
         RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

         Dim strRec() As String
         With _SCB
            strRec = .Records
         End With

         Try
            Dim strMF00Status As String
            strMF00Status = MH.strStatus
            Select Case strMF00Status
               ' No status branch takes any action here. The only effect that reaches the caller
               ' is _IsProcessing being cleared below.
               Case "03"

               Case "04"

               Case STR_05

               Case STR_06

            End Select

         Catch ex As Exception

         End Try
         ' Cleared even if the status handling throws, because the Catch swallows the exception.
         ' This always ends the wait loop in SendRawOrgDataToServerForFormatting.
         _IsProcessing = False
      End If
   End Sub
   ''' <summary>
   ''' Server Command 06 01: To access the SENDRPT MF and pass the selected report to the main frame
   ''' </summary>
   ''' <param name="pstrMFID"></param>
   ''' <param name="pstrTitle"></param>
   ''' <param name="pstrSort"></param>
   ''' <param name="pstrExtraInfo"></param>
   ''' <remarks></remarks>
   Public Shared Function SendReport(ByVal pstrMFID As String, ByVal pstrTitle As String, ByVal pstrSort As String, Optional ByVal pstrExtraInfo As String = "") As String
      ' Reset first so that if no matching reply arrives before the loop ends, the function
      ' returns STR_00 rather than a previous call's status.
      _MFStatus = STR_00

      ' Pads or cuts each field to a fixed width of 4, 1, 30 and 120 characters, giving a
      ' 155-character payload in the order ID, sort, title, extra info.
      Dim strMFID As String = GetFixedLengthString(pstrMFID, 4, Space(1), True)
      Dim strSort As String = GetFixedLengthString(pstrSort, 1, Space(1), True)
      Dim strTitle As String = GetFixedLengthString(pstrTitle, 30, Space(1), True)
      pstrExtraInfo = GetFixedLengthString(pstrExtraInfo, 120, Space(1), True)
      Dim strInfo As String = strMFID & strSort & strTitle & pstrExtraInfo

      _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
      _SCB.ResetRecords()

      ' Both "response received" markers are cleared before sending. ProcessSendReport sets them
      ' back only for status "03" or "04".
      _MySocketProxy.ResetServerRespondFlag(False)
      gblnResponseReceived = False

      RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReport
      RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
      AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReport
      AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

      Dim STI As ServerTaskInfo
      Dim SCI As ServerCommandInfo
      _IsProcessing = True

      STI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
      ' Sent as command STR_06 option 01 with one declared record. The handler's key string
      ' expects that command to read "06".
      SCI = New ServerCommandInfo(STI, STR_06, "01", "01", "N", strInfo)
      SCI.NumberOfRecords = "0001"
      _MySocketProxy.SendCommand(STI, SCI)
      Do While _IsProcessing
         Application.DoEvents()
      Loop
      ' Returns whatever status the reply header held, or STR_00 if the loop ended without a
      ' matching reply.
      Return _MFStatus
   End Function
   ''' <summary>
   ''' Handles the 06 01 reply. _MFStatus takes any status. "03" stores the payload as success info
   ''' and "04" stores it as error info, and both mark a response as received.
   ''' </summary>
   Private Shared Sub ProcessSendReport(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      Dim strTaskCmdOpt As String

      strTaskCmdOpt = "HRE.HRMFMN2.GENERAL.06.01"
      If ((MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strTaskCmdOpt) AndAlso MH.strCmd = STR_06 And MH.strOption = "01" Then
         RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReport
         RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

         Try
            Dim strMF00Status As String

            ' _MFStatus is set before the Select so that statuses other than "03" and "04" still
            ' reach the caller.
            _MFStatus = MH.strStatus
            strMF00Status = MH.strStatus
            Select Case strMF00Status
               Case "03"
                  _MySocketProxy.ResetServerRespondFlag(True)
                  gblnResponseReceived = True
                  _LastSuccessInfo = strInfo
               Case "04"
                  gblnResponseReceived = True
                  _MySocketProxy.ResetServerRespondFlag(True)
                  _LastErrorInfo = strInfo
            End Select

         Catch ex As Exception

         End Try
         ' Always runs for a matching reply, including after an exception, so SendReport's loop
         ' ends.
         _IsProcessing = False
      End If
   End Sub
   ''' <summary>
   ''' Server Command 04 01: 
   ''' </summary>
   ''' <param name="pstrJCL"></param>
   ''' <param name="pstrParm1"></param>
   ''' <remarks></remarks>
   Public Shared Function SendReportComplex(ByVal pstrJCL As String, ByVal pstrParm1 As String) As String
      ' Same reset and wait pattern as SendReport, but sent to task HRXSUB as command 04 option
      ' 01.
      _MFStatus = STR_00

      ' Layout: STR_00, then district, year and site left-padded with zeros to 3, 4 and 4
      ' characters, 37 spaces, the JCL, then the parameter. PadLeft never shortens, so a longer
      ' value shifts every later field. For example, UserDiNo "7" becomes "007".
      Dim strInfo As String = STR_00 & UserDiNo.PadLeft(3, "0"c) & UserYear.PadLeft(4, "0"c) & UserSite.PadLeft(4, "0"c) & Space(37) & pstrJCL & pstrParm1

      _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
      _SCB.ResetRecords()

      _MySocketProxy.ResetServerRespondFlag(False)
      gblnResponseReceived = False

      RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReportComplex
      RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
      AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReportComplex
      AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

      Dim STI As ServerTaskInfo
      Dim SCI As ServerCommandInfo
      _IsProcessing = True

      STI = New ServerTaskInfo("HRE", "HRXSUB", "GENERAL")
      SCI = New ServerCommandInfo(STI, "04", "01", "01", "N", strInfo)
      SCI.NumberOfRecords = "0001"
      _MySocketProxy.SendCommand(STI, SCI)
      Do While _IsProcessing
         Application.DoEvents()
      Loop
      Return _MFStatus

   End Function
   Private Shared Sub ProcessSendReportComplex(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      ' Only the command and option are checked, not the task name. Any 04 01 reply received while
      ' this handler is attached is treated as this request's reply.
      If MH.strCmd = "04" And MH.strOption = "01" Then
         RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessSendReportComplex
         RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

         Try
            Dim strMF00Status As String

            _MFStatus = MH.strStatus
            strMF00Status = MH.strStatus
            Select Case strMF00Status
               Case "03"
                  _MySocketProxy.ResetServerRespondFlag(True)
                  gblnResponseReceived = True
                  _LastSuccessInfo = strInfo
               Case "04"
                  gblnResponseReceived = True
                  _MySocketProxy.ResetServerRespondFlag(True)
                  _LastErrorInfo = strInfo
            End Select

         Catch ex As Exception

         End Try
         _IsProcessing = False
      End If
   End Sub
   ''' <summary>
   ''' Instructs the server to delete all DateRange data for the given DINo/FY/SchedNo/ModelNo
   ''' </summary>
   ''' <param name="SearchSocket"></param>
   ''' <param name="Dino"></param>
   ''' <param name="Fy"></param>
   ''' <param name="SchedNo"></param>
   ''' <param name="ModelNo"></param>
   ''' <returns></returns>
   Public Shared Function DeleteAllSSRanges(ByRef SearchSocket As TELTANORSocketProxy, Dino As String, Fy As String, SchedNo As String, ModelNo As String) As Boolean
      ' Non-numeric input fails before anything is sent. Each value then goes through CInt and is
      ' zero-padded to two digits, so "7" becomes "07" and a decimal such as "7.6" is rounded to
      ' 8.
      If Not IsNumeric(Dino) OrElse Not IsNumeric(Fy) OrElse Not IsNumeric(SchedNo) OrElse Not IsNumeric(ModelNo) Then Return False
      Dino = GetFixedLengthString(CInt(Dino), 2, "0"c, False)
      Fy = GetFixedLengthString(CInt(Fy), 2, "0"c, False)
      SchedNo = GetFixedLengthString(CInt(SchedNo), 2, "0"c, False)
      ModelNo = GetFixedLengthString(CInt(ModelNo), 2, "0"c, False)

      ' Returns False without sending if another request is still in progress on either flag.
      If _IsProcessing Or _IsSearching Then Return False

      Try

         Dim ID14 As String = Dino & Fy & SchedNo & ModelNo
         Dim STI As ServerTaskInfo
         Dim SCI As ServerCommandInfo

         _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
         _SCB.ResetRecords()
         ' Unlike the other calls, the reply wait uses _IsSearching, while _IsProcessing covers
         ' the handler's own run.
         _SCB.SuppressStatus = True
         RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessDeleteAllSSRanges
         AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessDeleteAllSSRanges
         RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
         AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

         _IsProcessing = False
         _IsSearching = True
         ' Defaults to failure, so the function returns True only if the handler sees status "03".
         _DeleteAllSSRangesResult = False
         _DeleteAllSSRangesResultErrorMsg = ""


         STI = New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
         ' The 8-character key (district, year, schedule, model, two digits each) goes to HRMFMNT
         ' as command 12 option 31. It is sent through the caller's SearchSocket, not
         ' _MySocketProxy.
         SCI = New ServerCommandInfo(STI, "12", "31", STR_00, "N", ID14)
         SCI.RecordName = ""
         SearchSocket.SendCommand(STI, SCI)

         ' The first loop waits for the reply to clear _IsSearching. The second loop waits until
         ' the handler finishes its Finally block.
         Do While _IsSearching
            Application.DoEvents()
         Loop
         Do While _IsProcessing
            Application.DoEvents()
         Loop

      Catch ex As Exception
         ' A failure while sending clears the search flag so later calls are not blocked, and the
         ' function returns the default False.
         _IsSearching = False
      End Try
      Return _DeleteAllSSRangesResult
   End Function
   ''' <summary>
   ''' Checks only the full task/command/option key. Status "03" sets the result to True, and "04"
   ''' keeps the server's text in _DeleteAllSSRangesResultErrorMsg.
   ''' </summary>
   Private Shared Sub ProcessDeleteAllSSRanges(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      Dim strTaskCmdOpt As String

      strTaskCmdOpt = "HRE.HRMFMNT.GENERAL.12.31"
      If ((MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strTaskCmdOpt) Then
         Try
            ' _IsProcessing is raised before _IsSearching drops, so DeleteAllSSRanges moves into
            ' its second wait loop until the Finally block runs.
            _IsProcessing = True
            _IsSearching = False

            RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessDeleteAllSSRanges
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

            Select Case MH.strStatus
               Case "03" 'Successful
                  _DeleteAllSSRangesResult = True

               Case "04"
                  _DeleteAllSSRangesResultErrorMsg = strInfo
            End Select

         Catch ex As Exception
         Finally
            _IsProcessing = False
         End Try
      End If
   End Sub
   ''' <summary>
   ''' Converts each string in _TreeRecs into a LinkNode at the same index. If a conversion throws,
   ''' the loop stops and the remaining entries stay Nothing.
   ''' </summary>
   Public Shared Function GetTreeRecsAsLinkNodes() As LinkNode()
      Dim LN(UBound(_TreeRecs)) As LinkNode
      Try
         For intI As Integer = 0 To UBound(_TreeRecs)
            LN(intI) = LinkNode.FromString(_TreeRecs(intI))
         Next
      Catch ex As Exception
      End Try
      Return LN
   End Function
   ''' <summary>
   ''' Retrieves records from  the m_JOB_CODE database
   ''' </summary>
   ''' <param name="SearchSocket"></param>
   ''' <param name="District"></param>
   ''' <param name="JobCode"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Friend Shared Function GetJobCodeRecords(ByRef SearchSocket As TELTANORSocketProxy, _
                                          ByVal District As String, Optional ByVal JobCode As String = "") As TELTANORSystem.Databases.PERPAY.M_JOB_CODE()
      ' _JobCodes is set to a single Nothing element first, so a caller that gets no usable reply
      ' still receives a one-element array.
      _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
      _SCB.ResetRecords()
      _SCB.SuppressStatus = True
      ReDim _JobCodes(0)


      Dim ID8 As String = ""
      Try
         ' Builds an 8-character key: the district zero-padded into positions 1-2, then the job
         ' code in positions 3-8 when it is not blank. The Mid statement writes at most 6
         ' characters. For example, District "5" with JobCode "AB12" gives "05AB12  ".
         ID8 = ID8.PadRight(8)
         Mid(ID8, 1, 2) = District.PadLeft(2, "0"c)
         If JobCode.Trim <> "" Then
            Mid(ID8, 3, 6) = JobCode
         End If
      Catch ex As Exception

      End Try
      ' Stored separately from the key so other code can know which district the cached job codes
      ' belong to.
      _JobCodeDist = District.PadLeft(2, "0"c)

      RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessJobCodeRecord
      RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
      AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessJobCodeRecord
      AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

      _IsProcessing = True
      Dim STI As ServerTaskInfo
      Dim SCI As ServerCommandInfo

      STI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
      ' Sent as HRMFMN2 command 12 option 12 through the caller's SearchSocket. The call returns
      ' _JobCodes once ProcessJobCodeRecord clears _IsProcessing.
      SCI = New ServerCommandInfo(STI, "12", "12", STR_00, "N", ID8)
      SearchSocket.SendCommand(STI, SCI)

      Do While _IsProcessing
         Application.DoEvents()
      Loop
      Return _JobCodes

   End Function
   ''' <summary>
   ''' Handles the 12 12 reply. It turns the cached records into M_JOB_CODE entries. An empty cache,
   ''' status "04" or any parsing exception all produce a single Nothing element.
   ''' </summary>
   Private Shared Sub ProcessJobCodeRecord(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
      Dim strTaskCmdOpt As String

      strTaskCmdOpt = "HRE.HRMFMN2.GENERAL.12.12"
      If ((MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = strTaskCmdOpt) AndAlso MH.strCmd = "12" And MH.strOption = "12" Then
         RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessJobCodeRecord
         RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
         Dim strRec() As String
         With _SCB
            strRec = .Records
         End With

         ' If the first cached record is Nothing, no data arrived. The handler returns the single
         ' Nothing result early and releases the wait.
         If strRec(LBound(strRec)) Is Nothing Then
            _JobCodes = New TELTANORSystem.Databases.PERPAY.M_JOB_CODE() {Nothing}
            _IsProcessing = False
            Exit Sub
         End If
         ' Splits the cached records using the record size given in the reply header, so the size
         ' comes from the server, not from a constant.
         Dim strRecs() As String = EntryPoint.SplitRecords(strRec, CInt(MH.strRec_Size), False)

         Try
            Dim strMF00Status As String
            Dim intCnt As Integer
            Dim intI As Integer
            strMF00Status = MH.strStatus
            Select Case strMF00Status
               Case "03" 'Successful

                  ' Each record is cut to the M_JOB_CODE size for the proxy's server data type
                  ' before parsing. Any extra characters after that width are ignored.
                  intCnt = TELTANORSystem.Databases.PERPAY.M_JOB_CODE.GetSize(_MySocketProxy.ServerDataType)
                  ReDim _JobCodes(UBound(strRecs))
                  For intI = 0 To UBound(strRecs)
                     Dim JC As New TELTANORSystem.Databases.PERPAY.M_JOB_CODE
                     JC = JC.FromString(Mid(strRecs(intI), 1, intCnt), _MySocketProxy.ServerDataType)
                     _JobCodes(intI) = JC
                  Next

               Case "04"
                  _JobCodes = New TELTANORSystem.Databases.PERPAY.M_JOB_CODE() {Nothing}
               Case STR_05

               Case STR_06

            End Select
            ' Not reached if parsing throws. In that case _LastMessageHeader keeps the previous
            ' reply's header.
            _LastMessageHeader = MH
         Catch ex As Exception
            _JobCodes = New TELTANORSystem.Databases.PERPAY.M_JOB_CODE() {Nothing}
         End Try
         ' Cleared on every path that reaches it, which ends the wait loop in GetJobCodeRecords.
         _IsProcessing = False
      End If
   End Sub
   ''' <summary>
   ''' Retrieves records from the D_PC_POS_REQ table
   ''' </summary>
   ''' <param name="SearchSocket"></param>
   ''' <param name="District"></param>
   ''' <param name="JobAllocation"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Friend Shared Function GetJobAllocationRecords(ByRef SearchSocket As TELTANORSocketProxy, _
                                            ByVal District As String, Optional ByVal JobAllocation As String = "") As TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ()

      ' Uses the same key layout, command and wait pattern as GetJobCodeRecords. Results go to
      ' _JobAllocations through ProcessJobAllocationRecords, and _JobAllocations starts as a
      ' single-element array.
      _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
      _SCB.ResetRecords()
      _SCB.SuppressStatus = True
      ReDim _JobAllocations(0)

      Dim ID8 As String = ""
      Try
         ID8 = ID8.PadRight(8)
         Mid(ID8, 1, 2) = District.PadLeft(2, "0"c)
         If JobAllocation.Trim <> "" Then
            Mid(ID8, 3, 6) = JobAllocation
         End If
      Catch ex As Exception

      End Try
      ' Keeps the zero-padded district of the allocations being requested, in the same way
      ' _JobCodeDist does for job codes.
      _JobAllocationDist = District.PadLeft(2, "0"c)

      RemoveHandler _SCB.NotifyReceiveComplete, AddressOf ProcessJobAllocationRecords
      RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
      AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessJobAllocationRecords
      AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

      _IsProcessing = True
      Dim STI As ServerTaskInfo
      Dim SCI As ServerCommandInfo

      STI = New ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
      SCI = New ServerCommandInfo(STI, "12", "12", STR_00, "N", ID8)
      SearchSocket.SendCommand(STI, SCI)
      Do While _IsProcessing
         Application.DoEvents()
      Loop
      ' Returns whatever ProcessJobAllocationRecords left in _JobAllocations after it cleared
      ' _IsProcessing.
      Return _JobAllocations
   End Function

End Class
