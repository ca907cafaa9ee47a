' Stands in for the vendor's application server: the salary-schedule requests of the original (SS) and the
' position-control (SSN) schedules -- lists, range/step/cell lookups, step calculation, cascading deletes, the
' 05.06 copy between years, bargaining units and schedules, the placement lookups (HRPPMN 08.03/08.04) and the
' lookups of the SSN header -- all computed from the stored records. Not the vendor's code.
'
' SS/SSN records are stored under MFKey Di2 FY2 Sched2 Model2, then nothing (the schedule-model header),
' "  " + Range4 (a range: D_SCHED_MATRIX / D_PC_RANGE_DEF) or "CV" + Range4 + Step2 + Iteration2 (an SSN cell,
' D_PC_CELL_VALUE). Every body starts with Di2 FY2 Sched2 Model2 as well.

Imports TELTANORSystem.Databases.PERPAY

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        Private Const SCHEDULE_PREFIX As Integer = 8

        ''' <summary>One line of a 05.06 copy: source and target year, schedule and model ("**" = every one) and
        ''' the projection (dollars, or percent when Percent).</summary>
        Private Class ScheduleCopyLine
            Public Row As Integer
            Public FromFY, FromSched, FromModel, ToFY, ToSched, ToModel As String
            Public Amount As Double
            Public Percent As Boolean
        End Class

        Private Shared Function IsScheduleFile(mfid As String) As Boolean
            Return mfid.Trim = "SS" OrElse mfid.Trim = "SSN"
        End Function

        ''' <summary>"H" schedule-model header, "R" range, "C" SSN cell, by the stored key.</summary>
        Private Shared Function ScheduleKind(key As String) As String
            If key.Length <= SCHEDULE_PREFIX Then Return "H"
            Return If(Mid(key, SCHEDULE_PREFIX + 1, 2) = "CV", "C", "R")
        End Function

        ''' <summary>A blank request field matches every value; the others must equal the body's field.</summary>
        Private Shared Function FieldsMatch(body As String, request As String, widths As Integer()) As Boolean
            Dim start As Integer = 1
            For Each w In widths
                Dim wanted As String = Part(request, start, w).Trim
                If wanted <> "" AndAlso Part(body, start, w).Trim <> wanted Then Return False
                start += w
            Next
            Return True
        End Function

        Private Function ScheduleRecords(mfid As String, kind As String, request As String, widths As Integer()) As List(Of MasterfileRecord)
            Return _store.Records(mfid).Values.Where(Function(r) ScheduleKind(r.Key) = kind AndAlso FieldsMatch(r.Body, request, widths)) _
                .OrderBy(Function(r) r.Key, StringComparer.Ordinal).ToList()
        End Function

        ''' <summary>12.24 / 05.02 with a 12-character body (SS ranges), 12.07 (SSN ranges), 12.30 (SSN cells).</summary>
        Private Function ScheduleScan(mfid As String, kind As String, request As String, widths As Integer(), size As Integer) As List(Of ServerReply)
            Return Rows(ScheduleRecords(mfid, kind, request, widths).Select(Function(r) Left(r.Body.PadRight(size), size)).ToList(), size)
        End Function

        ''' <summary>12.24 and 05.02 with a 12-character body: Di2 FY2 Sched2 Model2 Range4 -- SS ranges (D_SCHED_MATRIX).</summary>
        Private Function ScheduleMatrices(data As String) As List(Of ServerReply)
            Return ScheduleScan("SS", "R", data, {2, 2, 2, 2, 4}, D_SCHED_MATRIX.GetSize(DataType))
        End Function

        ''' <summary>12.07: Di2 FY2 Sched2 Model2 Range4 -- SSN ranges (D_PC_RANGE_DEF).</summary>
        Private Function RangeDefinitions(data As String) As List(Of ServerReply)
            Return ScheduleScan("SSN", "R", data, {2, 2, 2, 2, 4}, D_PC_RANGE_DEF.GetSize(DataType))
        End Function

        ''' <summary>12.30: Di2 FY2 Sched2 Model2 Iteration2 Range4 Step2 -- SSN cells (D_PC_CELL_VALUE).</summary>
        Private Function CellValues(data As String) As List(Of ServerReply)
            Return ScheduleScan("SSN", "C", data, {2, 2, 2, 2, 2, 4, 2}, D_PC_CELL_VALUE.GetSize(DataType))
        End Function

        ''' <summary>The generic masterfile commands that mean something else for SS/SSN: their 04.01 list, their 05.03
        ''' delete and a 05.02 with a 12-character body (CallForDSchedMatrix).</summary>
        Private Shared Function IsScheduleRequest(command As String, data As String) As Boolean
            Select Case command
                Case "HRE.HRMFMN2.GENERAL 04.01", "HRE.HRMFMN2.GENERAL 05.03" : Return IsScheduleFile(Left(data, 4))
                Case "HRE.HRMFMN2.GENERAL 05.02" : Return data.Length = 12
            End Select
            Return False
        End Function

        Private Function ScheduleCommand(request As ServerRequest, command As String) As List(Of ServerReply)
            Select Case command
                Case "HRE.HRMFMN2.GENERAL 04.01" : Return ScheduleList(request.Data)
                Case "HRE.HRMFMN2.GENERAL 05.03" : Return DeleteSchedule(request.Data)
            End Select
            Return ScheduleMatrices(request.Data)
        End Function

