' Stands in for the vendor's application server: district authorized positions (DAP, D_DIST_POSITION) and
' position-control positions (DAPN, D_PC_POSITION with its D_PC_POS_REQ requirements), their account lines and
' function allocations, position numbering, duplicate and account-line checks, copies of positions, employees of
' a position, organisation levels, and the GL account-class and pseudo-code checks the position forms make.
' Not the vendor's code; it computes its answers from the records the program stored.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>Children of a position, stored under the position's key (district|year|Di2 yr2 pos6): its
        ''' account lines (82-character lines as the forms send them; one table for DAP and DAPN, as 12.11 is one
        ''' lookup), DAPN requirements and DAPN function allocations.</summary>
        Private Const POSITION_ACCOUNTS As String = "DAP-ACCT"
#Region "Job functions (DAPN allocations)"
        ''' <summary>HRPXMN 04.19: Dist3 func4 (blank = all); the district's job functions (JOB_FUNCTION), held by the
        ''' site under JOB-FUNCTIONS (body = the record), by function code.</summary>
        Private Function JobFunctions(data As String) As List(Of ServerReply)
            Dim dist As Integer = CInt(Val(Part(data, 1, 3)))
            Dim func As String = Part(data, 4, 4).Trim
            Return Rows(_store.Records(JOB_FUNCTIONS).Values.Select(Function(r) r.Body) _
                .Where(Function(b) CInt(Val(Left(b, 3))) = dist AndAlso (func = "" OrElse Mid(b, 4, 4).Trim = func)) _
                .OrderBy(Function(b) Mid(b, 4, 4), StringComparer.Ordinal).ToList())
        End Function
