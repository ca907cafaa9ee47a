' Stands in for the vendor's application server: the payroll tax tables (TT01-TT24), kept by table, district and
' effective date through the generic masterfile calls (05.01-05.04, 04.01). Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

        ''' <summary>04.01 of the workers' compensation tables (TT05): each key starts with the table's own district
        ''' (3 digits, "001" for district 01), so the list of a district holds that district's tables only.</summary>
        Private Shared Function InTaxTableDistrict(mfid As String, dist As String, key As String) As Boolean
            If mfid.Trim <> "TT05" OrElse Not IsNumeric(dist) Then Return True
            Return key.StartsWith(CInt(dist).ToString("000"))
        End Function

    End Class

End Namespace
