' Stands in for the vendor's application server: the list (04.01) of the complex masterfiles whose records do not start
' with the key the forms save them under (hospitals, accrual rules, absence indices, absence interface rules), computed
' from the stored records. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>Files listed with the stored key in front of each record: the forms read the key back from the
        ''' list (hospitals: district + code; AC/AI: district + leave group + "-" + service years / reason; IR:
        ''' district + site + leave group), which their records do not hold in that form.</summary>
        Private Shared ReadOnly KeyedFiles As String() = {"HO", "AC", "AI", "IR"}

        Private Shared Function IsKeyedList(data As String) As Boolean
            Return KeyedFiles.Contains(Part(data, 1, 4).Trim)
        End Function

        ''' <summary>04.01 for those files: header, C rows (layouts), D rows = "D" + stored key (key length) + record
        ''' (IR: district, 5 blanks, kind, code), filtered by district, code and code range.</summary>
        Private Function KeyedList(data As String) As List(Of ServerReply)
            Dim mfid As String = Part(data, 1, 4)
            Dim dist As String = Part(data, 5, 2)
            Dim codeFilter As String = Part(data, 39, 20).Trim
            Dim fromFilter As String = Part(data, 59, 20).Trim
            Dim toFilter As String = Part(data, 79, 20).Trim
            Dim def As MasterfileDefinition = Definition(mfid)
            Dim columns As List(Of String) = Nothing
            If Not _store.Layouts.TryGetValue(mfid.Trim, columns) Then columns = New List(Of String) From {Column(1, 3, def.KeyLength - 2, "X", "Code")}
            Dim found As New List(Of String)
            For Each r In _store.Records(mfid).Values.Where(Function(x) x.Dist = dist).OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                Dim code As String = KeyedCode(mfid, r.Key)
                If codeFilter <> "" AndAlso Not code.Equals(codeFilter, StringComparison.OrdinalIgnoreCase) Then Continue For
                If fromFilter <> "" AndAlso String.Compare(code, fromFilter, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
                If toFilter <> "" AndAlso String.Compare(code, toFilter, StringComparison.OrdinalIgnoreCase) > 0 Then Continue For
                found.Add("D" & If(mfid.Trim = "IR", dist & Space(5) & InterfaceRuleKind(r.Key) & code.PadRight(6), r.Key.PadRight(def.KeyLength)) & r.Body)
            Next
            Dim all As New List(Of String) From {"K" & mfid & dist & Part(data, 7, 2) & found.Count.ToString("000000")}
            all.AddRange(columns)
            all.AddRange(found)
            Return Rows(all)
        End Function

        ''' <summary>The code after the district; an interface rule of a leave group alone (site "0000") is listed
        ''' by its leave group.</summary>
        Private Shared Function KeyedCode(mfid As String, key As String) As String
            If mfid.Trim = "IR" AndAlso InterfaceRuleKind(key) = "2" Then Return Mid(key, 7).Trim
            Return Mid(key, 3).Trim
        End Function

        ''' <summary>The kind of an absence interface rule from its key (district, site, leave group), which the form
        ''' reads at position 8 of the list key: 1 a site, 2 a leave group (site "0000"), 3 a site and leave group.</summary>
        Private Shared Function InterfaceRuleKind(key As String) As String
            If Mid(key, 3, 4) = "0000" Then Return "2"
            Return If(key.TrimEnd.Length <= 6, "1", "3")
        End Function

    End Class

End Namespace
