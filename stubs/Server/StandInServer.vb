' Stands in for the vendor's application servers (HRE/HRMFMN2, HRMFMNT, HRXSUB, QHRE/PROSET, the GL server and
' the XDS data and settings service): a plain in-process engine that answers each request from its file-backed
' store (StandInStore). Not the vendor's code; it stores and returns what the program gives it, stamped with who
' changed it and when.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer
        Implements IServerEngine

        Private Const SIMPLE_RECORD_SIZE As Integer = 584
        Private ReadOnly _store As StandInStore
        Private ReadOnly _lock As New Object
        ''' <summary>Settings blobs being received (PROSET 08.02): socket name → key and text so far.</summary>
        Private ReadOnly _openBlobs As New Dictionary(Of String, KeyValuePair(Of String, StringBuilder))

        ''' <summary>Uses the store folder the settings name (see StoreFolder).</summary>
        Public Sub New()
            Me.New(StoreFolder())
        End Sub

        Public Sub New(storeFolder As String)
            _store = New StandInStore(storeFolder)
        End Sub

        ''' <summary>Environment variable VELRILIA_STORE, else command-line argument STORE=&lt;dir&gt;, else "store"
        ''' beside the executable.</summary>
        Public Shared Function StoreFolder() As String
            Dim folder As String = Environment.GetEnvironmentVariable("VELRILIA_STORE")
            If Not String.IsNullOrEmpty(folder) Then Return folder
            For Each arg In Environment.GetCommandLineArgs()
                If arg.StartsWith("STORE=", StringComparison.OrdinalIgnoreCase) AndAlso arg.Length > 6 Then Return arg.Substring(6)
            Next
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "store")
        End Function

#Region "IServerEngine"
        Public Function Process(request As ServerRequest) As IList(Of ServerReply) Implements IServerEngine.Process
            SyncLock _lock
                Dim command As String = request.App.Trim.ToUpper & "." & request.ModuleName.Trim.ToUpper & "." & request.Task.Trim.ToUpper & " " & request.Cmd & "." & request.Opt
                Dim replies As List(Of ServerReply)
                Try
                    replies = Dispatch(request, command)
                Catch ex As Exception
                    _store.Log("ERROR " & command & ": " & ex.ToString)
                    replies = Failure("STANDIN: " & command & " failed: " & ex.Message)
                End Try
                _store.Log(request.SocketName & " " & command & " st=" & request.Status & " data=[" &
                           StandInStore.Escape(Left(If(request.Data, ""), 120)) & "] -> " &
                           String.Join(" ", replies.Select(Function(r) r.Status)))
                Return replies
            End SyncLock
        End Function

        Public Function XdsTable(tableName As String) As IList(Of String) Implements IServerEngine.XdsTable
            SyncLock _lock
                Return _store.XdsTable(tableName.Trim).ToList()
            End SyncLock
        End Function

        Public Function GetSettings(user As String, app As String, moduleName As String) As IDictionary(Of String, String) Implements IServerEngine.GetSettings
            SyncLock _lock
                Dim values As Dictionary(Of String, String) = Nothing
                If _store.Settings.TryGetValue(SettingsOwner(user, app, moduleName), values) Then Return New Dictionary(Of String, String)(values, StringComparer.OrdinalIgnoreCase)
                Return New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            End SyncLock
        End Function

        Public Sub SaveSettings(user As String, app As String, moduleName As String, values As IDictionary(Of String, String), clearAll As Boolean) Implements IServerEngine.SaveSettings
            SyncLock _lock
                Dim owner As String = SettingsOwner(user, app, moduleName)
                If clearAll OrElse Not _store.Settings.ContainsKey(owner) Then _store.Settings(owner) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                If values IsNot Nothing Then
                    For Each entry In values
                        _store.Settings(owner)(entry.Key) = If(entry.Value, "")
                    Next
                End If
                _store.SaveSettings()
            End SyncLock
        End Sub

        Public Function UserSec(user As String, id As String) As String Implements IServerEngine.UserSec
            SyncLock _lock
                Return StandInStore.Value(_store.UserSecs, If(user, "").Trim & "|" & If(id, "").Trim)
            End SyncLock
        End Function

        Public Function Session() As IDictionary(Of String, String) Implements IServerEngine.Session
            SyncLock _lock
                Return New Dictionary(Of String, String)(_store.Session, StringComparer.OrdinalIgnoreCase)
            End SyncLock
        End Function
