' Stands in for the vendor's application server: the checks the complex masterfile forms (credential,
' absence, benefit and other code files) ask for, computed from the stored records. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>HRMFMNT 13.02: Di2 + year + schedule; 03 when a salary schedule of that district, year and code is
        ''' stored (SS bodies start Di2 FY2 Sched2), else 04.</summary>
        Private Function SalaryScheduleExists(data As String) As List(Of ServerReply)
            Dim sent As String = data.TrimEnd()
            Dim wanted As String = Left(sent, 2) & Mid(sent, sent.Length - 3, 2) & Right(sent, 2)
            If _store.Records("SS").Values.Any(Function(r) r.Body.StartsWith(wanted)) Then Return Done()
            Return Failure("SALARY SCHEDULE " & Right(sent, 2) & " NOT FOUND")
        End Function

    End Class

End Namespace
