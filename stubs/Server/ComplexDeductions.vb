' Stands in for the vendor's application server: the lookups the deduction masterfile forms ask for (statutory
' deductions SD, retirement edits RE, voluntary deductions VD, position bonus codes PB), computed from the stored
' records or from the site's rule tables (seed/rules.txt). Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>The one statutory-deduction record (three 288-character parts of ten slots each): its code, name
        ''' and ref entries in slot order, as code4 + name16 + ref4.</summary>
        Private Function StatutoryDeductionEntries() As List(Of String)
            Dim entries As New List(Of String)
            Dim sdt As String = StandInStore.Value(_store.Session, "ServerDataType")
            Dim size As Integer = Databases.PERPAY.M_STA_DEDUCTIONS.GetSize(sdt)
            For Each r In _store.Records("SD").Values
                For part As Integer = 0 To 2
                    Dim sd = Databases.PERPAY.M_STA_DEDUCTIONS.FromString(Mid(r.Body, part * size + 1, size), sdt)
                    For slot As Integer = 0 To 9
                        If sd.MsdStaDedCode(slot).Trim = "" Then Continue For
                        entries.Add(Left(sd.MsdStaDedCode(slot).PadRight(4), 4) & Left(sd.MsdStaDedName(slot).PadRight(16), 16) & sd.MsdStaDedRefNo(slot).ToString("0000"))
                    Next
                Next
            Next
            Return entries
        End Function

        ''' <summary>HRMFMNT 12.02 (district): the statutory-deduction codes, p1-4 code, p5-20 name, p21-24 ref.</summary>
        Private Function StatutoryDeductionCodes(data As String) As List(Of ServerReply)
            Return Rows(StatutoryDeductionEntries(), 24)
        End Function

        ''' <summary>04.01 for SD: one D row per statutory-deduction entry (code, name, ref), with the file's C rows.</summary>
        Private Function StatutoryDeductionList(data As String) As List(Of ServerReply)
            Dim codeFilter As String = Part(data, 39, 20).Trim
            Dim entries = StatutoryDeductionEntries().Where(Function(e) codeFilter = "" OrElse e.StartsWith(codeFilter.PadRight(4))).OrderBy(Function(e) e, StringComparer.Ordinal).ToList()
            Dim all As New List(Of String) From {"K" & Part(data, 1, 8) & entries.Count.ToString("000000")}
            If _store.Layouts.ContainsKey("SD") Then all.AddRange(_store.Layouts("SD"))
            all.AddRange(entries.Select(Function(e) "D" & e))
            Return Rows(all)
        End Function

        ''' <summary>Rows of seed/rules.txt (the site's rule tables), split at "|"; the seed folder is found as the
        ''' store finds it (beside the executable, else beside this assembly).</summary>
        Private Shared Function RuleRows(kind As String) As List(Of String())
            Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed", "rules.txt")
            If Not IO.File.Exists(file) Then file = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(StandInServer).Assembly.Location), "seed", "rules.txt")
            If Not IO.File.Exists(file) Then Return New List(Of String())
            Return IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith(kind & "|")).Select(Function(l) l.Split("|"c)).ToList()
        End Function

        ''' <summary>HRMFMNT 15.01 ("PB  001", "PE  001"): the business-rule rows of that file, each the request's
        ''' 7-character key followed by the rule's fields at their widths (PB: code4 desc50 rule1 prorate1 FTE1
        ''' level1 levels2; PE: code4 field type4 data type1 length2 decimals1 desc68).</summary>
        Private Function BusinessRules(data As String) As List(Of ServerReply)
            Dim file As String = Left(data, 2)
            Dim widths As Integer() = If(file = "PE", {4, 4, 1, 2, 1, 68}, {4, 50, 1, 1, 1, 1, 2})
            Dim result As New List(Of String)
            For Each p In RuleRows("RULE").Where(Function(x) x.Length > 2 AndAlso x(1) = file)
                Dim row As New StringBuilder(Left(data.PadRight(7), 7))
                For i As Integer = 0 To widths.Length - 1
                    row.Append(Left(If(i + 2 < p.Length, p(i + 2), "").PadRight(widths(i)), widths(i)))
                Next
                result.Add(row.ToString)
            Next
            Return Rows(result, 7 + widths.Sum)
        End Function

        ''' <summary>HRMFMNT 12.01 (district): the district's voluntary-deduction presets as one 61-character row:
        ''' p11 payment cycle, p12 VLD override, p13 payee name required, p14 class 00 allowed, p15 benefit mapping
        ''' 0000 allowed, p26-27 / p29-30 class min / max, p32-35 / p37-40 benefit mapping min / max, p41 use
        ''' subjectivity, p42-46 / 47-51 / 52-56 subjectivity options of the three code ranges, p61 separate checks.</summary>
        Private Function VoluntaryDeductionPresets(data As String) As List(Of ServerReply)
            Dim p As String() = RuleRows("VDPRESET").FirstOrDefault(Function(x) x.Length >= 16 AndAlso Val(x(1)) = Val(data.Trim))
            If p Is Nothing Then Return Done()
            Dim row As String = Left(p(1).PadLeft(2, "0"c), 2) & Space(8) & Left(p(2) & " ", 1) & Left(p(3) & " ", 1) & Left(p(4) & " ", 1) &
                                Left(p(5) & " ", 1) & Left(p(6) & " ", 1) & Space(10) & Left(p(7).PadLeft(2, "0"c), 2) & " " &
                                Left(p(8).PadLeft(2, "0"c), 2) & " " & Left(p(9).PadLeft(4, "0"c), 4) & " " & Left(p(10).PadLeft(4, "0"c), 4) &
                                Left(p(11) & " ", 1) & Left(p(12).PadRight(5), 5) & Left(p(13).PadRight(5), 5) & Left(p(14).PadRight(5), 5) &
                                Space(4) & Left(p(15) & " ", 1)
            Return Rows(New List(Of String) From {row}, row.Length)
        End Function

    End Class

End Namespace