#Region "04.01 list and 05.03 delete"
        ''' <summary>04.01 of SS/SSN: the schedule-model headers of the district and year, each row Di FY, Code "SS-MM",
        ''' Name (frmBMPAMF reads the schedule at 6-7 and the name at 11-40); columns FY, Code, Name.</summary>
        Private Function ScheduleList(data As String) As List(Of ServerReply)
            Dim mfid As String = Part(data, 1, 4)
            Dim fy As String = Part(data, 7, 2)
            Dim nameFilter As String = Part(data, 9, 30).Trim
            Dim codeFilter As String = Part(data, 39, 20).Trim
            Dim fromFilter As String = Part(data, 59, 20).Trim
            Dim toFilter As String = Part(data, 79, 20).Trim
            Dim dataRows As New List(Of String)
            For Each r In _store.Records(mfid).Values.Where(Function(x) ScheduleKind(x.Key) = "H" AndAlso x.Dist = Part(data, 5, 2) AndAlso x.FY = fy).OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim code As String = Mid(r.Body, 5, 2) & "-" & Mid(r.Body, 7, 2)
                Dim name As String = If(mfid.Trim = "SS", D_SCHEDULE.FromString(r.Body, DataType).SsName, D_PC_SCHEDULE.FromString(r.Body, DataType).Name)
                If codeFilter <> "" AndAlso Not code.StartsWith(codeFilter) Then Continue For
                If fromFilter <> "" AndAlso String.CompareOrdinal(code, fromFilter) < 0 Then Continue For
                If toFilter <> "" AndAlso String.CompareOrdinal(code, toFilter) > 0 Then Continue For
                If nameFilter <> "" AndAlso Not If(name, "").StartsWith(nameFilter, StringComparison.OrdinalIgnoreCase) Then Continue For
                dataRows.Add("D" & Left(r.Body, 4) & code & If(name, "").PadRight(30))
            Next
            Dim all As New List(Of String) From {"K" & mfid & Part(data, 5, 2) & fy & dataRows.Count.ToString("000000"),
                Column(1, 3, 2, "X", "FY"), Column(2, 5, 5, "X", "Code"), Column(3, 10, 30, "X", "Name")}
            all.AddRange(dataRows)
            Return Rows(all)
        End Function

        ''' <summary>05.03 of SS/SSN: a deleted header takes its ranges and cells along, a deleted range its cells.</summary>
        Private Function DeleteSchedule(data As String) As List(Of ServerReply)
            Dim replies As List(Of ServerReply) = DeleteRecord(data)
            If replies.Last.Status <> "03" Then Return replies
            Dim mfid As String = Part(data, 1, 4)
            Dim key As String = Part(data, 9, 30).TrimEnd
            Dim dependent As String = If(ScheduleKind(key) = "H", key, Left(key, SCHEDULE_PREFIX) & "CV" & Mid(key, SCHEDULE_PREFIX + 3).PadRight(4))
            Dim records As Dictionary(Of String, MasterfileRecord) = _store.Records(mfid)
            For Each r In records.Values.Where(Function(x) x.Dist = Part(data, 5, 2) AndAlso x.FY = Part(data, 7, 2) AndAlso x.Key.StartsWith(dependent)).ToList()
                records.Remove(r.Identity)
            Next
            _store.SaveRecords(mfid)
            Return replies
        End Function

        ''' <summary>HRMFMNT 12.31: Di2 FY2 Sched2 Model2 -- deletes every range of the SS schedule-model.</summary>
        Private Function DeleteAllScheduleRanges(data As String) As List(Of ServerReply)
            Dim records As Dictionary(Of String, MasterfileRecord) = _store.Records("SS")
            Dim ranges As List(Of MasterfileRecord) = records.Values.Where(Function(r) r.Dist = Part(data, 1, 2) AndAlso r.FY = Part(data, 3, 2) AndAlso
                                                                              r.Key.StartsWith(Left(data, SCHEDULE_PREFIX)) AndAlso ScheduleKind(r.Key) = "R").ToList()
            If ranges.Count = 0 Then Return Failure("NO RANGES ON FILE FOR SALARY SCHEDULE " & Part(data, 5, 2) & "-" & Part(data, 7, 2))
            For Each r In ranges
                records.Remove(r.Identity)
            Next
            _store.SaveRecords("SS")
            Return Done(ranges.Count.ToString & " RANGES DELETED")
        End Function