#End Region

        Private Shared Function SettingsOwner(user As String, app As String, moduleName As String) As String
            Return (If(user, "").Trim & "|" & If(app, "").Trim & "|" & If(moduleName, "").Trim).ToUpper
        End Function

        Private Function Dispatch(request As ServerRequest, command As String) As List(Of ServerReply)
            Dim data As String = If(request.Data, "")
            If command Like "HRE.HRMFMN2.GENERAL 05.0[1-46]" AndAlso IsPositionRequest(data) Then Return PositionCommand(request, command)
            If IsScheduleRequest(command, data) Then Return ScheduleCommand(request, command)
            If command = "HRE.HRMFMN2.GENERAL 04.01" AndAlso IsKeyedList(data) Then Return KeyedList(data)
            If command = "HRE.HRMFMN2.GENERAL 04.01" AndAlso Part(data, 1, 4) = "SD  " Then Return StatutoryDeductionList(data)
            If command = "HRE.HRMFMN2.GENERAL 04.01" AndAlso IsPositionRequest(data) Then Return PositionListing(data)
            If IsPayRecordRequest(command, data) Then Return PayRecordCommand(request, command)
            If command Like "HRE.HRMFMN2.GENERAL 05.0[124]" AndAlso Part(data, 1, 4) = "GMAP" Then Return GlMapRecord(request, command)
            If IsBenefitPlanList(command, data) Then Return BenefitPlans(data)
            If IsBenefitClassGet(command, data) Then Return BenefitClassLines(data)
            If IsBenefitRecordUnderOtherKey(command, data) Then Return BenefitKeyedRecord(request, command)
            Select Case command
                Case "HRE.HRMFMN2.GENERAL 02.00" : Return Rows(_store.TreeRows, 100)
                Case "HRE.HRMFMN2.GENERAL 03.01" : Return Rows(_store.SecurityRows, 100)
                Case "GLD.GLD.GENERAL 36.01" : Return SoftwareDates(data)
                Case "HRE.HRMFMN2.GENERAL 04.01" : Return List(data)
                Case "HRE.HRMFMN2.GENERAL 05.01" : Return GetRecord(data)
                Case "HRE.HRMFMN2.GENERAL 05.02" : Return UpdateRecord(request)
                Case "HRE.HRMFMN2.GENERAL 05.03" : Return DeleteRecord(data)
                Case "HRE.HRMFMN2.GENERAL 05.04" : Return AddRecord(request)
                Case "HRE.HRMFMN2.GENERAL 05.05" : Return RecordExists(data)
                Case "HRE.HRMFMNT.GENERAL 03.04" : Return AdditionalFieldDefinitions(data)
                Case "HRE.HRMFMNT.GENERAL 13.01" : Return PayrollsExist(request)
                Case "HRE.HRMFMNT.GENERAL 13.02" : Return SalaryScheduleExists(data)
                Case "HRE.HRMFMN2.GENERAL 06.01", "HRE.HRXSUB.GENERAL 04.01" : Return Report(command, data)
                Case "QHRE.PROSET.GENERAL 08.01" : Return RetrieveBlob(data)
                Case "QHRE.PROSET.GENERAL 08.02" : Return SaveBlob(request)
                Case "HRE.HRMFMN2.GENERAL 12.10" : Return PositionRequirements(data)
                Case "HRE.HRMFMN2.GENERAL 12.11" : Return PositionAccounts(data)
                Case "HRE.HRMFMN2.GENERAL 12.15" : Return PositionList("DAPN", data)
                Case "HRE.HRMFMN2.GENERAL 12.22" : Return PositionList("DAP", data)
                Case "HRE.HRMFMN2.GENERAL 12.29" : Return PositionNumbering(data)
                Case "HRE.HRMFMN2.GENERAL 13.05" : Return DuplicatePosition(data)
                Case "HRE.HRMFMN2.GENERAL 13.07" : Return ValidateAccountLines(data)
                Case "GLD.GLD.GENERAL 18.02" : Return CheckAccountClass(request)
                Case "GLD.GLD.GENERAL 18.03" : Return ResolvePseudoCode(data)
                Case "HRE.HRMFMN2.GENERAL 12.09" : Return ExperienceTypes(data)
                Case "HRE.HRPXMN.GENERAL 04.03" : Return TestCodes(data)
                Case "HRE.HRMFMN2.GENERAL 12.16" : Return LocationOrgLevel(data)
                Case "HRE.HRPXMN.GENERAL 04.18" : Return PositionAllocations(data)
                Case "HRE.HRPXMN.GENERAL 05.18" : Return SavePositionAllocations(data)
                Case "HRE.HRPXMN.GENERAL 04.19" : Return JobFunctions(data)
                Case "HRE.PCTSUB.GENERAL 12.01" : Return SalarySchedules(data)
                Case "HRE.HRPPMN.GENERAL 04.15" : Return SingleSalarySchedule(data)
                Case "HRE.HRMFMN2.GENERAL 05.06" : Return CopySchedules(data)
                Case "HRE.HRMFMN2.GENERAL 12.07" : Return RangeDefinitions(data)
                Case "HRE.HRMFMN2.GENERAL 12.21" : Return PayCycles(data)
                Case "HRE.HRMFMN2.GENERAL 12.24" : Return ScheduleMatrices(data)
                Case "HRE.HRMFMN2.GENERAL 12.30" : Return CellValues(data)
                Case "HRE.HRMFMN2.GENERAL 13.03", "HRE.HRMFMN2.GENERAL 13.08" : Return CalculateSteps(data)
                Case "HRE.HRMFMNT.GENERAL 12.31" : Return DeleteAllScheduleRanges(data)
                Case "HRE.HRPPMN.GENERAL 08.03" : Return PlacementRanges(data)
                Case "HRE.HRPPMN.GENERAL 08.04" : Return PlacementSteps(data)
                Case "HRE.HRPPMN.GENERAL 12.17" : Return CalendarHeaders(data)
                Case "HRE.HRMFMNT.GENERAL 12.05" : Return BenefitManagementExists(data)
                Case "HRE.HRPHMN.GENERAL 11.06" : Return BenefitNames()
                Case "HRE.HRMFMNT.GENERAL 12.01" : Return VoluntaryDeductionPresets(data)
                Case "HRE.HRMFMNT.GENERAL 12.02" : Return StatutoryDeductionCodes(data)
                Case "HRE.HRMFMNT.GENERAL 15.01" : Return BusinessRules(data)
                Case "HR01.HRUTIL.GENERAL 12.01" : Return PositionInfo(data)
                Case "HRE.HRMFMN2.GENERAL 11.03" : Return UserOrgLevel(data)
                Case "HRE.HRMFMN2.GENERAL 11.04", "HRE.HRMFMNT.GENERAL 11.04" : Return OrgLevelFormats(data)
                Case "HRE.HRMFMNT.GENERAL 14.01" : Return GlDistrictRecord(data)
                Case "HRE.HRMFMNT.GENERAL 14.03" : Return CheckGlObjects(data)
                Case "HRE.HRMFMN2.GENERAL 12.60" : Return DictionaryTables(data)
                Case "HRE.HRMFMN2.GENERAL 12.61" : Return DictionaryFields(data)
                Case "HRE.HRMFMN2.GENERAL 12.62" : Return DictionaryItemExists(data)
            End Select
            Dim lookupMfid As String = Nothing
            If _store.Lookups.TryGetValue(request.App.Trim & "." & request.ModuleName.Trim & "." & request.Cmd & "." & request.Opt, lookupMfid) Then
                Return PrefixScan(lookupMfid, data)
            End If
            _store.Log("UNSUPPORTED " & command & " data=[" & StandInStore.Escape(data) & "]")
            Return Failure("STANDIN: " & command & " not supported")
        End Function

