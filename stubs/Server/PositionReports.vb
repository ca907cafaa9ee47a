' Stands in for the vendor's application server: the list of a year's positions the copy form picks from
' (HR01/HRUTIL 12.01), the masterfile list of positions in the form the copy form reads it (04.01) and the
' organisation level the position report forms start from (11.03), computed from the stored positions and
' organisation levels. The reports themselves (06.01) are accepted, logged and numbered by Report in
' StandInServer.vb. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>The columns of the position list: ID, heading, start byte (0-based in the D row), length,
        ''' type, sort flag.</summary>
        Private Shared ReadOnly PositionInfoColumns As String()() = {
            New String() {"POSNO", "Position", "1", "6", "I", "Y"},
            New String() {"POSNAME", "Name", "7", "30", "X", "N"},
            New String() {"POSABBR", "Abbreviation", "37", "8", "X", "N"},
            New String() {"LOC", "Location", "45", "4", "I", "N"},
            New String() {"JOBCODE", "Job Code", "49", "6", "I", "N"}}
        Private Const POSITION_INFO_ROW As Integer = 55

        ''' <summary>HR01/HRUTIL 12.01: Dino3 FY4 mode2 (EA = DAPN, PO = DAP) version2 location4 jobcode6; the
        ''' positions of that district and year, filtered by location and job code when given. 02: a 200-character
        ''' header (H, output type, row length 4) with the 200-character column records after it, then one D row per
        ''' position (position, name, abbreviation, location, job code); 04 when there are none.</summary>
        Private Function PositionInfo(data As String) As List(Of ServerReply)
            Dim mfid As String = If(Part(data, 8, 2) = "EA", "DAPN", "DAP")
            Dim dist As String = Right(Part(data, 1, 3), 2)
            Dim fy As String = Right(Part(data, 4, 4), 2)
            Dim location As String = Part(data, 12, 4).Trim
            Dim jobCode As String = Part(data, 16, 6).Trim
            Dim found As New List(Of String)
            For Each p In Positions(mfid, dist, fy)
                ' The position record after the key: Code p8-13, Name p28-57, NameAbbr p58-65, JobCode p66-71,
                ' Location p76-79 (the same in D_DIST_POSITION and D_PC_POSITION).
                Dim record As String = p.Value.Body.Substring(10).PadRight(80)
                If location <> "" AndAlso Mid(record, 76, 4) <> location Then Continue For
                If jobCode <> "" AndAlso Mid(record, 66, 6) <> jobCode Then Continue For
                found.Add("D" & p.Key & Mid(record, 28, 38) & Mid(record, 76, 4) & Mid(record, 66, 6))
            Next
            If found.Count = 0 Then Return Failure("ERROR: NO " & mfid & " POSITIONS FOUND FOR DISTRICT " & dist & " YEAR " & Part(data, 4, 4))

            Dim header As New StringBuilder("H" & "D" & POSITION_INFO_ROW.ToString("0000"))
            header.Append(Space(200 - header.Length))
            For i As Integer = 0 To PositionInfoColumns.Length - 1
                Dim c() As String = PositionInfoColumns(i)
                header.Append("C" & (i + 1).ToString("00") & CInt(c(2)).ToString("000") & CInt(c(3)).ToString("00") & c(4) &
                              c(1).PadRight(50) & "N" & c(5) & "N" & "L" & c(0).PadRight(8) & Space(129))
            Next
            Dim replies As New List(Of ServerReply) From {Message("01", "", POSITION_INFO_ROW, found.Count),
                                                          Message("02", header.ToString, header.Length, 1)}
            For Each row In found
                replies.Add(Message("02", row, POSITION_INFO_ROW, 1))
            Next
            replies.Add(Message("03", "", POSITION_INFO_ROW, found.Count))
            Return replies
        End Function

        ''' <summary>04.01 of DAP/DAPN: the list List gives, its D rows in the form the program reads them (frmCopyDAPN:
        ''' position at p6, name at p12): "D" + key (10) + the position record from its name on (the 27 characters before
        ''' the name dropped, blanks added at the end), the column starts moved to match.</summary>
        Private Function PositionListing(data As String) As List(Of ServerReply)
            Const BEFORE_NAME As Integer = 27
            Dim replies As List(Of ServerReply) = List(data)
            For Each r In replies.Where(Function(x) x.Status = "02")
                If r.Info.StartsWith("D") Then
                    r.Info = Left(r.Info, 11) & Mid(r.Info, 12 + BEFORE_NAME) & Space(BEFORE_NAME)
                ElseIf r.Info.StartsWith("C") AndAlso CInt(Mid(r.Info, 4, 3)) >= 11 + BEFORE_NAME Then
                    r.Info = Left(r.Info, 3) & (CInt(Mid(r.Info, 4, 3)) - BEFORE_NAME).ToString("000") & Mid(r.Info, 7)
                End If
            Next
            Return replies
        End Function

        ''' <summary>11.03 (the request carries nothing): the organisation level of the user's site, i.e. the five
        ''' 4-character level codes (20) of the stored organisation level (LO: Di2 + five level codes + name) of the
        ''' user's district whose lowest level is the site. 01, 03 without an 02 when there is none.</summary>
        Private Function UserOrgLevel(data As String) As List(Of ServerReply)
            Dim dist As String = StandInStore.Value(_store.Session, "UserDiNo")
            Dim site As String = StandInStore.Value(_store.Session, "UserSite")
            For Each r In _store.Records("LO").Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim levels As String = Mid(r.Body, 3, 20).PadRight(20)
                Dim lowest As String = Enumerable.Range(0, 5).Select(Function(i) levels.Substring(i * 4, 4)).LastOrDefault(Function(c) c.Trim <> "")
                If Left(r.Body, 2) = dist AndAlso lowest = site Then
                    Return New List(Of ServerReply) From {Message("01", "", 20, 1), Message("02", levels, 20, 1), Message("03", "", 20, 1)}
                End If
            Next
            Return Done()
        End Function

    End Class

End Namespace