#End Region

#Region "13.03/13.08 step amounts"
        ''' <summary>13.03/13.08: the 60 step amounts of a new range from the first step and the increase per step
        ''' (cents, or hundredths of a percent), then each step's percent over the previous one (x 1000000).</summary>
        Private Shared Function CalculateSteps(data As String) As List(Of ServerReply)
            Dim percent As Boolean = Part(data, 41, 1) = "P"
            Dim delta As Double = Val(Part(data, 42, 7)) / 100
            Dim amount As Double = Val(Part(data, 71, 11)) / 100
            Dim amounts As New StringBuilder
            Dim percents As New StringBuilder
            For i As Integer = 0 To 59
                Dim previous As Double = amount
                If i > 0 Then amount = Math.Round(If(percent, previous * (1 + delta / 100), previous + delta), 2, MidpointRounding.AwayFromZero)
                amounts.Append(CLng(Math.Round(amount * 100)).ToString("000000000000"))
                Dim increase As Double = If(i = 0 OrElse previous = 0, 0, (amount - previous) / previous * 100)
                percents.Append(CLng(Math.Round(increase * 1000000)).ToString("0000000000") & "00")
            Next
            Return Rows(New List(Of String) From {amounts.ToString & percents.ToString}, 1440)
        End Function
#End Region

