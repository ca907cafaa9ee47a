' Builds a readable dump of the txfit00 record and shows it in TextBox1.
' LoadFederaltaxtablesToTextBox walks the record's fields in a fixed order. It appends one "Name =
' value" line for each scalar field and one "Name(i) = value" line for each array element to a
' StringBuilder. It then writes the finished text to the box in a single assignment. It reads
' txfit00 as it stands at the moment of the call, so the record must already be filled.
Imports System.Text
Imports VelriLia.modGlobal
Imports TELTANORSystem.Databases

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The output follows the order of the AppendLine calls here, not any order inside the record,
    ''' so a new field must be added at the point where its line should appear.
    ''' </summary>
    Private Sub LoadFederaltaxtablesToTextBox()
        Dim sbFields As New StringBuilder
        ' Date fields go through FormatTELTANORDate. All other values use ToString or plain &
        ' concatenation.
        sbFields.AppendLine("Txfit00AuditDate = " + FormatTELTANORDate(txfit00.Txfit00AuditDate))
        ' Plain & concatenation turns a Nothing value into an empty string, so a missing id or
        ' comment prints as "Txfit00AuditId = " with nothing after it.
        sbFields.AppendLine("Txfit00AuditId = " & txfit00.Txfit00AuditId)
        sbFields.AppendLine("Txfit00Comment = " & txfit00.Txfit00Comment)
        sbFields.AppendLine("Txfit00EffDate = " + FormatTELTANORDate(txfit00.Txfit00EffDate))
        sbFields.AppendLine("Txfit00EicAMax = " & txfit00.Txfit00EicAMax.ToString())
        sbFields.AppendLine("Txfit00EicAMaxAmt = " & txfit00.Txfit00EicAMaxAmt.ToString())
        sbFields.AppendLine("Txfit00EicAMaxPct = " & txfit00.Txfit00EicAMaxPct.ToString())
        sbFields.AppendLine("Txfit00EicAMin = " & txfit00.Txfit00EicAMin.ToString())
        sbFields.AppendLine("Txfit00EicAMinPct = " & txfit00.Txfit00EicAMinPct.ToString())
        sbFields.AppendLine("Txfit00EicBMax = " & txfit00.Txfit00EicBMax.ToString())
        sbFields.AppendLine("Txfit00EicBMaxAmt = " & txfit00.Txfit00EicBMaxAmt.ToString())
        sbFields.AppendLine("Txfit00EicBMaxPct = " & txfit00.Txfit00EicBMaxPct.ToString())
        sbFields.AppendLine("Txfit00EicBMin = " & txfit00.Txfit00EicBMin.ToString())
        sbFields.AppendLine("Txfit00EicBMinPct = " & txfit00.Txfit00EicBMinPct.ToString())
        ' An array is dumped element by element only when it is present. A Nothing array produces
        ' no lines at all. An empty array passes the check, but its loop from 0 To -1 runs zero
        ' times, so it also adds nothing.
        If txfit00.Txfit00MStat IsNot Nothing Then

            For i As Integer = 0 To txfit00.Txfit00MStat.Length - 1
                ' An array of three entries gives Txfit00MStat(0), Txfit00MStat(1) and
                ' Txfit00MStat(2), each on its own line with its index shown.
                sbFields.AppendLine("Txfit00MStat(" & i.ToString() & ") = " & txfit00.Txfit00MStat(i))
            Next

        End If
        sbFields.AppendLine("Txfit00NeicAMax = " & txfit00.Txfit00NeicAMax.ToString())
        sbFields.AppendLine("Txfit00NeicAMaxAmt = " & txfit00.Txfit00NeicAMaxAmt.ToString())
        sbFields.AppendLine("Txfit00NeicAMaxPct = " & txfit00.Txfit00NeicAMaxPct.ToString())
        sbFields.AppendLine("Txfit00NeicAMin = " & txfit00.Txfit00NeicAMin.ToString())
        sbFields.AppendLine("Txfit00NeicAMinPct = " & txfit00.Txfit00NeicAMinPct.ToString())
        sbFields.AppendLine("Txfit00NeicBMax = " & txfit00.Txfit00NeicBMax.ToString())
        sbFields.AppendLine("Txfit00NeicBMaxAmt = " & txfit00.Txfit00NeicBMaxAmt.ToString())
        sbFields.AppendLine("Txfit00NeicBMaxPct = " & txfit00.Txfit00NeicBMaxPct.ToString())
        sbFields.AppendLine("Txfit00NeicBMin = " & txfit00.Txfit00NeicBMin.ToString())
        sbFields.AppendLine("Txfit00NeicBMinPct = " & txfit00.Txfit00NeicBMinPct.ToString())
        sbFields.AppendLine("Txfit00NeicCMax = " & txfit00.Txfit00NeicCMax.ToString())
        sbFields.AppendLine("Txfit00NeicCMaxAmt = " & txfit00.Txfit00NeicCMaxAmt.ToString())
        sbFields.AppendLine("Txfit00NeicCMaxPct = " & txfit00.Txfit00NeicCMaxPct.ToString())
        sbFields.AppendLine("Txfit00NeicCMin = " & txfit00.Txfit00NeicCMin.ToString())
        sbFields.AppendLine("Txfit00NeicCMinPct = " & txfit00.Txfit00NeicCMinPct.ToString())
        sbFields.AppendLine("Txfit00NeicFlag = " & txfit00.Txfit00NeicFlag)
        If txfit00.Txfit00NotOver IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00NotOver.Length - 1
                sbFields.AppendLine("Txfit00NotOver(" & i.ToString() & ") = " & txfit00.Txfit00NotOver(i).ToString())
            Next
        End If
        If txfit00.Txfit00Over IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00Over.Length - 1
                sbFields.AppendLine("Txfit00Over(" & i.ToString() & ") = " & txfit00.Txfit00Over(i).ToString())
            Next
        End If
        sbFields.AppendLine("Txfit00SupRate = " & txfit00.Txfit00SupRate.ToString())
        If txfit00.Txfit00TaxBase IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00TaxBase.Length - 1
                sbFields.AppendLine("Txfit00TaxBase(" & i.ToString() & ") = " & txfit00.Txfit00TaxBase(i).ToString())
            Next
        End If
        If txfit00.Txfit00TaxPct IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00TaxPct.Length - 1
                sbFields.AppendLine("Txfit00TaxPct(" & i.ToString() & ") = " & txfit00.Txfit00TaxPct(i).ToString())
            Next
        End If
        sbFields.AppendLine("Txfit00WhAllow = " & txfit00.Txfit00WhAllow.ToString())
        sbFields.AppendLine("Txfit00NraFlag = " & txfit00.Txfit00NraFlag)
        sbFields.AppendLine("Txfit00NraWageAdj = " & txfit00.Txfit00NraWageAdj.ToString())
        sbFields.AppendLine("Txfit00NraSupRate = " & txfit00.Txfit00NraSupRate.ToString())
        ' Unlike the other arrays, the NRA base and percent arrays are first shown joined on one
        ' line with ", " separators, so values 100 and 250 print as "Txfit00NraTaxBase = 100,
        ' 250". A Nothing array here still gets its line, with an empty value after the equals
        ' sign.
        sbFields.AppendLine("Txfit00NraTaxBase = " & If(txfit00.Txfit00NraTaxBase Is Nothing, "", String.Join(", ", txfit00.Txfit00NraTaxBase)))
        sbFields.AppendLine("Txfit00NraTaxPct = " & If(txfit00.Txfit00NraTaxPct Is Nothing, "", String.Join(", ", txfit00.Txfit00NraTaxPct)))
        If txfit00.Txfit00NraNotOver IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00NraNotOver.Length - 1
                sbFields.AppendLine("Txfit00NraNotOver(" & i.ToString() & ") = " & txfit00.Txfit00NraNotOver(i).ToString())
            Next
        End If
        If txfit00.Txfit00NraOver IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00NraOver.Length - 1
                sbFields.AppendLine("Txfit00NraOver(" & i.ToString() & ") = " & txfit00.Txfit00NraOver(i).ToString())
            Next
        End If
        ' The same two NRA arrays are listed again in indexed form, so each of their elements
        ' appears both in the joined line above and on a line of its own.
        If txfit00.Txfit00NraTaxBase IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00NraTaxBase.Length - 1
                sbFields.AppendLine("Txfit00NraTaxBase(" & i.ToString() & ") = " & txfit00.Txfit00NraTaxBase(i).ToString())
            Next
        End If
        If txfit00.Txfit00NraTaxPct IsNot Nothing Then
            For i As Integer = 0 To txfit00.Txfit00NraTaxPct.Length - 1
                sbFields.AppendLine("Txfit00NraTaxPct(" & i.ToString() & ") = " & txfit00.Txfit00NraTaxPct(i).ToString())
            Next
        End If

        ' AppendLine ends every entry with a newline, including the last one, and this assignment
        ' replaces whatever the text box held before.
        TextBox1.Text = sbFields.ToString()
    End Sub

End Class