#End Region

        Private Const JOB_FUNCTIONS As String = "JOB-FUNCTIONS"
        Private Const POSITION_REQUIREMENTS As String = "DAPN-REQ"
        Private Const POSITION_ALLOCATIONS As String = "DAPN-ALLOC"
        Private Const ACCOUNT_LINE As Integer = 82

        Private ReadOnly Property DataType As String
            Get
                Return StandInStore.Value(_store.Session, "ServerDataType")
            End Get
        End Property

        ''' <summary>A request whose data starts with a DAP/DAPN key: "DAP "/"DAPN" + Di2 yr2 Di2 yr2 pos6.</summary>
        Private Shared Function IsPositionRequest(data As String) As Boolean
            Return data.Length >= 18 AndAlso (Left(data, 4) = "DAP " OrElse Left(data, 4) = "DAPN")
        End Function

        Private Shared Function PositionRecordName(mfid As String) As String
            Return If(mfid.Trim = "DAP", "D-DIST-POSITION", "D-PC-POSITION")
        End Function

        Private Function PositionSize(mfid As String) As Integer
            If mfid.Trim = "DAP" Then Return Databases.PERPAY.D_DIST_POSITION.GetSize(DataType)
            Return Databases.PERPAY.D_PC_POSITION.GetSize(DataType)
        End Function

        Private Shared Function ChildIdentity(dist As String, fy As String, position As String) As String
            Return dist & "|" & fy & "|" & dist & fy & position
        End Function

        ''' <summary>The stored positions of a masterfile in a district and year, by position number.</summary>
        Private Function Positions(mfid As String, dist As String, fy As String) As SortedDictionary(Of String, MasterfileRecord)
            Dim result As New SortedDictionary(Of String, MasterfileRecord)(StringComparer.Ordinal)
            For Each r In _store.Records(mfid.Trim).Values
                If r.Dist = dist AndAlso r.FY = fy Then result(Right(r.Key, 6)) = r
            Next
            Return result
        End Function

        ''' <summary>Puts a position record (and its key) under a new district, year and number.</summary>
        Private Shared Function Renumbered(record As String, dist As String, fy As String, position As String) As String
            Return CInt(dist).ToString("000") & CInt(fy).ToString("0000") & position & Mid(record, 14)
        End Function

        Private Sub SaveChild(store As String, identity As String, body As String)
            Dim p() As String = identity.Split("|"c)
            If body.Trim = "" Then
                _store.Records(store).Remove(identity)
            Else
                _store.Records(store)(identity) = New MasterfileRecord With {.Dist = p(0), .FY = p(1), .Key = p(2), .Body = body}
            End If
            _store.SaveRecords(store)
        End Sub

        Private Function Child(store As String, identity As String) As String
            Dim r As MasterfileRecord = Nothing
            If _store.Records(store).TryGetValue(identity, r) Then Return r.Body
            Return ""
        End Function

#Region "05.01-05.06 with a position key"
        ''' <summary>05.01 get, 05.02 update, 05.03 delete, 05.04 add, 05.06 copy of a DAP/DAPN position. Status 01
        ''' carries the position (DAPN: followed by its requirements record), status 02 the account lines.</summary>
        Private Function PositionCommand(request As ServerRequest, command As String) As List(Of ServerReply)
            Dim data As String = request.Data
            Dim mfid As String = Left(data, 4).Trim
            If command.EndsWith("05.06") Then Return CopyPosition(data)
            Dim dist As String = Part(data, 9, 2)
            Dim fy As String = Part(data, 11, 2)
            Dim position As String = Part(data, 13, 6)
            Dim identity As String = ChildIdentity(dist, fy, position)
            Dim stored As Dictionary(Of String, MasterfileRecord) = _store.Records(mfid)
            Dim found As MasterfileRecord = Nothing
            stored.TryGetValue(identity, found)
            Dim body As String = If(data.Length > 38, data.Substring(38), "")

            Select Case command.Substring(command.Length - 5)
                Case "05.01"
                    If found Is Nothing Then Return NotFound(mfid, dist & fy & position)
                    Dim record As String = found.Body.Substring(10)
                    Return New List(Of ServerReply) From {Message("01", "", record.Length, 1), Message("02", record, record.Length, 1), Message("03", "", record.Length, 1)}
                Case "05.03"
                    If found Is Nothing Then Return NotFound(mfid, dist & fy & position)
                    stored.Remove(identity)
                    _store.SaveRecords(mfid)
                    SaveChild(POSITION_ACCOUNTS, identity, "")
                    If mfid = "DAPN" Then SaveChild(POSITION_REQUIREMENTS, identity, "") : SaveChild(POSITION_ALLOCATIONS, identity, "")
                    Return Messages(PositionRecordName(mfid) & " DELETED KEY:" & dist & fy & position)
                Case "05.02", "05.04"
                    Dim adding As Boolean = command.EndsWith("05.04")
                    If request.Status = "02" Then
                        ' Account lines of a position already stored.
                        If found Is Nothing Then Return NotFound(mfid, dist & fy & position)
                        Dim lines As New StringBuilder
                        For start As Integer = 0 To body.Length - ACCOUNT_LINE Step ACCOUNT_LINE
                            If body.Substring(start, ACCOUNT_LINE).Trim <> "" Then lines.Append(body.Substring(start, ACCOUNT_LINE))
                        Next
                        SaveChild(POSITION_ACCOUNTS, identity, lines.ToString)
                        Return Done()
                    End If
                    Dim size As Integer = PositionSize(mfid)
                    Dim record As String = Left(body.PadRight(size), size)
                    Dim requirements As String = ""
                    If mfid = "DAPN" Then requirements = Mid(body.PadRight(size + 193), size + 1, Databases.PERPAY.D_PC_POS_REQ.GetSize(DataType))
                    If adding AndAlso position.Trim = "" Then
                        If Not NumbersPositions(dist, fy) Then Return Failure("A POSITION NUMBER MUST BE ENTERED, DISTRICT " & dist & " DOES NOT NUMBER POSITIONS FOR " & fy)
                        Dim taken As SortedDictionary(Of String, MasterfileRecord) = Positions(mfid, dist, fy)
                        position = ((If(taken.Count = 0, 0, CInt(taken.Keys.Last))) + 1).ToString("000000")
                        identity = ChildIdentity(dist, fy, position)
                    ElseIf adding AndAlso found IsNot Nothing Then
                        Return Failure(PositionRecordName(mfid) & " " & position & " ALREADY ON FILE FOR " & dist & fy)
                    ElseIf Not adding AndAlso found Is Nothing Then
                        Return NotFound(mfid, dist & fy & position)
                    ElseIf Not IsNumeric(position) Then
                        Return Failure("INVALID POSITION NUMBER " & position)
                    End If
                    stored(identity) = New MasterfileRecord With {.Dist = dist, .FY = fy, .Key = dist & fy & position,
                        .Body = dist & fy & position & Renumbered(record, dist, fy, position)}
                    _store.SaveRecords(mfid)
                    Dim outcome As String = If(adding, " ADDED KEY:", " UPDATED KEY:") & dist & fy & position
                    If mfid <> "DAPN" Then Return Messages(PositionRecordName(mfid) & outcome)
                    ' RefDi RefYear Position start the requirements record.
                    SaveChild(POSITION_REQUIREMENTS, identity, dist & fy & position & Mid(requirements, 11))
                    Return Messages(PositionRecordName(mfid) & outcome, "D-PC-POS-REQ" & outcome)
            End Select
            Return Failure("STANDIN: " & command & " not supported for " & mfid)
        End Function

        ''' <summary>01, one 02 per text, 03.</summary>
        Private Shared Function Messages(ParamArray texts() As String) As List(Of ServerReply)
            Dim replies As New List(Of ServerReply) From {Message("01", "")}
            For Each t In texts
                replies.Add(Message("02", t, t.Length, 1))
            Next
            replies.Add(Message("03", ""))
            Return replies
        End Function

        ''' <summary>05.06 copy of one position: MFID4 Di2 FY2 blank30 Dist3 YearFrom4 PosFrom6 YearTo4 PosTo6 and
        ''' the flags copy description (name, abbreviation), requirements, accounts (Y/N). A blank PosTo takes the next
        ''' number of YearTo when the district numbers the positions of YearFrom (the year the copy form asks the odometer
        ''' about, 12.29, before it offers *AUTO*) or of YearTo. 03 with the new number (6) + message.</summary>
        Private Function CopyPosition(data As String) As List(Of ServerReply)
            Dim mfid As String = Left(data, 4).Trim
            Dim dist As String = Right(Part(data, 39, 3), 2)
            Dim fromFy As String = Right(Part(data, 42, 4), 2)
            Dim fromPos As String = Part(data, 46, 6)
            Dim toFy As String = Right(Part(data, 52, 4), 2)
            Dim toPos As String = Part(data, 56, 6)
            Dim copyDescription As Boolean = Part(data, 62, 1) = "Y"
            Dim copyRequirements As Boolean = Part(data, 63, 1) = "Y"
            Dim copyAccounts As Boolean = Part(data, 64, 1) = "Y"
            Dim source As MasterfileRecord = Nothing
            If Not _store.Records(mfid).TryGetValue(ChildIdentity(dist, fromFy, fromPos), source) Then
                Return Failure("POSITION " & fromPos & " NOT ON FILE FOR " & dist & fromFy)
            End If
            If toPos.Trim = "" Then
                If Not NumbersPositions(dist, fromFy) AndAlso Not NumbersPositions(dist, toFy) Then Return Failure("A POSITION NUMBER TO COPY TO MUST BE ENTERED FOR " & dist & toFy)
                Dim taken As SortedDictionary(Of String, MasterfileRecord) = Positions(mfid, dist, toFy)
                toPos = ((If(taken.Count = 0, 0, CInt(taken.Keys.Last))) + 1).ToString("000000")
            ElseIf Not IsNumeric(toPos) Then
                Return Failure("INVALID POSITION NUMBER " & toPos)
            End If
            Dim identity As String = ChildIdentity(dist, toFy, toPos)
            If _store.Records(mfid).ContainsKey(identity) Then Return Failure("POSITION " & toPos & " ALREADY ON FILE FOR " & dist & toFy)

            ' RefDi RefYear (p14-17) name the new position, RefDiFm RefYearFm CodeFm (p18-27) the one it came from.
            Dim record As String = Renumbered(source.Body.Substring(10), dist, toFy, toPos)
            record = Left(record, 13) & dist & toFy & dist & fromFy & fromPos & record.Substring(27)
            If Not copyDescription Then record = Left(record, 27) & Space(38) & record.Substring(65)
            ' DAP keeps the requirements in the position record (ReqCr .. ReqExpYears, p353-514).
            If mfid = "DAP" AndAlso Not copyRequirements Then record = Left(record, 352) & Space(162) & record.Substring(514)
            _store.Records(mfid)(identity) = New MasterfileRecord With {.Dist = dist, .FY = toFy, .Key = dist & toFy & toPos, .Body = dist & toFy & toPos & record}
            _store.SaveRecords(mfid)
            Dim fromIdentity As String = ChildIdentity(dist, fromFy, fromPos)
            If copyAccounts Then SaveChild(POSITION_ACCOUNTS, identity, Child(POSITION_ACCOUNTS, fromIdentity))
            If mfid = "DAPN" AndAlso copyRequirements Then
                Dim requirements As String = Child(POSITION_REQUIREMENTS, fromIdentity)
                If requirements <> "" Then SaveChild(POSITION_REQUIREMENTS, identity, dist & toFy & toPos & CInt(dist).ToString("000") & CInt(toFy).ToString("0000") & requirements.Substring(17))
            End If
            Dim result As String = toPos & "POSITION " & fromPos & " OF " & fromFy & " COPIED TO " & toPos & " OF " & toFy
            Return New List(Of ServerReply) From {Message("01", "", result.Length, 1), Message("02", result, result.Length, 1), Message("03", "", result.Length, 1)}
        End Function

        ''' <summary>Whether the district numbers the positions of a year itself: session value
        ''' PositionNumbering = Di2 yr2 entries separated by commas.</summary>
        Private Function NumbersPositions(dist As String, fy As String) As Boolean
            Return StandInStore.Value(_store.Session, "PositionNumbering").Split(","c).Any(Function(x) x.Trim = dist & fy)
        End Function

        ''' <summary>12.29: Dist3 yr4 "DP"; 03 when the district numbers its positions, else 04.</summary>
        Private Function PositionNumbering(data As String) As List(Of ServerReply)
            If NumbersPositions(Right(Part(data, 1, 3), 2), Right(Part(data, 4, 4), 2)) Then Return Done()
            Return Failure("POSITIONS ARE NUMBERED BY THE USER")
        End Function

        ''' <summary>13.05: Dist3 yr4 "DS" (DAP) or "DP" (DAPN) + pos6; 04 when that position is on file.</summary>
        Private Function DuplicatePosition(data As String) As List(Of ServerReply)
            Dim dist As String = Right(Part(data, 1, 3), 2)
            Dim fy As String = Right(Part(data, 4, 4), 2)
            Dim mfid As String = If(Part(data, 8, 2) = "DS", "DAP", "DAPN")
            If _store.Records(mfid).ContainsKey(ChildIdentity(dist, fy, Part(data, 10, 6))) Then Return Failure("DUPLICATE POSITION " & Part(data, 10, 6))
            Return Done()
        End Function
