' Stands in for the vendor's application server: the pay masterfiles whose record is several fixed-size records kept
' under one key (pay schedules PS, pay names PYN, payroll edit rules PEG: a rule header and its condition lines),
' answered from the stored records. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>05.01-05.04 of PS, 05.01 of PYN and PEG.</summary>
        Private Shared Function IsPayRecordRequest(command As String, data As String) As Boolean
            Return command Like "HRE.HRMFMN2.GENERAL 05.0[1-4]" AndAlso Part(data, 1, 4) = "PS  " OrElse
                   command = "HRE.HRMFMN2.GENERAL 05.01" AndAlso (Part(data, 1, 4) = "PYN " OrElse Part(data, 1, 4) = "PEG ")
        End Function

        ''' <summary>PS holds its sequence records 01-05 under Di Yr Sched (a save's key ends with the sequence "01");
        ''' a read answers every record of the key: PS with their number and size (Num_Recs, Parm4_2), PYN with the
        ''' sizes of its pay-name and deferred-pay records (Parm4_2, Parm6_1) beside the counts the save sent, PEG with
        ''' the rule header and the condition lines in use (a save sends all 55 of 68 characters).</summary>
        Private Function PayRecordCommand(request As ServerRequest, command As String) As List(Of ServerReply)
            Dim mfid As String = Part(request.Data, 1, 4)
            Dim sdt As String = StandInStore.Value(_store.Session, "ServerDataType")
            If mfid = "PS  " Then request.Data = Left(request.Data, 8) & Left(Part(request.Data, 9, 30), 10).PadRight(30) & Mid(request.Data, 39)
            Select Case command
                Case "HRE.HRMFMN2.GENERAL 05.02" : Return UpdateRecord(request)
                Case "HRE.HRMFMN2.GENERAL 05.03" : Return DeleteRecord(request.Data)
                Case "HRE.HRMFMN2.GENERAL 05.04" : Return AddRecord(request)
            End Select
            Dim replies As List(Of ServerReply) = GetRecord(request.Data)
            For Each reply In replies.Where(Function(r) r.Status = "02")
                If mfid = "PEG " Then
                    Dim header As Integer = Databases.PERPAY.D_RULE_HEADER.GetSize(sdt)
                    Dim lines As IEnumerable(Of String) = Enumerable.Range(0, Math.Max(0, (reply.Info.Length - header + 67) \ 68)).Select(Function(i) Mid(reply.Info, header + 1 + i * 68, 68))
                    reply.Info = Left(reply.Info, header) & String.Concat(lines.Where(Function(l) l.Trim <> ""))
                    reply.RecSize = reply.Info.Length.ToString("0000")
                ElseIf mfid = "PS  " Then
                    Dim size As Integer = Databases.PERPAY.M_PAY_SCHEDULE.GetSize(sdt)
                    reply.NumRecs = (reply.Info.Length \ size).ToString("0000")
                    reply.Parm4_2 = size.ToString("0000")
                Else
                    reply.Parm4_2 = Databases.PERPAY.M_PAY_NAME.GetSize(sdt).ToString("0000")
                    reply.Parm6_1 = Databases.PERPAY.M_PN_DEF_PAY.GetSize(sdt).ToString("000000")
                End If
            Next
            Return replies
        End Function

        ''' <summary>HRMFMNT 13.01: FY2 + the payroll codes (2 characters each, their count in MessParm_4_2); answers
        ''' code + Y or N for each, in the order sent: Y when the user's district has a payroll (pay name, PYN) of that code
        ''' in that year (stored under FY + code).</summary>
        Private Function PayrollsExist(request As ServerRequest) As List(Of ServerReply)
            Dim fy As String = Left(request.Data, 2)
            Dim dist As String = StandInStore.Value(_store.Session, "UserDiNo")
            Dim count As Integer = CInt(Val(request.MessParm_4_2))
            Dim answers As New List(Of String)
            For i As Integer = 0 To count - 1
                Dim code As String = Part(request.Data, 3 + i * 2, 2)
                Dim found As Boolean = _store.Records("PYN").Values.Any(Function(r) r.Dist = dist AndAlso r.Key.Trim = fy & code.Trim)
                answers.Add(code & If(found, "Y", "N"))
            Next
            Return Rows({String.Concat(answers)}, count * 3)
        End Function

    End Class

End Namespace
