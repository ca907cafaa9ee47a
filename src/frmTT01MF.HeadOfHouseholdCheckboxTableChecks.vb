' Checks the withholding table on this part of the form, tidies it as a side effect and hands any
' error text back to the caller rather than showing it. VerifyWHCNew first asks IsWHCNewEmpty
' whether there is anything to check. It then finds the last row whose "not over" amount reaches
' dblamtedit, zeroes every row after it, and rebuilds the "over" column from each previous row's
' "not over" value. Finally it checks that the "not over" and tax base columns climb from row to
' row up to that last row, and returns a StringBuilder that stays empty when the table passes.
Option Strict Off
Option Explicit On

Imports QSSNETHRProcessing.clsGlobalFunctions
Imports VelriLia.clsUtilitiesFunctions
Imports TELTANORSystem.GUI.Extensions
Imports System.Text
Imports TELTANORSystem.DA.Services.CRUD.Common
Imports TELTANORSystem.DomainModels.Common
Imports TELTANORSystem.DomainModels.Repository.GetData

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one line per problem found; an empty builder means the table is acceptable or blank.
    ''' The method writes to the form's boxes and labels even when it reports errors, so calling it
    ''' changes what the user sees.
    ''' </summary>
    Private Function VerifyWHCNew() As StringBuilder
        Dim sbErrors As StringBuilder = New StringBuilder()
        Dim sMessage As String = ""

        ' A blank table is not an error here: the caller gets the empty builder, and no box is
        ' cleared or rewritten.
        If IsWHCNewEmpty() Then
            Return sbErrors
        End If
        ' iMax ends up as the index of the last active row, 0 for box 20 through 9 for box 29, or
        ' -1 when no "not over" box reaches dblamtedit. The scan runs from box 29 down, so the
        ' highest qualifying row wins even if lower rows also qualify. The "0" prefix lets an
        ' empty box convert as "0" → 0 instead of failing in CDbl. Example: if box 22 reaches
        ' dblamtedit and boxes 23 to 29 fall below it, iMax is 2.
        Dim iMax As Integer = -1
        'Find the highest amount box with an entry 
        If CDbl("0" + qmb20WCNotOver29.Text) >= dblamtedit Then
            iMax = 9
        ElseIf CDbl("0" + qmb20WCNotOver28.Text) >= dblamtedit Then
            iMax = 8
        ElseIf CDbl("0" + qmb20WCNotOver27.Text) >= dblamtedit Then
            iMax = 7
        ElseIf CDbl("0" + qmb20WCNotOver26.Text) >= dblamtedit Then
            iMax = 6
        ElseIf CDbl("0" + qmb20WCNotOver25.Text) >= dblamtedit Then
            iMax = 5
        ElseIf CDbl("0" + qmb20WCNotOver24.Text) >= dblamtedit Then
            iMax = 4
        ElseIf CDbl("0" + qmb20WCNotOver23.Text) >= dblamtedit Then
            iMax = 3
        ElseIf CDbl("0" + qmb20WCNotOver22.Text) >= dblamtedit Then
            iMax = 2
        ElseIf CDbl("0" + qmb20WCNotOver21.Text) >= dblamtedit Then
            iMax = 1
        ElseIf CDbl("0" + qmb20WCNotOver20.Text) >= dblamtedit Then
            iMax = 0
        Else
            'Check to see if the figures entered are enough to reach the final box.
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                ' Either message is added only when iMax stays -1. The server type changes only
                ' the wording; the comparison against dblamtedit is the same either way.
                sbErrors.AppendLine("The final table entry value must be greater than or equal to: 999,999!")
            Else
                sbErrors.AppendLine("The final table entry value must be: 999,999!")
            End If
        End If

        ' With iMax at -1 nothing is cleared or copied, so a table that never reaches dblamtedit
        ' is left as typed.
        If iMax = -1 Then
            'No Value yet
        Else
            'Clear out any boxes higher than the max
            Select Case iMax
                ' Each case zeroes the "not over", tax base and tax percent boxes of every row
                ' after iMax, so rows past the end cannot feed the checks below. For example, iMax
                ' 7 clears only rows 28 and 29. There is no case 9 because no row lies beyond box
                ' 29.
                Case 0
                    qmb20WCNotOver21.ClipText = "0"
                    qmb20WCNotOver22.ClipText = "0"
                    qmb20WCNotOver23.ClipText = "0"
                    qmb20WCNotOver24.ClipText = "0"
                    qmb20WCNotOver25.ClipText = "0"
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase22.ClipText = "0"
                    qmb20WCTaxBase23.ClipText = "0"
                    qmb20WCTaxBase24.ClipText = "0"
                    qmb20WCTaxBase25.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct21.ClipText = "0"
                    qmb20WCTaxPct22.ClipText = "0"
                    qmb20WCTaxPct23.ClipText = "0"
                    qmb20WCTaxPct24.ClipText = "0"
                    qmb20WCTaxPct25.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 1
                    qmb20WCNotOver22.ClipText = "0"
                    qmb20WCNotOver23.ClipText = "0"
                    qmb20WCNotOver24.ClipText = "0"
                    qmb20WCNotOver25.ClipText = "0"
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase22.ClipText = "0"
                    qmb20WCTaxBase23.ClipText = "0"
                    qmb20WCTaxBase24.ClipText = "0"
                    qmb20WCTaxBase25.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct22.ClipText = "0"
                    qmb20WCTaxPct23.ClipText = "0"
                    qmb20WCTaxPct24.ClipText = "0"
                    qmb20WCTaxPct25.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 2
                    qmb20WCNotOver23.ClipText = "0"
                    qmb20WCNotOver24.ClipText = "0"
                    qmb20WCNotOver25.ClipText = "0"
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase23.ClipText = "0"
                    qmb20WCTaxBase24.ClipText = "0"
                    qmb20WCTaxBase25.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct23.ClipText = "0"
                    qmb20WCTaxPct24.ClipText = "0"
                    qmb20WCTaxPct25.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 3
                    qmb20WCNotOver24.ClipText = "0"
                    qmb20WCNotOver25.ClipText = "0"
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase24.ClipText = "0"
                    qmb20WCTaxBase25.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct24.ClipText = "0"
                    qmb20WCTaxPct25.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 4
                    qmb20WCNotOver25.ClipText = "0"
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase25.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct25.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 5
                    qmb20WCNotOver26.ClipText = "0"
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase26.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct26.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 6
                    qmb20WCNotOver27.ClipText = "0"
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase27.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct27.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 7
                    qmb20WCNotOver28.ClipText = "0"
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase28.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct28.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
                Case 8
                    qmb20WCNotOver29.ClipText = "0"
                    qmb20WCTaxBase29.ClipText = "0"
                    qmb20WCTaxPct29.ClipText = "0"
            End Select

            'Update over labels
            'Note that there is no label above box 20
            If iMax > 0 Then qmb20WCOver21.ClipText = qmb20WCNotOver20.Text
            ' Together with the row 21 assignment just above, each "over" box up to row iMax takes
            ' the text of the previous row's "not over" box, so a row starts where the one above
            ' it ends. With iMax 2, Over21 gets NotOver20 and Over22 gets NotOver21, while Over23
            ' to Over29 keep their earlier contents. Row 20 has no "over" box, which is why the
            ' first test is iMax > 0.
            If iMax > 1 Then qmb20WCOver22.ClipText = qmb20WCNotOver21.Text
            If iMax > 2 Then qmb20WCOver23.ClipText = qmb20WCNotOver22.Text
            If iMax > 3 Then qmb20WCOver24.ClipText = qmb20WCNotOver23.Text
            If iMax > 4 Then qmb20WCOver25.ClipText = qmb20WCNotOver24.Text
            If iMax > 5 Then qmb20WCOver26.ClipText = qmb20WCNotOver25.Text
            If iMax > 6 Then qmb20WCOver27.ClipText = qmb20WCNotOver26.Text
            If iMax > 7 Then qmb20WCOver28.ClipText = qmb20WCNotOver27.Text
            If iMax > 8 Then qmb20WCOver29.ClipText = qmb20WCNotOver28.Text

            'Copy box contents to a label
            ql20WCOver21.Text = qmb20WCOver21.Text
            ' All nine labels are refreshed from their boxes whatever iMax is, together with the
            ' row 21 label just above. Rows past iMax therefore show whatever their "over" boxes
            ' still hold.
            ql20WCOver22.Text = qmb20WCOver22.Text
            ql20WCOver23.Text = qmb20WCOver23.Text
            ql20WCOver24.Text = qmb20WCOver24.Text
            ql20WCOver25.Text = qmb20WCOver25.Text
            ql20WCOver26.Text = qmb20WCOver26.Text
            ql20WCOver27.Text = qmb20WCOver27.Text
            ql20WCOver28.Text = qmb20WCOver28.Text
            ql20WCOver29.Text = qmb20WCOver29.Text
        End If

        'Is Not over less than or equal to previous - all the way down
        sMessage = "'But Not Over-' must INCREASE in value as you move down the table!"
        ' The ElseIf chain stops at the first pair that fails, so at most one ordering message is
        ' added per call even when several rows are out of order. iMax limits the checks to active
        ' rows, and with iMax -1 every condition is false. Equal values fail because the test is
        ' <=. Example: NotOver20 5000 and NotOver21 5000 with iMax 1 add the message.
        If (iMax > 0) AndAlso (CDbl("0" + qmb20WCNotOver21.Text) <= CDbl("0" + qmb20WCNotOver20.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 1) AndAlso (CDbl("0" + qmb20WCNotOver22.Text) <= CDbl("0" + qmb20WCNotOver21.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 2) AndAlso (CDbl("0" + qmb20WCNotOver23.Text) <= CDbl("0" + qmb20WCNotOver22.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 3) AndAlso (CDbl("0" + qmb20WCNotOver24.Text) <= CDbl("0" + qmb20WCNotOver23.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 4) AndAlso (CDbl("0" + qmb20WCNotOver25.Text) <= CDbl("0" + qmb20WCNotOver24.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 5) AndAlso (CDbl("0" + qmb20WCNotOver26.Text) <= CDbl("0" + qmb20WCNotOver25.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 6) AndAlso (CDbl("0" + qmb20WCNotOver27.Text) <= CDbl("0" + qmb20WCNotOver26.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 7) AndAlso (CDbl("0" + qmb20WCNotOver28.Text) <= CDbl("0" + qmb20WCNotOver27.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 8) AndAlso (CDbl("0" + qmb20WCNotOver29.Text) <= CDbl("0" + qmb20WCNotOver28.Text)) Then
            sbErrors.AppendLine(sMessage)
        End If

        'Is Amount to be Withheld greater than zero for every box above the first
        'Box 20 can be zero - all the way down
        sMessage = "Tax amounts must INCREASE in value as you move down the table!"
        ' The first check needs only row 22's tax base to be above zero; each later row's tax base
        ' must exceed the one before it. With iMax 0 or 1 none of these checks run. As with the
        ' previous chain, only the first failing row produces the message, and the text is the
        ' same whether a row was zero or not larger than the row above it.
        If (iMax > 1) AndAlso (CDbl("0" + qmb20WCTaxBase22.Text) <= 0) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 2) AndAlso (CDbl("0" + qmb20WCTaxBase23.Text) <= CDbl("0" + qmb20WCTaxBase22.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 3) AndAlso (CDbl("0" + qmb20WCTaxBase24.Text) <= CDbl("0" + qmb20WCTaxBase23.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 4) AndAlso (CDbl("0" + qmb20WCTaxBase25.Text) <= CDbl("0" + qmb20WCTaxBase24.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 5) AndAlso (CDbl("0" + qmb20WCTaxBase26.Text) <= CDbl("0" + qmb20WCTaxBase25.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 6) AndAlso (CDbl("0" + qmb20WCTaxBase27.Text) <= CDbl("0" + qmb20WCTaxBase26.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 7) AndAlso (CDbl("0" + qmb20WCTaxBase28.Text) <= CDbl("0" + qmb20WCTaxBase27.Text)) Then
            sbErrors.AppendLine(sMessage)
        ElseIf (iMax > 8) AndAlso (CDbl("0" + qmb20WCTaxBase29.Text) <= CDbl("0" + qmb20WCTaxBase28.Text)) Then
            sbErrors.AppendLine(sMessage)
        End If

        ' At most two lines come back. When iMax is -1, only the final-row message can appear.
        ' Otherwise there can be up to one ordering message for the "not over" column and one for
        ' the tax base column.
        Return sbErrors

    End Function

End Class