#End Region

#Region "Lookups over positions"
        ''' <summary>12.22 (DAP) / 12.15 (DAPN): Dist3 yr4 [pos6]; the position records in number order.</summary>
        Private Function PositionList(mfid As String, data As String) As List(Of ServerReply)
            Dim dist As String = Right(Part(data, 1, 3), 2)
            Dim fy As String = Right(Part(data, 4, 4), 2)
            Dim position As String = Part(data, 8, 6).Trim
            Dim found As New List(Of String)
            For Each p In Positions(mfid, dist, fy)
                If position = "" OrElse p.Key = position Then found.Add(p.Value.Body.Substring(10))
            Next
            Return Rows(found, PositionSize(mfid))
        End Function

        ''' <summary>12.11: Di2 yr2 pos6; the position's account lines as D_POSITION_ACCT (key + line).</summary>
        Private Function PositionAccounts(data As String) As List(Of ServerReply)
            Dim key As String = Part(data, 1, 10)
            Dim lines As String = Child(POSITION_ACCOUNTS, ChildIdentity(Left(key, 2), Mid(key, 3, 2), Mid(key, 5, 6)))
            Dim found As New List(Of String)
            For start As Integer = 0 To lines.Length - ACCOUNT_LINE Step ACCOUNT_LINE
                found.Add(key & lines.Substring(start, ACCOUNT_LINE))
            Next
            Return Rows(found, 10 + ACCOUNT_LINE)
        End Function

        ''' <summary>12.10: Di2 yr2 pos6; the DAPN position's requirements (D_PC_POS_REQ).</summary>
        Private Function PositionRequirements(data As String) As List(Of ServerReply)
            Dim key As String = Part(data, 1, 10)
            Dim record As String = Child(POSITION_REQUIREMENTS, ChildIdentity(Left(key, 2), Mid(key, 3, 2), Mid(key, 5, 6)))
            Return Rows(If(record = "", New List(Of String), New List(Of String) From {record}), Databases.PERPAY.D_PC_POS_REQ.GetSize(DataType))
        End Function
#End Region

#Region "Account lines"
        ''' <summary>The GL district record (account structure) of a district and year, or Nothing.</summary>
        Private Function GlDistrict(dist As String, fy As String) As Databases.GLDSYS.DISTRICT
            For Each record In _store.XdsTable("GLDSYS.DISTRICT")
                Dim d As Databases.GLDSYS.DISTRICT = Databases.GLDSYS.DISTRICT.FromString(record, DataType)
                If d.No = dist AndAlso d.YrNo = fy Then Return d
            Next
            Return Nothing
        End Function

        ''' <summary>Checks an unformatted account class against the district's account structure: its length and
        ''' the type of each field. Gives the 1-based number of the first bad field, 0 when it fits, -1 when the
        ''' length is wrong.</summary>
        Private Shared Function BadAccountField(d As Databases.GLDSYS.DISTRICT, account As String) As Integer
            If account.Length <> d.AcctclassLen Then Return -1
            For i As Integer = 0 To d.AcNoFields - 1
                Dim value As String = Mid(account, d.AcFieldStart(i), d.AcFieldLen(i))
                If value.Length <> d.AcFieldLen(i) OrElse value.Trim = "" Then Return i + 1
                If UCase(d.AcFieldType(i)) <> "A" AndAlso Not value.All(Function(c) Char.IsDigit(c)) Then Return i + 1
            Next
            Return 0
        End Function

        ''' <summary>13.07: Dist3 yr4 pos6 count2, at p51 count × 82-character lines (percent 5, account class 60,
        ''' work-location flag, start and end CCYYMMDD). 03 when every account class fits the district's account
        ''' structure, the dates are in order and the percents add up to 100; else 04 with the reason.</summary>
        Private Function ValidateAccountLines(data As String) As List(Of ServerReply)
            Dim dist As String = Right(Part(data, 1, 3), 2)
            Dim fy As String = Right(Part(data, 4, 4), 2)
            Dim count As Integer = CInt(Val(Part(data, 14, 2)))
            Dim d As Databases.GLDSYS.DISTRICT = GlDistrict(dist, fy)
            If d Is Nothing Then Return Failure("NO GL DISTRICT RECORD FOR DISTRICT " & dist & " YEAR " & fy)
            Dim total As Integer = 0
            For i As Integer = 1 To count
                Dim line As String = Part(data, 51 + (i - 1) * ACCOUNT_LINE, ACCOUNT_LINE)
                Dim account As String = Mid(line, 6, 60).Trim
                Dim bad As Integer = BadAccountField(d, account)
                If bad = -1 Then Return Failure("ACCOUNT LINE " & i & ": ACCOUNT CLASS " & account & " MUST HAVE " & d.AcctclassLen & " CHARACTERS")
                If bad > 0 Then Return Failure("ACCOUNT LINE " & i & ": INVALID " & d.AcFieldId(bad - 1).Trim & " IN ACCOUNT CLASS " & account)
                If Not IsNumeric(Left(line, 5)) Then Return Failure("ACCOUNT LINE " & i & ": INVALID PERCENT")
                Dim start As String = Mid(line, 67, 8).Trim
                Dim finish As String = Mid(line, 75, 8).Trim
                If start <> "" AndAlso finish <> "" AndAlso String.CompareOrdinal(start, finish) > 0 Then Return Failure("ACCOUNT LINE " & i & ": END DATE BEFORE START DATE")
                total += CInt(Left(line, 5))
            Next
            If count > 0 AndAlso total <> 10000 Then Return Failure("ACCOUNT PERCENTS TOTAL " & (total / 100).ToString("0.00", CultureInfo.InvariantCulture) & ", NOT 100.00")
            Return Done()
        End Function

        ''' <summary>GLD 18.02 (GL socket): Di2 yr2 + unformatted account class (status 01) or pseudo-code (status
        ''' 02). 03 info: field error number 9, account status 11 (0 valid, -1 not on file, -3 pseudo-code not
        ''' defined, -4 no such field value), account class 46.</summary>
        Private Function CheckAccountClass(request As ServerRequest) As List(Of ServerReply)
            Dim data As String = request.Data
            Dim account As String = Mid(data, 5).Trim
            Dim field As Integer = 0
            Dim status As Integer = 0
            If request.Status = "02" Then
                account = PseudoCodeAccount(Left(data, 4), account)
                If account = "" Then status = -3
            Else
                Dim d As Databases.GLDSYS.DISTRICT = GlDistrict(Left(data, 2), Mid(data, 3, 2))
                If d Is Nothing Then
                    status = -1
                Else
                    field = BadAccountField(d, account)
                    If field = -1 Then status = -1 : field = 0
                    If field > 0 Then status = -4
                End If
            End If
            ' One message: the program reads every 18.02 message it gets as this answer.
            Dim info As String = field.ToString("000000000") & status.ToString("00000000000;-0000000000") & account.PadRight(46)
            Return New List(Of ServerReply) From {Message("03", info, info.Length, 1)}
        End Function

        ''' <summary>The account class a GL pseudo-code stands for (stored under GL-PSEUDO: Di2 yy code12 → body =
        ''' account class), or "".</summary>
        Private Function PseudoCodeAccount(distYear As String, code As String) As String
            Return Child("GL-PSEUDO", Left(distYear, 2) & "|" & Mid(distYear, 3, 2) & "|" & code.Trim)
        End Function

        ''' <summary>GLD 18.03 (GL socket): Di2 yy pseudo-code12; status 00 with the account class after the request
        ''' (from p25, p28 for QDBI), 04 when the pseudo-code is not defined.</summary>
        Private Function ResolvePseudoCode(data As String) As List(Of ServerReply)
            Dim account As String = PseudoCodeAccount(Left(data, 4), Mid(data, 5, 12))
            If account = "" Then Return Failure("PSEUDO-CODE " & Mid(data, 5, 12).Trim & " NOT DEFINED")
            Dim info As String = Left(data, 16).PadRight(If(DataType = "QDBI", 27, 24)) & account
            Return New List(Of ServerReply) From {Message("01", ""), Message("00", info, info.Length, 1)}
        End Function
#End Region

#Region "Reference lists of the position forms"
        ''' <summary>Code, name and abbreviation of the records of a simple masterfile in a district, by code.</summary>
        Private Function CodeList(mfid As String, dist As String) As List(Of String())
            Dim def As MasterfileDefinition = Definition(mfid)
            Dim result As New List(Of String())
            For Each r In _store.Records(mfid).Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                If Not r.Key.StartsWith(dist) Then Continue For
                Dim block As String = r.Body.PadRight(SIMPLE_RECORD_SIZE)
                result.Add(New String() {Mid(r.Key.PadRight(def.KeyLength), def.CodeBegin, def.CodeLength), block.Substring(30, 30), block.Substring(60, 8)})
            Next
            Return result
        End Function

        ''' <summary>12.09: Dist3 + type2; the experience levels (EX) as M_EXP_TYPE (Dist3 code2 name30).</summary>
        Private Function ExperienceTypes(data As String) As List(Of ServerReply)
            Dim dist As String = Part(data, 1, 3)
            Return Rows(CodeList("EX", Right(dist, 2)).Where(Function(c) Part(data, 4, 2).Trim = "" OrElse c(0) = Part(data, 4, 2)) _
                        .Select(Function(c) dist & c(0) & c(1)).ToList(), 35)
        End Function

        ''' <summary>HRPXMN 04.03: Dist2; the tests (TM): code4 name30 abbreviation8 description50.</summary>
        Private Function TestCodes(data As String) As List(Of ServerReply)
            Return Rows(CodeList("TM", Part(data, 1, 2)).Select(Function(c) c(0) & c(1) & c(2) & c(1).PadRight(50)).ToList(), 92)
        End Function
#End Region

#Region "Organisation levels"
        ''' <summary>12.16: Dist3 + location4; the organisation level (LO, M_ORG_LEVEL: Di2 + five 4-character level
        ''' codes + name) whose lowest level is the location: 02 with district, location, the level name at p8-20 and
        ''' the level codes at p21-40. No 02 when the location is under no level.</summary>
        Private Function LocationOrgLevel(data As String) As List(Of ServerReply)
            Dim dist As String = Right(Part(data, 1, 3), 2)
            Dim location As String = Part(data, 4, 4)
            For Each r In _store.Records("LO").Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim levels As String = Mid(r.Body, 3, 20).PadRight(20)
                Dim lowest As String = Enumerable.Range(0, 5).Select(Function(i) levels.Substring(i * 4, 4)).LastOrDefault(Function(c) c.Trim <> "")
                If Left(r.Body, 2) = dist AndAlso lowest = location Then
                    Dim info As String = Part(data, 1, 7) & Left(Mid(r.Body, 23, 30), 13) & levels
                    Return New List(Of ServerReply) From {Message("01", "", info.Length, 1), Message("02", info, info.Length, 1), Message("03", "", info.Length, 1)}
                End If
            Next
            Return Done()
        End Function
#End Region

#Region "Function allocations (DAPN)"
        ''' <summary>Position key of an allocation request: Dist3 (as "001" or "01 ") yr4 pos6.</summary>
        Private Shared Function AllocationIdentity(data As String) As String
            Dim dist As String = CInt(Part(data, 1, 3).Trim).ToString("00")
            Dim fy As String = Right(Part(data, 4, 4), 2)
            Return ChildIdentity(dist, fy, Part(data, 8, 6))
        End Function

        ''' <summary>HRPXMN 04.18: Dist3 yr4 pos6; the position's function allocations (PC_POS_ALLOCATION).</summary>
        Private Function PositionAllocations(data As String) As List(Of ServerReply)
            Dim size As Integer = Databases.PERPAY.PC_POS_ALLOCATION.GetSize(DataType)
            Dim records As String = Child(POSITION_ALLOCATIONS, AllocationIdentity(data))
            Return Rows(Enumerable.Range(0, records.Length \ size).Select(Function(i) records.Substring(i * size, size)).ToList(), size)
        End Function

        ''' <summary>HRPXMN 05.18: Dist3 yr4 pos6 count3 + 20 spaces + count PC_POS_ALLOCATION records; they replace the
        ''' position's allocations. 04 when the DAPN position is not on file.</summary>
        Private Function SavePositionAllocations(data As String) As List(Of ServerReply)
            Dim identity As String = AllocationIdentity(data)
            If Not _store.Records("DAPN").ContainsKey(identity) Then Return Failure("POSITION " & Part(data, 8, 6) & " NOT ON FILE")
            Dim size As Integer = Databases.PERPAY.PC_POS_ALLOCATION.GetSize(DataType)
            Dim count As Integer = CInt(Val(Part(data, 14, 3)))
            SaveChild(POSITION_ALLOCATIONS, identity, Part(data, 37, count * size))
            Return Messages(count & " PC-POS-ALLOCATION RECORDS SAVED FOR POSITION " & Part(data, 8, 6))
        End Function
#End Region

#Region "Salary placement (PCTSUB 12.01, HRPPMN 04.15)"
        ''' <summary>PCTSUB 12.01: Di2 FY2 mode1 (1 = salary schedules SS, 2 = position-control schedules SSN); one
        ''' 89-character row per schedule-model header: Di2 yr2 sched2 model2 name30 type1.</summary>
        Private Function SalarySchedules(data As String) As List(Of ServerReply)
            Dim mfid As String = If(Part(data, 5, 1) = "2", "SSN", "SS")
            Dim found As New List(Of String)
            For Each r In ScheduleRecords(mfid, "H", Part(data, 1, 4), {2, 2})
                If mfid = "SS" Then
                    found.Add(Left(r.Body.PadRight(38), 38) & " ")
                Else
                    Dim s As Databases.PERPAY.D_PC_SCHEDULE = Databases.PERPAY.D_PC_SCHEDULE.FromString(r.Body, DataType)
                    found.Add(Left(r.Body, 8) & Left(s.Name & Space(30), 30) & Left(s.Kind & " ", 1))
                End If
            Next
            Return Rows(found, 89)
        End Function

        ''' <summary>HRPPMN 04.15: Di2 yr2 sched2 model2 (p51 E/P); the schedule-model header as D_PC_SCHEDULE: the
        ''' SSN header, else the SS header made one (steps 1 to its number of steps).</summary>
        Private Function SingleSalarySchedule(data As String) As List(Of ServerReply)
            Dim size As Integer = Databases.PERPAY.D_PC_SCHEDULE.GetSize(DataType)
            Dim r As MasterfileRecord = ScheduleRecords("SSN", "H", Part(data, 1, 8), {2, 2, 2, 2}).FirstOrDefault()
            If r IsNot Nothing Then Return Rows(New List(Of String) From {Left(r.Body.PadRight(size), size)}, size)
            r = ScheduleRecords("SS", "H", Part(data, 1, 8), {2, 2, 2, 2}).FirstOrDefault()
            If r Is Nothing Then Return Rows(New List(Of String), size)
            Dim ss As Databases.PERPAY.D_SCHEDULE = Databases.PERPAY.D_SCHEDULE.FromString(r.Body, DataType)
            Dim result As Databases.PERPAY.D_PC_SCHEDULE = Databases.PERPAY.D_PC_SCHEDULE.FromString(Part(data, 1, 8), DataType)
            result.BegStep = "01"
            result.MaxStep = ss.SsSteps.ToString("00")
            result.Name = ss.SsName
            Return Rows(New List(Of String) From {result.AsString(DataType)}, size)
        End Function
#End Region

    End Class

End Namespace