#Region "05.06 copy"
        ''' <summary>05.06 (CopyScheduleCall): copies schedule-models with their ranges (and cells) to another year,
        ''' bargaining unit or schedule, projecting the amounts by a percent or a dollar amount. Rule A copies every
        ''' schedule of a year, rule B the schedules numbered as the bargaining unit (this stand-in's tie of a unit to
        ''' its schedules), rule S one schedule and model ("**" = every model). Action V only reports what a copy
        ''' would do; C copies, replacing target schedules on file. A line with nothing to copy fails the request
        ''' (50-character message, then one Y/N flag per line).</summary>
        Private Function CopySchedules(data As String) As List(Of ServerReply)
            Dim mfid As String = Part(data, 1, 4)
            Dim di As String = Part(data, 5, 2)
            Dim lines As New List(Of ScheduleCopyLine)
            Select Case Part(data, 9, 1)
                Case "A"
                    lines.Add(CopyLine(0, Part(data, 39, 4), "**", "**", Part(data, 43, 4), "**", "**", Part(data, 10, 8), Part(data, 18, 1)))
                Case "B"
                    For g As Integer = 0 To 9
                        Dim p As Integer = 39 + g * 21
                        If Part(data, p, 4).Trim <> "" Then lines.Add(CopyLine(g, Part(data, p, 4), Part(data, p + 4, 2), "**", Part(data, p + 6, 4), Part(data, p + 10, 2), "**", Part(data, p + 12, 8), Part(data, p + 20, 1)))
                    Next
                Case "S"
                    For g As Integer = 0 To 9
                        Dim p As Integer = 39 + g * 25
                        If Part(data, p, 4).Trim <> "" Then lines.Add(CopyLine(g, Part(data, p, 4), Part(data, p + 4, 2), Part(data, p + 6, 2), Part(data, p + 8, 4), Part(data, p + 12, 2), Part(data, p + 14, 2), Part(data, p + 16, 8), Part(data, p + 24, 1)))
                    Next
            End Select
            If lines.Count = 0 Then Return Failure("NOTHING SELECTED TO COPY".PadRight(50) & "NNNNNNNNNN")

            ' Every new record is made before anything is replaced, so a copy onto its own source works too.
            Dim records As Dictionary(Of String, MasterfileRecord) = _store.Records(mfid)
            Dim made As New List(Of MasterfileRecord)
            Dim targets As New List(Of String)
            Dim report As New List(Of String)
            Dim flags As Char() = "NNNNNNNNNN".ToCharArray
            For Each line In lines
                Dim headers As List(Of MasterfileRecord) = records.Values.Where(Function(r) ScheduleKind(r.Key) = "H" AndAlso r.Dist = di AndAlso r.FY = line.FromFY AndAlso
                    (line.FromSched = "**" OrElse Mid(r.Key, 5, 2) = line.FromSched) AndAlso (line.FromModel = "**" OrElse Mid(r.Key, 7, 2) = line.FromModel)) _
                    .OrderBy(Function(r) r.Key, StringComparer.Ordinal).ToList()
                If headers.Count = 0 Then flags(line.Row) = "Y"c
                For Each header In headers
                    Dim target As String = di & line.ToFY & If(line.ToSched = "**", Mid(header.Key, 5, 2), line.ToSched) & If(line.ToModel = "**", Mid(header.Key, 7, 2), line.ToModel)
                    Dim parts As List(Of MasterfileRecord) = records.Values.Where(Function(r) r.Dist = di AndAlso r.FY = line.FromFY AndAlso r.Key.StartsWith(header.Key)).ToList()
                    For Each r In parts
                        made.Add(New MasterfileRecord With {.Dist = di, .FY = line.ToFY, .Key = target & r.Key.Substring(SCHEDULE_PREFIX),
                                 .Body = target & Projected(mfid, ScheduleKind(r.Key), r.Body, line).Substring(SCHEDULE_PREFIX),
                                 .RecordSize = r.RecordSize, .NumberOfRecords = r.NumberOfRecords, .Parm4_2 = r.Parm4_2, .Parm4_3 = r.Parm4_3, .Parm6_2 = r.Parm6_2})
                    Next
                    targets.Add(target)
                    report.Add("COPY " & Mid(header.Key, 5, 2) & "-" & Mid(header.Key, 7, 2) & " (20" & line.FromFY & ") TO " & Mid(target, 5, 2) & "-" & Mid(target, 7, 2) &
                               " (20" & line.ToFY & "), " & parts.Where(Function(r) ScheduleKind(r.Key) = "R").Count & " RANGES" &
                               If(line.Amount = 0, "", ", +" & If(line.Percent, line.Amount.ToString("0.0000") & " %", "$" & line.Amount.ToString("0.00"))))
                    If records.ContainsKey(di & "|" & line.ToFY & "|" & target) Then report.Add(Mid(target, 5, 2) & "-" & Mid(target, 7, 2) & " (20" & line.ToFY & ") IS ON FILE AND WILL BE REPLACED")
                Next
            Next
            If Array.IndexOf(flags, "Y"c) >= 0 Then
                Return Failure(If(Part(data, 9, 1) = "A", "NO SALARY SCHEDULES ON FILE FOR 20" & lines(0).FromFY, "NO SALARY SCHEDULE ON FILE TO COPY").PadRight(50) & New String(flags))
            End If
            If Part(data, 19, 1) <> "C" Then Return Rows(report)

            For Each r In records.Values.Where(Function(x) targets.Any(Function(t) x.Dist & x.FY = Left(t, 4) AndAlso x.Key.StartsWith(t))).ToList()
                records.Remove(r.Identity)
            Next
            For Each r In made
                records(r.Identity) = r
            Next
            _store.SaveRecords(mfid)
            Return Rows(New List(Of String) From {targets.Count & " SALARY SCHEDULE(S) COPIED"})
        End Function

        Private Shared Function CopyLine(row As Integer, fromYear As String, fromSched As String, fromModel As String, toYear As String, toSched As String,
                                         toModel As String, amount As String, type As String) As ScheduleCopyLine
            Return New ScheduleCopyLine With {.Row = row, .FromFY = Right(fromYear.Trim, 2), .FromSched = fromSched, .FromModel = fromModel,
                .ToFY = Right(toYear.Trim, 2), .ToSched = toSched, .ToModel = toModel, .Percent = type = "P",
                .Amount = Val(amount.Trim) / If(type = "P", 10000, 100)}
        End Function

        ''' <summary>The body with its amounts (SS range steps, SSN cell amount) projected by the copy line.</summary>
        Private Function Projected(mfid As String, kind As String, body As String, line As ScheduleCopyLine) As String
            If line.Amount = 0 Then Return body
            Dim project As Func(Of Double, Double) = Function(a) If(a = 0, 0, Math.Round(If(line.Percent, a * (1 + line.Amount / 100), a + line.Amount), 2, MidpointRounding.AwayFromZero))
            If mfid.Trim = "SS" AndAlso kind = "R" Then
                Dim m As D_SCHED_MATRIX = D_SCHED_MATRIX.FromString(body, DataType)
                For i As Integer = 0 To m.SsStepAmount.Length - 1
                    m.SsStepAmount(i) = project(m.SsStepAmount(i))
                Next
                Return m.AsString(DataType)
            ElseIf kind = "C" Then
                Dim c As D_PC_CELL_VALUE = D_PC_CELL_VALUE.FromString(body, DataType)
                c.PcvAmount = project(c.PcvAmount)
                Return c.AsString(DataType)
            End If
            Return body
        End Function
#End Region

#Region "Placement (HRPPMN 08.03/08.04)"
        ''' <summary>The ranges of a schedule (any model, first by model then rank): SSN range definitions not
        ''' flagged deleted, else the SS ranges (mfid tells which). Item1 model, Item2 range, Item3 name, Item4
        ''' abbreviation.</summary>
        Private Function PlacementRangeList(di As String, fy As String, sched As String, ByRef mfid As String) As List(Of Tuple(Of String, String, String, String))
            Dim request As String = di & fy & sched
            mfid = "SSN"
            Dim result = ScheduleRecords("SSN", "R", request, {2, 2, 2}).Select(Function(r) D_PC_RANGE_DEF.FromString(r.Body, DataType)) _
                .Where(Function(d) d.PraDeletedFlag <> "Y").OrderBy(Function(d) d.PraModelNo).ThenBy(Function(d) d.PraRankOrder) _
                .Select(Function(d) Tuple.Create(d.PraModelNo, d.PraRange, d.PraName, d.PraAbbrev)).ToList()
            If result.Count = 0 Then
                mfid = "SS"
                result = ScheduleRecords("SS", "R", request, {2, 2, 2}).Select(Function(r) D_SCHED_MATRIX.FromString(r.Body, DataType)) _
                    .OrderBy(Function(m) m.SsModelNo).ThenBy(Function(m) m.RangeNo) _
                    .Select(Function(m) Tuple.Create(m.SsModelNo, m.SsRange, "", "")).ToList()
            End If
            Return result.GroupBy(Function(t) t.Item2.Trim).Select(Function(g) g.First).ToList()
        End Function

        ''' <summary>08.03: Di2 FY2 Sched2 Mode1 -- 50-character rows: range 4, name 30, abbreviation 8.</summary>
        Private Function PlacementRanges(data As String) As List(Of ServerReply)
            Return Rows(PlacementRangeList(Part(data, 1, 2), Part(data, 3, 2), Part(data, 5, 2), Nothing) _
                .Select(Function(t) t.Item2.PadRight(4) & Left(If(t.Item3, "").PadRight(30), 30) & Left(If(t.Item4, "").PadRight(8), 8) & Space(8)).ToList(), 50)
        End Function

        ''' <summary>08.04: Di2 FY2 Sched2 Range4 Step2 Mode1 -- one row: "Y"/"N" (the step is on file), the 60 step
        ''' amounts (14 each, blank where none) and 30 blanks.</summary>
        Private Function PlacementSteps(data As String) As List(Of ServerReply)
            Dim range As String = Part(data, 7, 4).Trim
            Dim stepNo As Integer = CInt(Val(Part(data, 11, 2)))
            Dim mfid As String = Nothing
            Dim found = PlacementRangeList(Part(data, 1, 2), Part(data, 3, 2), Part(data, 5, 2), mfid).FirstOrDefault(Function(t) t.Item2.Trim = range)
            Dim amounts(59) As String
            If found IsNot Nothing Then
                Dim request As String = Part(data, 1, 6) & found.Item1
                If mfid = "SSN" Then
                    For Each c In ScheduleRecords("SSN", "C", request & "01" & range.PadRight(4), {2, 2, 2, 2, 2, 4}).Select(Function(r) D_PC_CELL_VALUE.FromString(r.Body, DataType)).Where(Function(x) Val(x.PcvStep) >= 1 AndAlso Val(x.PcvStep) <= 60)
                        amounts(CInt(Val(c.PcvStep)) - 1) = c.PcvAmount.ToString("0.00", CultureInfo.InvariantCulture)
                    Next
                Else
                    Dim steps As Integer = ScheduleRecords("SS", "H", request, {2, 2, 2, 2}).Select(Function(r) D_SCHEDULE.FromString(r.Body, DataType).SsSteps).FirstOrDefault()
                    Dim m As D_SCHED_MATRIX = D_SCHED_MATRIX.FromString(ScheduleRecords("SS", "R", request & range.PadRight(4), {2, 2, 2, 2, 4})(0).Body, DataType)
                    For i As Integer = 0 To If(steps > 0 AndAlso steps <= 60, steps, 60) - 1
                        amounts(i) = m.SsStepAmount(i).ToString("0.00", CultureInfo.InvariantCulture)
                    Next
                End If
            End If
            Dim valid As Boolean = stepNo >= 1 AndAlso stepNo <= 60 AndAlso amounts(Math.Max(0, Math.Min(59, stepNo - 1))) IsNot Nothing
            Return Rows(New List(Of String) From {If(valid, "Y", "N") & String.Concat(amounts.Select(Function(a) If(a, "").PadLeft(14))) & Space(30)}, 871)
        End Function
#End Region

#Region "Lookups of the SSN header"
        ''' <summary>12.21: FY4 [PaySched6] -- the pay schedules (PS) of the year.</summary>
        Private Function PayCycles(data As String) As List(Of ServerReply)
            Dim size As Integer = M_PAY_SCHEDULE.GetSize(DataType)
            Dim code As String = Part(data, 5, 6).Trim
            Dim found As New List(Of String)
            For Each r In _store.Records("PS").Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim body As String = Left(r.Body.PadRight(size), size)
                Dim p As M_PAY_SCHEDULE = M_PAY_SCHEDULE.FromString(body, DataType)
                If Val(p.MpsYrNo) = Val(Part(data, 1, 4)) Mod 100 AndAlso (code = "" OrElse If(p.MpsPaySched, "").Trim = code) Then found.Add(body)
            Next
            Return Rows(found, size)
        End Function

        ''' <summary>HRPPMN 12.17: Di2 FY2 -- one 88-character header (Di, FY, calendar, name, 50 blanks) per work
        ''' calendar (WC) of the district and year.</summary>
        Private Function CalendarHeaders(data As String) As List(Of ServerReply)
            Dim found As New List(Of String)
            For Each r In _store.Records("WC").Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim c As D_CALENDAR = D_CALENDAR.FromString(r.Body, DataType)
                If c.Dist = Val(Part(data, 1, 2)) AndAlso Val(c.Year) Mod 100 = Val(Part(data, 3, 2)) Then
                    found.Add(Part(data, 1, 4) & Left(If(c.Calendar, "").PadRight(4), 4) & Left(If(c.Name, "").PadRight(30), 30) & Space(50))
                End If
            Next
            Return Rows(found, 88)
        End Function
#End Region

    End Class

End Namespace
