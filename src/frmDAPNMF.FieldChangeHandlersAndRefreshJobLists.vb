' Keeps the form's Dirty flag in step with user edits and reloads the lookup lists behind several
' combo boxes. Text-box handlers mark the form dirty only when Mode is not 0, while combo-box
' handlers mark it on every selection change. Choosing a work calendar copies months, days and
' hours from the _WorkCalendarDataSet table into fields that are still empty, and can scale the
' hours by FTE. Each refresh menu item reloads records through GlobalServerCalls and rebuilds its
' DataTable with a blank first row. It then rebinds the combo box, reselects the earlier value and
' puts Dirty back to what it was, so events raised while rebinding do not leave the form marked as
' changed.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Fills the month, day and hour fields from the chosen calendar's row, but only fields whose
    ''' trimmed text is empty. Fields that already hold text are never overwritten, so picking a
    ''' different calendar later does not replace values filled by an earlier choice.
    ''' </summary>
    Private Sub cboWorkCalendar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWorkCalendar.SelectedIndexChanged
        ' The outer Try swallows any failure in the lookup or the conversions below, so execution
        ' always reaches the Dirty assignment at the end.
        Try

            Dim wSelectedValue As String
            'Get the selected value
            wSelectedValue = ""
            ' If reading SelectedValue throws, wSelectedValue stays blank and the lookup is
            ' skipped. The blank first row added by mnuRefreshWorkCalendar_Click has Value "", so
            ' choosing it also skips the lookup.
            Try
                If Me.cboWorkCalendar.SelectedValue IsNot Nothing Then
                    wSelectedValue = Me.cboWorkCalendar.SelectedValue.ToString
                End If
            Catch ex As Exception

            End Try
            'Now, look up the selected value in the Work Calendar Data table
            If wSelectedValue.Trim <> "" Then
                Dim wFilterValue As String
                ' Builds a DataView row-filter expression with the selected value between single
                ' quotes. For example, a calendar value of A1 gives the filter Value = 'A1'.
                wFilterValue = "Value = '" & wSelectedValue & "'"

                ' CurrentRows leaves out deleted rows. Nothing makes Value unique, so every
                ' matching row is visited. The first row that matches fills each empty field, and
                ' later rows find those fields already filled.
                Dim wView As New System.Data.DataView(_WorkCalendarDataSet, wFilterValue, "Value", System.Data.DataViewRowState.CurrentRows)
                If wView.Count <> 0 Then
                    For Each wRowView As System.Data.DataRowView In wView
                        If Me.txtMonthYear.Text.Trim = "" Then
                            Me.txtMonthYear.ClipText = wRowView("MonthsYear").ToString
                        End If
                        If Me.txtDaysYear.Text.Trim = "" Then
                            Me.txtDaysYear.ClipText = wRowView("DaysYear").ToString
                        End If
                        If Me.txtHoursDay.Text.Trim = "" Then
                            ' When _op_factor_hours is set and an FTE is entered, the calendar
                            ' hours are multiplied by the FTE. Without an FTE, or without the
                            ' option, the calendar hours are copied unchanged.
                            If _op_factor_hours Then
                                If Me.txtFTE.Text.Trim <> "" Then
                                    Dim fte As Double = 0.0
                                    Dim fte_ok As Boolean = False
                                    Try
                                        ' With Option Strict Off, the text is converted to Double
                                        ' implicitly. Non-numeric text such as "abc" throws, so
                                        ' fte_ok stays False.
                                        fte = Me.txtFTE.Text
                                        fte_ok = True
                                    Catch ex As Exception

                                    End Try

                                    Dim hours_per_day As Double = 0.0
                                    Try
                                        ' The HoursYear column is filled from each calendar's
                                        ' HoursPerDay in mnuRefreshWorkCalendar_Click. For
                                        ' example, an FTE of "0.5" with HoursYear "8" gives 0.5 *
                                        ' 8 = 4.
                                        hours_per_day = wRowView("HoursYear").ToString
                                    Catch ex As Exception

                                    End Try
                                    ' If the FTE failed to convert, the field is left blank. If the
                                    ' calendar hours failed to convert, that factor stays 0 and the
                                    ' field is filled with 0 rather than left blank.
                                    If fte_ok Then
                                        ' The Double product is converted implicitly to text, so
                                        ' the 4 from the example is written as "4".
                                        Me.txtHoursDay.ClipText = fte * hours_per_day
                                    End If
                                Else
                                    ' With no FTE entered, the calendar's hours are copied as they
                                    ' are, even when factoring is on.
                                    Me.txtHoursDay.ClipText = wRowView("HoursYear").ToString
                                End If
                            Else
                                Me.txtHoursDay.ClipText = wRowView("HoursYear").ToString
                            End If

                        End If

                    Next
                End If
            End If
        Catch ex As Exception

        End Try
        ' Dirty is set even when nothing was filled or the lookup failed, and regardless of Mode.
        ' The refresh handlers save and restore Dirty around rebinding, because rebinding
        ' cboWorkCalendar can raise this event.
        Me.Dirty = True
    End Sub
    ''' <summary>
    ''' A text edit counts as a change only when Mode is not 0; while Mode is 0, the form's Dirty
    ''' state is left alone. Every TextChanged handler in this file uses this same test.
    ''' </summary>
    Private Sub txtFTE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTE.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub txtFTEMultiplier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTEMultiplier.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub chkMultiplierEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiplierEnabled.CheckedChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    ''' <summary>
    ''' txtMonthYear, txtDaysYear and txtHoursDay can also be filled by
    ''' cboWorkCalendar_SelectedIndexChanged, and that handler sets Dirty itself whatever the Mode.
    ''' </summary>
    Private Sub txtMonthYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonthYear.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub txtDaysYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDaysYear.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub txtHoursDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoursDay.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub txtDaysWeek_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDaysWeek.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub txtWorkShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkShift.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    ''' <summary>
    ''' Like the other text handlers, this only marks the form dirty and does no checking of the
    ''' entered value.
    ''' </summary>
    Private Sub txtMaxOverlap_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxOverlap.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    ''' <summary>
    ''' Unlike the text handlers, this sets Dirty first and regardless of Mode, and then toggles
    ''' which pay controls are visible.
    ''' </summary>
    Private Sub cboCalculateFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCalculateFlag.SelectedIndexChanged
        Dirty = True

        Try

            ' Value "M" shows txtMPayRate, its three labels, chkFTEF and cmbMPayType, and hides
            ' Placement1; any other value reverses this. If SelectedValue is Nothing, ToString
            ' throws, and the Catch leaves visibility as it was.
            If (Me.cboCalculateFlag.SelectedValue.ToString() = "M") Then
                Placement1.Visible = False
                txtMPayRate.Visible = True
                TeltanorLabel61.Visible = True
                TeltanorLabel60.Visible = True
                TeltanorLabel59.Visible = True
                chkFTEF.Visible = True
                cmbMPayType.Visible = True
            Else
                Placement1.Visible = True
                txtMPayRate.Visible = False
                TeltanorLabel61.Visible = False
                TeltanorLabel60.Visible = False
                TeltanorLabel59.Visible = False
                chkFTEF.Visible = False
                cmbMPayType.Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The projection amount follows the same Mode-gated rule as the other text boxes.
    ''' </summary>
    Private Sub txtProjectionAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProjectionAmt.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    ''' <summary>
    ''' This handler and every SelectedIndexChanged handler after it set Dirty without checking
    ''' Mode. Selection changes made by code, such as data binding, therefore also mark the form.
    ''' </summary>
    Private Sub cboPosBenefits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPosBenefits.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboProjOpen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProjOpen.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboJobSharing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJobSharing.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboContractType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboContractType.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboExperience_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExperience.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSeniority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeniority.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboBonus1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBonus1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboBonus2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBonus2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboBonus3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBonus3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboBonus4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBonus4.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboBonus5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBonus5.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboCredReq1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCredReq1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboCredReq2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCredReq2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboCredReq3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCredReq3.SelectedIndexChanged
        Dirty = True
    End Sub
    ''' <summary>
    ''' The education, subject, skill, test and experience combo boxes come in numbered groups. Each
    ''' combo box marks the form dirty on its own, with no link between the boxes in a group.
    ''' </summary>
    Private Sub cboEdRequired1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdRequired1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdDegree1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdDegree1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdProgram1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdProgram1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdRequired2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdRequired2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdDegree2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdDegree2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdProgram2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdProgram2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdRequired3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdRequired3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdDegree3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdDegree3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboEdProgram3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEdProgram3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired4.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject4.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired5.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject5.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubRequired6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubRequired6.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSubject6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubject6.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkRequired1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkRequired1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkills1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkills1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkRequired2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkRequired2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkills2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkills2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkRequired3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkRequired3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboSkills3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSkills3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTestRequired1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest1.SelectedIndexChanged
        Dirty = True
    End Sub
    ''' <summary>
    ''' Each test's text box follows the Mode-gated rule even though its paired combo boxes do not.
    ''' </summary>
    Private Sub txtTest1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest1.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboTestRequired2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtTest2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest2.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboTestRequired3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtTest3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest3.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboTestRequired4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired4.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest4.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtTest4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest4.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboTestRequired5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired5.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest5.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtTest5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest5.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboTestRequired6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTestRequired6.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboTest6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest6.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtTest6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTest6.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboExpRequired1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExpRequired1.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboExperience1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExperience1.SelectedIndexChanged
        Dirty = True
    End Sub
    ''' <summary>
    ''' The years-of-experience text boxes follow the Mode-gated rule as well, unlike the experience
    ''' combo boxes next to them.
    ''' </summary>
    Private Sub txtYears1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYears1.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboExpRequired2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExpRequired2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboExperience2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExperience2.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtYears2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYears2.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    Private Sub cboExpRequired3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExpRequired3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub cboExperience3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExperience3.SelectedIndexChanged
        Dirty = True
    End Sub
    Private Sub txtYears3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYears3.TextChanged

        If Me.Mode = 0 Then
        Else
            Dirty = True
        End If

    End Sub
    ''' <summary>
    ''' The grid's Reason argument is ignored; any change the grid reports marks the form dirty,
    ''' whatever the Mode.
    ''' </summary>
    Private Sub grdMain_Dirty(ByVal Reason As String) Handles grdMain.Dirty
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Reloads the job codes and rebinds cboJobCode, keeping the current selection and the form's
    ''' earlier Dirty state.
    ''' </summary>
    Private Sub mnuRefreshJobCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshJobCodes.Click
        Dim wSelectedValue As String
        'Get the selected value
        wSelectedValue = ""
        Try
            ' There is no null check here. If SelectedValue is Nothing, ToString throws and the
            ' Catch leaves wSelectedValue blank, so the blank row is reselected later.
            wSelectedValue = Me.cboJobCode.SelectedValue.ToString
        Catch ex As Exception

        End Try
        'Keep track of whether the form is already dirty:
        Dim wPreviouslyDirty As Boolean = Me.Dirty

        ' The rows below are built from _JobCodes as it stands after this call.
        GlobalServerCalls.GetJobCodeRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")

        ' Clear removes the rows but keeps the columns. The flag makes sure the five columns are
        ' added only once, because adding a column name a second time throws
        ' DuplicateNameException.
        Me._JobCodeDataSet.Clear()
        If Not _JobCodeColumnsAdded Then
            Me._JobCodeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Category", Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Name", Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("NameAbbr", Type.GetType("System.String"))
            _JobCodeColumnsAdded = True
        End If

        ' The blank first row lets the user choose no job code through Value "". Its Description
        ' is all spaces, which sorts before any description that starts with a digit, so the blank
        ' row stays at the top.
        Dim wRow As System.Data.DataRow
        wRow = Me._JobCodeDataSet.NewRow
        wRow("Value") = ""
        wRow("Description") = "       "
        wRow("Category") = ""
        wRow("Name") = ""
        wRow("NameAbbr") = ""
        Me._JobCodeDataSet.Rows.Add(wRow)

        ' When _JobCodes is Nothing, only the blank row is kept. An empty array gives UBound -1,
        ' so the loop does not run.
        If Not IsNothing(_JobCodes) Then
            For I As Integer = 0 To UBound(_JobCodes)
                wRow = Me._JobCodeDataSet.NewRow
                ' Codes are zero-padded to six digits: 42 becomes "000042", and its description
                ' becomes "000042 - " followed by the name. Padding makes text order match numeric
                ' order for codes of up to six digits. Category is padded to four digits in the
                ' same way.
                wRow("Value") = _JobCodes(I).Code.ToString.PadLeft(6, "0"c)
                wRow("Description") = _JobCodes(I).Code.ToString.PadLeft(6, "0"c) & " - " & _JobCodes(I).Name
                wRow("Category") = _JobCodes(I).Category.ToString.PadLeft(4, "0"c)
                wRow("Name") = _JobCodes(I).Name
                wRow("NameAbbr") = _JobCodes(I).NameAbbr
                Me._JobCodeDataSet.Rows.Add(wRow)
            Next
        End If

        'Now, sort the table with the Description first:
        Dim wSortExpression As String = ""
        Dim wSortDirection As String = ""
        Dim wFormatString As String = ""

        wSortExpression = "Description"
        wSortDirection = " ASC"
        wFormatString = "{0} {1}"
        Try
            ' The expression built here is "Description  ASC". If Sort rejects it, the Try leaves
            ' the view unsorted.
            Me._JobCodeDataSet.DefaultView.Sort = String.Format(wFormatString, wSortExpression, wSortDirection)
        Catch ex As Exception

        End Try

        ' A bound DataTable is shown through its DefaultView, so the sort above decides the list
        ' order. Rebinding can raise selection events, which is why Dirty is restored at the end.
        Me.cboJobCode.DataSource = Me._JobCodeDataSet
        Me.cboJobCode.DisplayMember = "Description"
        Me.cboJobCode.ValueMember = "Value"

        Try
            ' The Try keeps a failed reselection, for example of a code that was removed, from
            ' stopping the refresh before Dirty is restored.
            Me.cboJobCode.SelectedValue = wSelectedValue
        Catch ex As Exception

        End Try

        'Restore the dirty status of the system
        Me.Dirty = wPreviouslyDirty
    End Sub
    ''' <summary>
    ''' Follows the same refresh steps as the job codes, but for cboCategory, with two columns and
    ''' four-digit codes. Here the server call's result is assigned to _JobCategories before the
    ''' table is rebuilt.
    ''' </summary>
    Private Sub mnuRefreshJobCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshJobCat.Click
        Dim wSelectedValue As String
        'Get the selected value
        wSelectedValue = ""
        Try
            If Me.cboCategory.SelectedValue IsNot Nothing Then
                wSelectedValue = Me.cboCategory.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try
        'Keep track of whether the form is already dirty:
        Dim wPreviouslyDirty As Boolean = Me.Dirty

        _JobCategories = GlobalServerCalls.GetJobCategoryRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")

        Me._JobCategoriesDataSet.Clear()
        ' The flag stops the two columns from being added again on a later refresh, because Clear
        ' keeps the columns.
        If Not _JobCategoriesColumnsAdded Then
            Me._JobCategoriesDataSet.Columns.Add("Value", Type.GetType("System.String"))
            Me._JobCategoriesDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _JobCategoriesColumnsAdded = True
        End If

        Dim wRow As System.Data.DataRow
        wRow = Me._JobCategoriesDataSet.NewRow
        wRow("Value") = ""
        wRow("Description") = "       "
        Me._JobCategoriesDataSet.Rows.Add(wRow)

        If Not IsNothing(_JobCategories) Then
            For I As Integer = 0 To UBound(_JobCategories)
                wRow = Me._JobCategoriesDataSet.NewRow
                ' Category codes are padded to four digits: 7 becomes "0007", with the description
                ' "0007 - " followed by the name.
                wRow("Value") = _JobCategories(I).Code.ToString.PadLeft(4, "0"c)
                wRow("Description") = _JobCategories(I).Code.ToString.PadLeft(4, "0"c) & " - " & _JobCategories(I).Name
                Me._JobCategoriesDataSet.Rows.Add(wRow)
            Next
        End If

        'Now, sort the table with the Description first:
        Dim wSortExpression As String = ""
        Dim wSortDirection As String = ""
        Dim wFormatString As String = ""

        wSortExpression = "Description"
        wSortDirection = " ASC"
        wFormatString = "{0} {1}"
        Try
            Me._JobCategoriesDataSet.DefaultView.Sort = String.Format(wFormatString, wSortExpression, wSortDirection)
        Catch ex As Exception

        End Try
        ' After the table is rebound, the earlier selection is restored below. A blank earlier
        ' value selects the blank row.
        Me.cboCategory.DataSource = Me._JobCategoriesDataSet
        Me.cboCategory.DisplayMember = "Description"
        Me.cboCategory.ValueMember = "Value"

        Try
            Me.cboCategory.SelectedValue = wSelectedValue
        Catch ex As Exception

        End Try
        'Restore the dirty status of the system
        Me.Dirty = wPreviouslyDirty
    End Sub
    ''' <summary>
    ''' Hands the reload to PopulateSupPosition and then blanks this form's message area and the
    ''' main form's status line. Unlike the other refresh items, it does not save or restore Dirty.
    ''' </summary>
    Private Sub mnuRefreshPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshPosition.Click
        Me.PopulateSupPosition()
        Me.DisplayMessage("")
        EntryPoint._mainForm.DisplayStatus("")
    End Sub
    ''' <summary>
    ''' Follows the same refresh steps for cboLocation, keyed by each location's No.
    ''' </summary>
    Private Sub mnuRefreshLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshLocation.Click
        Dim wSelectedValue As String
        'Get the selected value
        wSelectedValue = ""
        Try
            If Me.cboLocation.SelectedValue IsNot Nothing Then
                wSelectedValue = Me.cboLocation.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try
        'Keep track of whether the form is already dirty:
        Dim wPreviouslyDirty As Boolean = Me.Dirty

        ' The rows below are built from _Locations as it stands after this call.
        GlobalServerCalls.GetLocationRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")

        Me._LocationDataSet.Clear()
        If Not _LocationColumnsAdded Then
            Me._LocationDataSet.Columns.Add("Value", Type.GetType("System.String"))
            Me._LocationDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _LocationColumnsAdded = True
        End If

        Dim wRow As System.Data.DataRow
        wRow = Me._LocationDataSet.NewRow
        wRow("Value") = ""
        wRow("Description") = "       "
        Me._LocationDataSet.Rows.Add(wRow)

        If Not IsNothing(_Locations) Then
            For I As Integer = 0 To UBound(_Locations)
                wRow = Me._LocationDataSet.NewRow
                ' Location numbers are padded to four digits: 15 becomes "0015", with the
                ' description "0015 - " followed by the name.
                wRow("Value") = _Locations(I).No.ToString.PadLeft(4, "0"c)
                wRow("Description") = _Locations(I).No.ToString.PadLeft(4, "0"c) & " - " & _Locations(I).Name
                Me._LocationDataSet.Rows.Add(wRow)
            Next
        End If

        'Now, sort the table with the Description first:
        Dim wSortExpression As String = ""
        Dim wSortDirection As String = ""
        Dim wFormatString As String = ""

        wSortExpression = "Description"
        wSortDirection = " ASC"
        wFormatString = "{0} {1}"
        Try
            Me._LocationDataSet.DefaultView.Sort = String.Format(wFormatString, wSortExpression, wSortDirection)
        Catch ex As Exception

        End Try
        Me.cboLocation.DataSource = Me._LocationDataSet
        Me.cboLocation.DisplayMember = "Description"
        Me.cboLocation.ValueMember = "Value"

        Try
            Me.cboLocation.SelectedValue = wSelectedValue
        Catch ex As Exception

        End Try
        'Restore the dirty status of the system
        Me.Dirty = wPreviouslyDirty
    End Sub
    ''' <summary>
    ''' Besides Value and Description, this table carries MonthsYear, DaysYear and HoursYear.
    ''' cboWorkCalendar_SelectedIndexChanged reads those columns to fill empty fields.
    ''' </summary>
    Private Sub mnuRefreshWorkCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshWorkCalendar.Click
        Dim wSelectedValue As String
        'Get the selected value
        wSelectedValue = ""
        Try
            If Me.cboWorkCalendar.SelectedValue IsNot Nothing Then
                wSelectedValue = Me.cboWorkCalendar.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try
        'Keep track of whether the form is already dirty:
        Dim wPreviouslyDirty As Boolean = Me.Dirty

        ' Unlike the other refreshes, this request passes CurrentYear4Digits rather than an empty
        ' string.
        GlobalServerCalls.GetWorkCalendarRecords(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits)

        Me._WorkCalendarDataSet.Clear()
        If Not _WorkCalendarColumnsAdded Then
            Me._WorkCalendarDataSet.Columns.Add("Value", Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("Description", Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("MonthsYear", Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("DaysYear", Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("HoursYear", Type.GetType("System.String"))
            _WorkCalendarColumnsAdded = True
        End If

        Dim wRow As System.Data.DataRow
        ' The blank row's figures are "0", but its Value "" makes the selection handler skip the
        ' lookup, so these zeros are never copied into the fields.
        wRow = Me._WorkCalendarDataSet.NewRow
        wRow("Value") = ""
        wRow("Description") = "       "
        wRow("MonthsYear") = "0"
        wRow("DaysYear") = "0"
        wRow("HoursYear") = "0"
        Me._WorkCalendarDataSet.Rows.Add(wRow)

        If Not IsNothing(_WorkCalendar) Then
            For I As Integer = 0 To UBound(_WorkCalendar)
                wRow = Me._WorkCalendarDataSet.NewRow
                ' Calendar is used without padding, so the list is ordered by the plain text of
                ' each Calendar followed by its name.
                wRow("Value") = _WorkCalendar(I).Calendar
                wRow("Description") = _WorkCalendar(I).Calendar & " - " & _WorkCalendar(I).Name
                wRow("MonthsYear") = _WorkCalendar(I).MonthsPerYear
                wRow("DaysYear") = _WorkCalendar(I).WorkDays
                ' HoursYear holds the calendar's HoursPerDay. The selection handler multiplies it
                ' by the FTE when _op_factor_hours is set.
                wRow("HoursYear") = _WorkCalendar(I).HoursPerDay
                Me._WorkCalendarDataSet.Rows.Add(wRow)
            Next
        End If

        'Now, sort the table with the Description first:
        Dim wSortExpression As String = ""
        Dim wSortDirection As String = ""
        Dim wFormatString As String = ""

        wSortExpression = "Description"
        wSortDirection = " ASC"
        wFormatString = "{0} {1}"
        Try
            Me._WorkCalendarDataSet.DefaultView.Sort = String.Format(wFormatString, wSortExpression, wSortDirection)
        Catch ex As Exception

        End Try
        ' Rebinding can raise cboWorkCalendar_SelectedIndexChanged, which fills empty fields and
        ' sets Dirty. The restore below resets Dirty, but any fields filled this way keep their
        ' new values.
        Me.cboWorkCalendar.DataSource = Me._WorkCalendarDataSet
        Me.cboWorkCalendar.DisplayMember = "Description"
        Me.cboWorkCalendar.ValueMember = "Value"

        Try
            ' Reselecting can raise the selection handler again. It fills only fields that are
            ' still empty, so fields filled earlier keep their values.
            Me.cboWorkCalendar.SelectedValue = wSelectedValue
        Catch ex As Exception

        End Try
        'Restore the dirty status of the system
        Me.Dirty = wPreviouslyDirty
    End Sub

End Class