#Region "Replies"
        Private Shared Function Message(status As String, info As String, Optional recSize As Integer = 0, Optional numRecs As Integer = 0) As ServerReply
            Return New ServerReply With {.Status = status, .Info = info, .RecSize = recSize.ToString("0000"), .NumRecs = numRecs.ToString("0000")}
        End Function

        ''' <summary>01, then 04 with the text.</summary>
        Private Shared Function Failure(text As String) As List(Of ServerReply)
            Return New List(Of ServerReply) From {Message("01", ""), Message("04", text)}
        End Function

        Private Shared Function NotFound(mfid As String, key As String) As List(Of ServerReply)
            Return Failure("STANDIN: " & mfid.Trim & " " & key.Trim & " RECORD NOT FOUND 0017")
        End Function

        ''' <summary>01, 03: done, nothing to return.</summary>
        Private Shared Function Done(Optional info As String = "") As List(Of ServerReply)
            Return New List(Of ServerReply) From {Message("01", ""), Message("03", info)}
        End Function

        ''' <summary>01 (record size), one 02 per record padded to the record size, 03.</summary>
        Private Shared Function Rows(records As IList(Of String), Optional recSize As Integer = 0) As List(Of ServerReply)
            If recSize = 0 AndAlso records.Count > 0 Then recSize = records.Max(Function(r) r.Length)
            Dim replies As New List(Of ServerReply) From {Message("01", "", recSize, records.Count)}
            For Each record In records
                replies.Add(Message("02", record.PadRight(recSize), recSize, 1))
            Next
            replies.Add(Message("03", "", recSize, records.Count))
            Return replies
        End Function
#End Region

#Region "Start: software dates"
        ''' <summary>GLD 36.01: yy, software date, fiscal year from and to (CCYYMMDD); the year runs July to June.</summary>
        Private Function SoftwareDates(data As String) As List(Of ServerReply)
            Dim fy As String = data.Trim
            If Not IsNumeric(fy) Then fy = StandInStore.Value(_store.Session, "UserYear")
            Dim year As Integer = 2000 + (CInt(fy) Mod 100)
            Dim info As String = (year Mod 100).ToString("00") & Date.Today.ToString("yyyyMMdd") & (year - 1).ToString("0000") & "0701" & year.ToString("0000") & "0630"
            Return New List(Of ServerReply) From {Message("01", "", info.Length, 1), Message("02", info, info.Length, 1), Message("03", info, info.Length, 1)}
        End Function
