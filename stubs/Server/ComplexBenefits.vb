' Stands in for the vendor's application server: what the benefit masterfile forms (benefit control, rates, caps,
' classes, FTE tables, package assignments, packages) and the salary schedules' benefit names ask of it beyond the
' stored records, computed from those records and the site's session. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>HRMFMNT 12.05: 03 with one record "Y" when the site runs benefit management (session
        ''' BenefitManagement=Y), else "N".</summary>
        Private Function BenefitManagementExists(data As String) As List(Of ServerReply)
            Return Rows(New List(Of String) From {If(StandInStore.Value(_store.Session, "BenefitManagement").Trim.ToUpper = "Y", "Y", "N")}, 1)
        End Function

        ''' <summary>HRPHMN 11.06: the 24 benefit names of the user's district, 8 characters each, as one record: the names
        ''' of its benefit control record (BCT: two records of 12 names, keyed 00 and 01).</summary>
        Private Function BenefitNames() As List(Of ServerReply)
            Dim r As MasterfileRecord = Nothing
            If Not _store.Records("BCT").TryGetValue(StandInStore.Value(_store.Session, "UserDiNo") & "||", r) Then Return NotFound("BCT", "")
            Dim size As Integer = Databases.PERPAY.BENEFIT_CTL.GetSize("")
            Dim names As String = String.Concat({0, size}.SelectMany(Function(i) Databases.PERPAY.BENEFIT_CTL.FromString(Mid(r.Body.PadRight(2 * size), i + 1, size), "").Bcname.Select(Function(n) Left(n, 8).PadRight(8))))
            Return Rows(New List(Of String) From {names})
        End Function

        ''' <summary>A 05.01 get of a benefit class (BMCL).</summary>
        Private Shared Function IsBenefitClassGet(command As String, data As String) As Boolean
            Return command = "HRE.HRMFMN2.GENERAL 05.01" AndAlso Part(data, 1, 4).Trim = "BMCL"
        End Function

        ''' <summary>05.01 of BMCL: the class is the district and class code that start the key (Di2 Class2; what
        ''' follows, e.g. the codes of the list row, is not part of it). The stored class record (Di2 Class2 then
        ''' 4-character vol-ded codes) is returned as one 34-character line per code: the code and the name of
        ''' that voluntary deduction (VD).</summary>
        Private Function BenefitClassLines(data As String) As List(Of ServerReply)
            Dim identity As String = Nothing
            Dim r As MasterfileRecord = FindRecord(Left(data, 8) & Left(Part(data, 9, 30), 4).PadRight(30), False, identity)
            If r Is Nothing Then Return NotFound("BMCL", Part(data, 9, 4))
            Dim lines As New StringBuilder
            For start As Integer = 5 To r.Body.Length Step 4
                Dim code As String = Mid(r.Body, start, 4)
                If code.Trim = "" Then Continue For
                Dim vd As MasterfileRecord = _store.Records("VD").Values.FirstOrDefault(Function(x) Left(x.Body, 4) = code)
                lines.Append(code).Append(If(vd Is Nothing, "", Part(vd.Body, 5, 30)).PadRight(30))
            Next
            Dim info As String = lines.ToString
            Return New List(Of ServerReply) From {Message("01", "", info.Length, 1), Message("02", info, info.Length, 1), Message("03", "", info.Length, 1)}
        End Function

        ''' <summary>The key a benefit record is stored under, from the key a 05.01-05.05 sends: BCT is one record per
        ''' district under "" whatever key part is sent (frmBPRMF's get sends district and year); BPR is district, year
        ''' and table, where district and year alone (frmBPRMF's save when the district has no benefit-table buffer)
        ''' mean the one table "0" its table combo then holds; BMPA is district and schedule (Di2 Sched, the schedule
        ''' read padded to six: frmBMPAMF's fetch adds the list row's package, which is not part of it); BMLC is district
        ''' and 4-character level (Di2 Level4: frmBMLCMF's get adds the list row's name, a typed code may run longer).</summary>
        Private Shared Function BenefitRecordKey(mfid As String, key As String) As String
            Select Case mfid.Trim
                Case "BCT" : Return ""
                Case "BPR" : Return If(key.Length = 4, key & "0", key)
                Case "BMPA" : Return Left(key, 8).TrimEnd
                Case "BMLC" : Return Left(key, 6)
            End Select
            Return key
        End Function

        ''' <summary>A 05.01-05.05 of BCT, BPR, BMPA or BMLC whose key is not the one the record is stored under.</summary>
        Private Shared Function IsBenefitRecordUnderOtherKey(command As String, data As String) As Boolean
            Dim key As String = Part(data, 9, 30).TrimEnd
            Return command Like "HRE.HRMFMN2.GENERAL 05.0[1-5]" AndAlso BenefitRecordKey(Part(data, 1, 4), key) <> key
        End Function

        ''' <summary>05.01-05.05 of BCT, BPR, BMPA or BMLC under the key the record is stored under.</summary>
        Private Function BenefitKeyedRecord(request As ServerRequest, command As String) As List(Of ServerReply)
            request.Data = Left(request.Data, 8) & BenefitRecordKey(Part(request.Data, 1, 4), Part(request.Data, 9, 30).TrimEnd).PadRight(30) & Mid(request.Data, 39)
            Return Dispatch(request, command)
        End Function

        ''' <summary>A 04.01 list of the benefit plan codes (BMPC).</summary>
        Private Shared Function IsBenefitPlanList(command As String, data As String) As Boolean
            Return command = "HRE.HRMFMN2.GENERAL 04.01" AndAlso Part(data, 1, 4).Trim = "BMPC"
        End Function

        ''' <summary>04.01 of BMPC: the benefit plans the benefit management system holds for the district (no
        ''' masterfile of this program: stored records Di2 Plan4 Name30), as a header row and D rows.</summary>
        Private Function BenefitPlans(data As String) As List(Of ServerReply)
            Dim dist As String = Part(data, 5, 2)
            Dim plans As List(Of String) = _store.Records("BMPC").Values.Where(Function(r) r.Dist = dist).
                OrderBy(Function(r) r.Key, StringComparer.Ordinal).Select(Function(r) "D" & r.Body).ToList()
            Dim all As New List(Of String) From {"K" & Part(data, 1, 4) & dist & Part(data, 7, 2) & plans.Count.ToString("000000")}
            all.AddRange(plans)
            Return Rows(all)
        End Function

    End Class

End Namespace