#End Region

#Region "Masterfile records"
        Private Function Definition(mfid As String) As MasterfileDefinition
            Dim result As MasterfileDefinition = Nothing
            _store.Definitions.TryGetValue(mfid.Trim, result)
            Return result
        End Function

        Private Shared Function Part(data As String, start As Integer, length As Integer) As String
            Return Mid(data.PadRight(start + length - 1), start, length)
        End Function

        ''' <summary>District and year as stored: county files keep no district, files without a fiscal year no year.</summary>
        Private Shared Sub Normalise(def As MasterfileDefinition, ByRef dist As String, ByRef fy As String)
            If def Is Nothing Then Return
            If def.IsSimple OrElse def.IsCounty Then dist = ""
            If def.IsSimple OrElse Not def.HasFY Then fy = ""
        End Sub

        ''' <summary>The district/year part that starts the native key of a simple file.</summary>
        Private Shared Function KeyPrefix(def As MasterfileDefinition, dist As String, fy As String) As String
            Return Left((dist & fy).PadRight(4, "0"c), Math.Max(0, def.CodeBegin - 1))
        End Function

        ''' <summary>Native keys that a key sent for a simple file can mean: the native key itself (grid key, get,
        ''' delete) or the bare code (add, update, exists). The bare code comes first when preferBare.</summary>
        Private Shared Function SimpleKeys(def As MasterfileDefinition, dist As String, fy As String, mfKey As String, preferBare As Boolean) As List(Of String)
            Dim k As String = mfKey.TrimEnd
            Dim prefix As String = KeyPrefix(def, dist, fy)
            Dim keys As New List(Of String)
            If k.Length <= def.KeyLength AndAlso k.StartsWith(prefix) AndAlso k.Length > prefix.Length Then keys.Add(k.PadRight(def.KeyLength))
            If k <> "" AndAlso k.Length <= def.CodeLength Then
                If preferBare Then keys.Insert(0, prefix & k.PadRight(def.CodeLength)) Else keys.Add(prefix & k.PadRight(def.CodeLength))
            End If
            If keys.Count = 0 Then keys.Add(k)
            Return keys.Select(Function(x) x.TrimEnd).Distinct.ToList()
        End Function

        Private Shared Function ComplexKey(mfid As String, mfKey As String) As String
            Dim k As String = mfKey.TrimEnd
            ' TT02/TT04 keys are "0000000" & date; stored without the leading zeros.
            If mfid.Trim = "TT02" OrElse mfid.Trim = "TT04" Then k = k.TrimStart("0"c)
            Return k
        End Function

        ''' <summary>The stored record a key38 request means, or Nothing; identity gets the one to add under.</summary>
        Private Function FindRecord(data As String, preferBare As Boolean, ByRef identity As String) As MasterfileRecord
            Dim mfid As String = Part(data, 1, 4)
            Dim dist As String = Part(data, 5, 2)
            Dim fy As String = Part(data, 7, 2)
            Dim mfKey As String = Part(data, 9, 30)
            Dim def As MasterfileDefinition = Definition(mfid)
            Dim keys As List(Of String)
            If def IsNot Nothing AndAlso def.IsSimple Then
                keys = SimpleKeys(def, dist, fy, mfKey, preferBare)
            Else
                keys = New List(Of String) From {ComplexKey(mfid, mfKey)}
            End If
            Normalise(def, dist, fy)
            Dim records As Dictionary(Of String, MasterfileRecord) = _store.Records(mfid)
            identity = dist & "|" & fy & "|" & keys(0)
            For Each k In keys
                Dim found As MasterfileRecord = Nothing
                If records.TryGetValue(dist & "|" & fy & "|" & k, found) Then
                    identity = found.Identity
                    Return found
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>The 584-character block of a simple record: key, name, abbreviation, audit id/date/time set here,
        ''' additional data.</summary>
        Private Function SimpleBody(key As String, block As String) As String
            block = block.PadRight(SIMPLE_RECORD_SIZE)
            Dim auditId As String = Left(StandInStore.Value(_store.Session, "UserName") & Space(4), 4)
            Return key.PadRight(30) & block.Substring(30, 38) & auditId & Date.Now.ToString("yyyyMMdd") & Date.Now.ToString("HHmm") & block.Substring(84)
        End Function

        ''' <summary>The record a simple file holds natively: key, name, abbreviation, additional fields, audit date,
        ''' audit id, audit time (what the D rows of 04.01 carry).</summary>
        Private Shared Function NativeRecord(def As MasterfileDefinition, r As MasterfileRecord) As String
            Dim block As String = r.Body.PadRight(SIMPLE_RECORD_SIZE)
            Return r.Key.PadRight(def.KeyLength) & block.Substring(30, 38) & block.Substring(84, def.FieldsLength) &
                   block.Substring(72, 8) & block.Substring(68, 4) & block.Substring(80, 4) & "0000"
        End Function

        Private Function GetRecord(data As String) As List(Of ServerReply)
            Dim identity As String = Nothing
            Dim r As MasterfileRecord = FindRecord(data, False, identity)
            If r Is Nothing Then Return NotFound(Part(data, 1, 4), Part(data, 9, 30))
            Dim reply As ServerReply = Message("02", r.Body, r.Body.Length, 1)
            reply.Parm4_2 = r.Parm4_2
            reply.Parm4_3 = r.Parm4_3
            reply.Parm6_2 = r.Parm6_2
            Return New List(Of ServerReply) From {Message("01", "", r.Body.Length, 1), reply, Message("03", "", r.Body.Length, 1)}
        End Function

        Private Function RecordExists(data As String) As List(Of ServerReply)
            Dim identity As String = Nothing
            Dim found As Boolean = FindRecord(data, True, identity) IsNot Nothing
            Return New List(Of ServerReply) From {Message("01", "", 1, 1), Message("02", If(found, "Y", "N"), 1, 1), Message("03", "", 1, 1)}
        End Function

        Private Function AddRecord(request As ServerRequest) As List(Of ServerReply)
            Dim data As String = If(request.Data, "")
            Dim identity As String = Nothing
            If FindRecord(data, True, identity) IsNot Nothing Then
                Return Failure("STANDIN: " & Part(data, 1, 4).Trim & " " & Part(data, 9, 30).Trim & " DUPLICATE RECORD, ALREADY ON FILE")
            End If
            Return Store(request, identity)
        End Function

        Private Function UpdateRecord(request As ServerRequest) As List(Of ServerReply)
            Dim data As String = If(request.Data, "")
            Dim identity As String = Nothing
            If FindRecord(data, True, identity) Is Nothing Then Return NotFound(Part(data, 1, 4), Part(data, 9, 30))
            Return Store(request, identity)
        End Function

        Private Function Store(request As ServerRequest, identity As String) As List(Of ServerReply)
            Dim data As String = If(request.Data, "")
            Dim mfid As String = Part(data, 1, 4)
            Dim def As MasterfileDefinition = Definition(mfid)
            Dim p() As String = identity.Split("|"c)
            Dim r As New MasterfileRecord With {
                .Dist = p(0), .FY = p(1), .Key = p(2), .Body = If(data.Length > 38, data.Substring(38), ""),
                .RecordSize = request.RecordSize, .NumberOfRecords = request.NumberOfRecords,
                .Parm4_2 = request.MessParm_4_2, .Parm4_3 = request.MessParm_4_3, .Parm6_2 = request.MessParm_6_2}
            If def IsNot Nothing AndAlso def.IsSimple Then r.Body = SimpleBody(r.Key, r.Body) Else r.Body = Stamped(mfid, r.Body)
            _store.Records(mfid)(r.Identity) = r
            _store.SaveRecords(mfid)
            Return Done()
        End Function

        ''' <summary>The record class (stubs/Records) of the record that starts the body of each complex file whose form
        ''' shows who changed it and when.</summary>
        Private Shared ReadOnly AuditedRecords As String() = (
            "AC PERPAY.M_ABT_AC_RULES AF PERPAY.M_FTE_TABLE AI PERPAY.M_ABT_INDICES AS PERPAY.M_ABT_AC_SCHED BCT PERPAY.BENEFIT_CTL " &
            "BD PERPAY.M_BOARD_DATES BMCA BENMGT.D_CAP_AMOUNT BMFT BENMGT.M_BEN_FTE_TBL BMLC BENMGT.M_LEVEL_CODE BMPA BENMGT.M_PKG_ASSIGN " &
            "BMPK BENMGT.M_PACKAGE_CODE CA PERPAY.M_CRED_MASTERS CB PERPAY.M_CRED_MASTERS CV PERPAY.M_CRED_MASTERS CW PERPAY.M_CRED_MASTERS " &
            "DP PERPAY.DISTRICT DS PERPAY.M_DED_SCHEDULE HO PERPAY.M_HOSPITAL IR PERPAY.D_ABT_INT_RULES JC PERPAY.M_JOB_CODE " &
            "LO PERPAY.M_ORG_LEVEL LOC PERPAY.LOCATION PA PERPAY.M_PAF_CATEGORIES PB PERPAY.M_PC_BONUS_CODE PD PERPAY.M_DICTIONARY " &
            "PEG PERPAY.D_RULE_HEADER PF PERPAY.M_PAF_CODES PS PERPAY.M_PAY_SCHEDULE PYN PERPAY.M_PAY_NAME RE PERPAY.RET_EDITS " &
            "SCEP RETSYS.M_RCA_STRS_CODES SCET RETSYS.M_RCA_STRS_CODES SCST RETSYS.M_RCA_STRS_CODES SCTB RETSYS.M_RCA_STRS_CODES " &
            "SD PERPAY.M_STA_DEDUCTIONS SP PERPAY.M_STA_DED_PROFLE TT16 PERPAY.TXUTRET VD PERPAY.VOL_DEDS VF PERPAY.VOLDED_FREQ " &
            "VRC GLDSYS.VENDOR_RELATIONSHIP WC PERPAY.D_CALENDAR").Split(" "c)

        ''' <summary>The body with its first record stamped with the session's user, today's date and the time (HHMMSShh) in
        ''' the audit fields its layout names (…AuditId, …AuditDate, …AuditTime); as sent for other files.</summary>
        Private Function Stamped(mfid As String, body As String) As String
            Dim i As Integer = Array.IndexOf(AuditedRecords, mfid.Trim)
            If i < 0 Then Return body
            Dim layout As Databases.RecordLayout = Databases.RecordLayout.Of(GetType(Databases.RecordLayout).Assembly.GetTypes().First(Function(t) t.FullName.EndsWith("Databases." & AuditedRecords(i + 1))))
            If body.Length < layout.Size Then Return body
            Dim stamp As New Dictionary(Of String, Object) From {{"AuditId", StandInStore.Value(_store.Session, "UserName")}, {"AuditDate", Date.Today}, {"AuditTime", CInt(Date.Now.ToString("HHmmssff"))}}
            Dim result As New StringBuilder(body)
            For Each f In layout.Fields
                For Each s In stamp.Where(Function(k) f.Name.EndsWith(k.Key, StringComparison.OrdinalIgnoreCase))
                    result.Remove(f.Offset, f.Width).Insert(f.Offset, f.Format(s.Value))
                Next
            Next
            Return result.ToString
        End Function

        Private Function DeleteRecord(data As String) As List(Of ServerReply)
            Dim identity As String = Nothing
            Dim r As MasterfileRecord = FindRecord(data, False, identity)
            If r Is Nothing Then Return NotFound(Part(data, 1, 4), Part(data, 9, 30))
            _store.Records(Part(data, 1, 4)).Remove(r.Identity)
            _store.SaveRecords(Part(data, 1, 4))
            Return Done()
        End Function

        ''' <summary>HRMFMNT 03.04: one 02 holding every 85-character field definition of the masterfile.</summary>
        Private Function AdditionalFieldDefinitions(data As String) As List(Of ServerReply)
            Dim def As MasterfileDefinition = Definition(Part(data, 1, 4))
            If def Is Nothing OrElse def.Fields.Count = 0 Then Return Done()
            Dim sb As New StringBuilder
            For Each f In def.Fields.OrderBy(Function(x) x.Number)
                sb.Append(f.Number.ToString("00")).Append(Left(f.Label.PadRight(30), 30)).Append(f.Length.ToString("000")).Append(Left(f.Validation.PadRight(50), 50))
            Next
            Return New List(Of ServerReply) From {Message("01", "", 85, def.Fields.Count), Message("02", sb.ToString, 85, def.Fields.Count), Message("03", "", 85, def.Fields.Count)}
        End Function
#End Region

#Region "04.01 list"
        ''' <summary>04.01: header row, C rows (columns), D rows (records), filtered by district, year, name, code and
        ''' code range.</summary>
        Private Function List(data As String) As List(Of ServerReply)
            ' "PT "/"BU " + district + year + 90 spaces: a three-character id one place short.
            If data.Length = 97 Then data = Left(data, 3).PadRight(4) & data.Substring(3)
            Dim mfid As String = Part(data, 1, 4)
            Dim dist As String = Part(data, 5, 2)
            Dim fy As String = Part(data, 7, 2)
            Dim nameFilter As String = Part(data, 9, 30).Trim
            Dim codeFilter As String = Part(data, 39, 20).Trim
            Dim fromFilter As String = Part(data, 59, 20).Trim
            Dim toFilter As String = Part(data, 79, 20).Trim
            Dim def As MasterfileDefinition = Definition(mfid)
            If def Is Nothing Then Return Failure("STANDIN: masterfile " & mfid.Trim & " is not defined")

            Dim columns As List(Of String)
            Dim nameBegin As Integer = -1
            Dim nameLength As Integer = 0
            If def.IsSimple Then
                Dim afterKey As Integer = 1 + def.KeyLength
                columns = New List(Of String) From {
                    Column(1, def.CodeBegin, def.CodeLength, "X", "Code"),
                    Column(2, afterKey, 30, "X", "Name"),
                    Column(3, afterKey + 30, 8, "X", "Abbreviation"),
                    Column(4, afterKey + 38 + def.FieldsLength, 8, "D", "Audit Date"),
                    Column(5, afterKey + 46 + def.FieldsLength, 4, "X", "Audit ID")}
            ElseIf _store.Layouts.ContainsKey(def.MFID.Trim) Then
                columns = _store.Layouts(def.MFID.Trim)
            Else
                columns = New List(Of String) From {Column(1, def.CodeBegin, def.CodeLength, "X", "Code"), Column(2, 1 + def.KeyLength, 50, "X", "Record")}
            End If
            For Each c In columns
                Dim heading As String = Mid(c, 10).Trim.ToUpper
                If heading = "NAME" OrElse heading = "DESCRIPTION" Then
                    nameBegin = CInt(Mid(c, 4, 3))
                    nameLength = CInt(Mid(c, 7, 2))
                    Exit For
                End If
            Next

            Dim prefix As String = If(def.IsSimple, KeyPrefix(def, dist, fy), "")
            Normalise(def, dist, fy)
            Dim dataRows As New List(Of KeyValuePair(Of String, String))
            ' A year sent blank (the list call that pads the year with spaces) lists every year.
            For Each r In _store.Records(mfid).Values
                Dim row As String = "D" & If(def.IsSimple, NativeRecord(def, r), r.Body)
                If def.IsSimple Then
                    If Not r.Key.StartsWith(prefix) Then Continue For
                ElseIf r.Dist <> dist OrElse (fy <> "  " AndAlso r.FY <> fy) OrElse Not InTaxTableDistrict(mfid, Part(data, 5, 2), r.Key) Then
                    Continue For
                End If
                Dim code As String = Part(row, def.CodeBegin + 1, def.CodeLength).Trim
                If codeFilter <> "" AndAlso Not SameCode(def, code, codeFilter) Then Continue For
                If fromFilter <> "" AndAlso String.Compare(code, CodeForCompare(def, fromFilter), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
                If toFilter <> "" AndAlso String.Compare(code, CodeForCompare(def, toFilter), StringComparison.OrdinalIgnoreCase) > 0 Then Continue For
                If nameFilter <> "" AndAlso nameBegin >= 0 AndAlso
                   Not Part(row, nameBegin + 1, nameLength).Trim.StartsWith(nameFilter, StringComparison.OrdinalIgnoreCase) Then Continue For
                dataRows.Add(New KeyValuePair(Of String, String)(r.Key, row))
            Next

            Dim header As String = "K" & mfid & Part(data, 5, 2) & Part(data, 7, 2) & dataRows.Count.ToString("000000")
            Dim all As New List(Of String) From {header}
            all.AddRange(columns)
            all.AddRange(dataRows.OrderBy(Function(x) x.Key, StringComparer.Ordinal).Select(Function(x) x.Value))
            Return Rows(all)
        End Function

        Private Shared Function Column(number As Integer, begin As Integer, length As Integer, type As String, heading As String) As String
            Return "C" & number.ToString("00") & begin.ToString("000") & length.ToString("00") & type & heading.PadRight(60)
        End Function

        Private Shared Function CodeForCompare(def As MasterfileDefinition, code As String) As String
            If def.KeyType = "N" AndAlso IsNumeric(code) AndAlso code.Length < def.CodeLength Then Return code.PadLeft(def.CodeLength, "0"c)
            Return code
        End Function

        Private Shared Function SameCode(def As MasterfileDefinition, code As String, filter As String) As Boolean
            Return String.Equals(code, CodeForCompare(def, filter), StringComparison.OrdinalIgnoreCase)
        End Function
#End Region

#Region "Lookups"
        ''' <summary>Key-prefix scan over a masterfile's records: every record starting with the request text
        ''' (right-trimmed); 01, 03 with no 02 when none matches.</summary>
        Private Function PrefixScan(mfid As String, data As String) As List(Of ServerReply)
            Dim def As MasterfileDefinition = Definition(mfid)
            Dim prefix As String = data.TrimEnd
            Dim found As New List(Of KeyValuePair(Of String, String))
            For Each r In _store.Records(mfid).Values
                Dim record As String = If(def IsNot Nothing AndAlso def.IsSimple, NativeRecord(def, r), r.Body)
                If record.StartsWith(prefix) Then found.Add(New KeyValuePair(Of String, String)(r.Key, record))
            Next
            Return Rows(found.OrderBy(Function(x) x.Key, StringComparer.Ordinal).Select(Function(x) x.Value).ToList())
        End Function
#End Region

#Region "Reports"
        ''' <summary>06.01 SendReport and HRXSUB 04.01 SendReportComplex: logged in the store, answered with the
        ''' report id the server numbers (10 characters).</summary>
        Private Function Report(command As String, data As String) As List(Of ServerReply)
            Dim number As Integer = _store.LogReport(StandInStore.Value(_store.Session, "UserName"), command, data)
            Return Done("RPT" & number.ToString("0000000"))
        End Function
#End Region

#Region "Settings blobs"
        ''' <summary>PROSET 08.01: the blob stored under the D_SETTINGS request, in 02 chunks of up to 8000.</summary>
        Private Function RetrieveBlob(data As String) As List(Of ServerReply)
            Dim text As String = StandInStore.Value(_store.Blobs, data.TrimEnd)
            Dim replies As New List(Of ServerReply) From {Message("01", "")}
            For start As Integer = 0 To text.Length - 1 Step 8000
                Dim chunk As String = text.Substring(start, Math.Min(8000, text.Length - start))
                replies.Add(Message("02", chunk, chunk.Length, 1))
            Next
            replies.Add(Message("03", ""))
            Return replies
        End Function

        ''' <summary>PROSET 08.02: status 01 opens (D_SETTINGS), 02 sends a chunk, 03 closes and stores.</summary>
        Private Function SaveBlob(request As ServerRequest) As List(Of ServerReply)
            Dim socket As String = If(request.SocketName, "")
            Dim open As KeyValuePair(Of String, StringBuilder) = Nothing
            Select Case request.Status
                Case "01"
                    _openBlobs(socket) = New KeyValuePair(Of String, StringBuilder)(If(request.Data, "").TrimEnd, New StringBuilder)
                Case "02", "03"
                    If Not _openBlobs.TryGetValue(socket, open) Then Return Failure("STANDIN: QHRE.PROSET.GENERAL 08.02 no blob opened")
                    If request.Status = "02" Then
                        open.Value.Append(If(request.Data, ""))
                    Else
                        _store.Blobs(open.Key) = open.Value.ToString
                        _store.SaveBlobs()
                        _openBlobs.Remove(socket)
                    End If
                Case Else
                    Return Failure("STANDIN: QHRE.PROSET.GENERAL 08.02 status " & request.Status & " not supported")
            End Select
            Return Done()
        End Function
#End Region

    End Class

End Namespace
