' Loads one interface rule record from _IntRules into the form and reacts to user edits. Setdata
' reads the record type from the selected row key, ticks the matching radio button and fills the
' combos, checkboxes and the two hour grids. Each radio button handler then calls DisplayFields,
' which shows, hides and enables controls for one of three layouts: global site, global leave
' group, or site plus leave group. The grid handlers limit and reformat typed hours to two
' decimals. Nearly every handler sets Dirty, and _FormLoading keeps the leave-group reload from
' running while Setdata fills the form.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Dialogs
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmIRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Sets _FormLoading before any control is touched, so the leave-group SelectedValueChanged
    ''' handler skips its grid reload while values are assigned here. The Finally block clears Dirty
    ''' because the radio and combo handlers fired by these assignments all set it. Any exception is
    ''' swallowed, which can leave the form partly filled, but Finally still runs.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True

            With _IntRules

                ' Mid is 1-based, so this reads the eighth character of the row key: "1" is global
                ' site, "2" is global leave group, "3" is site plus leave group. Any other
                ' character leaves the radio buttons and combos unchanged.
                Select Case Mid(_mainForm.GetRowKeyValue, 8, 1)
                    Case "1"
                        ' Setting Checked raises the radio CheckedChanged handlers, which run
                        ' DisplayFields for the new layout before the remaining values below are
                        ' assigned.
                        rbGlobalLeaveGroup.Checked = False
                        rbGlobalSite.Checked = True
                        rbSiteLeaveGroup.Checked = False

                        ' In COPY mode the site and leave group combos are not filled from the
                        ' record, so the copy's key fields do not come from the source row.
                        If Me.Mode <> TELTANOREnumerations.DATA_FORM_MODE.COPY Then
                            cboLeaveGroups.SelectedValue = ""
                            cboSites.SelectedValue = .DaiSiteNo
                        End If
                        ' Pads the numeric extension to four digits, e.g. 7 becomes "0007".
                        qtxtExtSiteNum.Text = .DaiSiteNoExt.ToString.PadLeft(4, "0"c)
                        ' Only the exact flag "Y" ticks the box, and any other value clears it.
                        ' The same rule applies to the other flag checkboxes below.
                        qchkSiteDemo.Checked = CBool(IIf(.DaiLoadSiteFlag = "Y", True, False))
                        cboGSDownloadEmpDemoData.SelectedValue = .DaiLoadEmpFlag
                        cboGSIgnoreEmpWorkDay.SelectedValue = .DaiIgnoreMaxFlag
                        cboGSUseMappingRules.SelectedValue = .DaiUseMapFlag

                    Case "2"
                        rbGlobalLeaveGroup.Checked = True
                        rbGlobalSite.Checked = False
                        rbSiteLeaveGroup.Checked = False

                        If Me.Mode <> TELTANOREnumerations.DATA_FORM_MODE.COPY Then
                            cboLeaveGroups.SelectedValue = .DaiLeaveGroup
                            cboSites.SelectedValue = ""
                        End If

                        ' In the global leave group layout, DisplayFields relabels this checkbox
                        ' as the employee demographic option, so it holds DaiLoadEmpFlag here
                        ' rather than the site flag.
                        qchkSiteDemo.Checked = CBool(IIf(.DaiLoadEmpFlag = "Y", True, False))
                        qchkIgnoreEmp.Checked = CBool(IIf(.DaiIgnoreMaxFlag = "Y", True, False))
                        qchkUseMapping.Checked = CBool(IIf(.DaiUseMapFlag = "Y", True, False))

                        ' Grids are editable only when mapping rules are used. This repeats the
                        ' rule in qchkUseMapping_CheckedChanged because that handler ran while the
                        ' checkbox still held its earlier state.
                        If qchkUseMapping.Checked = True Then
                            qgrdDays.Enabled = True
                            qgrdGlobalSite.Enabled = True
                        Else
                            qgrdDays.Enabled = False
                            qgrdGlobalSite.Enabled = False
                        End If

                    Case "3"
                        rbGlobalLeaveGroup.Checked = False
                        rbGlobalSite.Checked = False
                        rbSiteLeaveGroup.Checked = True

                        If Me.Mode <> TELTANOREnumerations.DATA_FORM_MODE.COPY Then
                            cboLeaveGroups.SelectedValue = .DaiLeaveGroup
                            cboSites.SelectedValue = .DaiSiteNo
                        End If

                        cboGSDownloadEmpDemoData.SelectedValue = .DaiLoadEmpFlag
                        cboGSIgnoreEmpWorkDay.SelectedValue = .DaiIgnoreMaxFlag
                        cboGSUseMappingRules.SelectedValue = .DaiUseMapFlag
                End Select

                ' The grids are filled after the Select Case, so they come after any DisplayFields
                ' run set off by the radio changes. Zero values are skipped and leave the cell as
                ' it is. Nonzero values are shown with two decimals, e.g. 7.5 becomes "7.50".
                If .DaiFromHrs11 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_FROM_HOURS, 0).Value = .DaiFromHrs11.ToString("N2")
                End If
                If .DaiToHrs11 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_TO_HOURS, 0).Value = .DaiToHrs11.ToString("N2")
                End If
                If .DaiAbsHrs1 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_ABS_HOURS, 0).Value = .DaiAbsHrs1.ToString("N2")
                End If

                ' Row n of qgrdGlobalSite takes DaiFromHrs1n, DaiToHrs1n and DaiAbsHrsn.
                If .DaiFromHrs12 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_FROM_HOURS, 1).Value = .DaiFromHrs12.ToString("N2")
                End If
                If .DaiToHrs12 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_TO_HOURS, 1).Value = .DaiToHrs12.ToString("N2")
                End If
                If .DaiAbsHrs2 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_ABS_HOURS, 1).Value = .DaiAbsHrs2.ToString("N2")
                End If

                If .DaiFromHrs13 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_FROM_HOURS, 2).Value = .DaiFromHrs13.ToString("N2")
                End If
                If .DaiToHrs13 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_TO_HOURS, 2).Value = .DaiToHrs13.ToString("N2")
                End If
                If .DaiAbsHrs3 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_ABS_HOURS, 2).Value = .DaiAbsHrs3.ToString("N2")
                End If

                If .DaiFromHrs14 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_FROM_HOURS, 3).Value = .DaiFromHrs14.ToString("N2")
                End If
                If .DaiToHrs14 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_TO_HOURS, 3).Value = .DaiToHrs14.ToString("N2")
                End If
                If .DaiAbsHrs4 <> 0 Then
                    qgrdGlobalSite.Item(_GRD_ABS_HOURS, 3).Value = .DaiAbsHrs4.ToString("N2")
                End If

                ' qgrdDays follows the same layout from the 2x fields. Its absence values are day
                ' counts (DaiAbsDays1 to 4), but they still go into the _GRD_ABS_HOURS column.
                If .DaiFromHrs21 <> 0 Then
                    qgrdDays.Item(_GRD_FROM_HOURS, 0).Value = .DaiFromHrs21.ToString("N2")
                End If
                If .DaiToHrs21 <> 0 Then
                    qgrdDays.Item(_GRD_TO_HOURS, 0).Value = .DaiToHrs21.ToString("N2")
                End If
                If .DaiAbsDays1 <> 0 Then
                    qgrdDays.Item(_GRD_ABS_HOURS, 0).Value = .DaiAbsDays1.ToString("N2")
                End If

                If .DaiFromHrs22 <> 0 Then
                    qgrdDays.Item(_GRD_FROM_HOURS, 1).Value = .DaiFromHrs22.ToString("N2")
                End If
                If .DaiToHrs22 <> 0 Then
                    qgrdDays.Item(_GRD_TO_HOURS, 1).Value = .DaiToHrs22.ToString("N2")
                End If
                If .DaiAbsDays2 <> 0 Then
                    qgrdDays.Item(_GRD_ABS_HOURS, 1).Value = .DaiAbsDays2.ToString("N2")
                End If

                If .DaiFromHrs23 <> 0 Then
                    qgrdDays.Item(_GRD_FROM_HOURS, 2).Value = .DaiFromHrs23.ToString("N2")
                End If
                If .DaiToHrs23 <> 0 Then
                    qgrdDays.Item(_GRD_TO_HOURS, 2).Value = .DaiToHrs23.ToString("N2")
                End If
                If .DaiAbsDays3 <> 0 Then
                    qgrdDays.Item(_GRD_ABS_HOURS, 2).Value = .DaiAbsDays3.ToString("N2")
                End If

                If .DaiFromHrs24 <> 0 Then
                    qgrdDays.Item(_GRD_FROM_HOURS, 3).Value = .DaiFromHrs24.ToString("N2")
                End If
                If .DaiToHrs24 <> 0 Then
                    qgrdDays.Item(_GRD_TO_HOURS, 3).Value = .DaiToHrs24.ToString("N2")
                End If
                If .DaiAbsDays4 <> 0 Then
                    qgrdDays.Item(_GRD_ABS_HOURS, 3).Value = .DaiAbsDays4.ToString("N2")
                End If

                ' Builds the status bar audit text from the record's audit user, date and time.
                tslAudit.Text = CreateAuditInfo(.DaiAuditId, .DaiAuditDate, .DaiAuditTime)
            End With

        Catch ex As Exception

        Finally
            Me.Dirty = False
            _FormLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' Removes itself from _SCB.NotifyServerTimeout, so it handles one timeout per subscription. A
    ''' failed RemoveHandler is ignored, so _IsProcessing is still cleared.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch exNotUsed As Exception
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Joins the text of txtCode1 to txtCode5 in order, each padded to four characters. For example
    ''' "AB" and "C" give "AB  C   ". Text longer than four characters is not cut. Only controls
    ''' placed directly on the form are found, and missing ones are skipped.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim strCode As String = ""
        Dim nFilterCount As Integer
        Dim txtControl As TELTANORTextBox

        For nFilterCount = 1 To 5
            Dim controlName As String = "txtCode" & nFilterCount.ToString
            If Me.Controls.ContainsKey(controlName) Then
                txtControl = CType(Me.Controls(controlName), TELTANORTextBox)
                strCode &= txtControl.Text.PadRight(4, " "c)
            End If
        Next nFilterCount

        Return strCode
    End Function

    ''' <summary>
    ''' Runs only for user changes. While Setdata is loading, the early exit keeps the grid from
    ''' being reset under the loaded values.
    ''' </summary>
    Private Sub cboLeaveGroups_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLeaveGroups.SelectedValueChanged
        If _FormLoading = True Then Exit Sub

        Call LoadBlankGrid()

        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' The three radio handlers clear the other two buttons by hand, so exactly one layout is
    ''' active. Clearing a button raises its own handler, which then only sets Dirty because it is
    ''' no longer checked.
    ''' </summary>
    Private Sub rbGlobalSite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGlobalSite.CheckedChanged
        If rbGlobalSite.Checked = True Then
            rbGlobalLeaveGroup.Checked = False
            rbSiteLeaveGroup.Checked = False
            Call DisplayFields()
        End If

        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Same pattern as rbGlobalSite_CheckedChanged, for the global leave group layout.
    ''' </summary>
    Private Sub rbGlobalLeaveGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGlobalLeaveGroup.CheckedChanged
        If rbGlobalLeaveGroup.Checked = True Then
            rbGlobalSite.Checked = False
            rbSiteLeaveGroup.Checked = False
            Call DisplayFields()
        End If

        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Same pattern, for the site plus leave group layout.
    ''' </summary>
    Private Sub rbSiteLeaveGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSiteLeaveGroup.CheckedChanged
        If rbSiteLeaveGroup.Checked = True Then
            rbGlobalSite.Checked = False
            rbGlobalLeaveGroup.Checked = False
            Call DisplayFields()
        End If

        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Chooses the layout from whichever radio button is checked. When none is checked, nothing
    ''' changes.
    ''' </summary>
    Private Sub DisplayFields()
        ' Global leave group: only the leave group is keyed, the three flags are checkboxes, and
        ' both grids follow qchkUseMapping.
        If rbGlobalLeaveGroup.Checked = True Then
            cboLeaveGroups.Visible = True
            TeltanorLabel1.Visible = True
            cboSites.Visible = False
            TeltanorLabel2.Visible = False
            TeltanorLabel3.Visible = False
            qtxtExtSiteNum.Visible = False
            qchkSiteDemo.Visible = True
            qchkSiteDemo.Text = "Download Employee Demographic Data?"
            ' The checkbox is moved because its label text differs in length between layouts.
            qchkSiteDemo.Left = 59
            qchkIgnoreEmp.Visible = True
            qchkUseMapping.Visible = True
            TeltanorLabel4.Visible = False
            cboGSDownloadEmpDemoData.Visible = False
            TeltanorLabel5.Visible = False
            cboGSIgnoreEmpWorkDay.Visible = False
            TeltanorLabel6.Visible = False
            cboGSUseMappingRules.Visible = False

            ' Turning mapping off both disables and reloads the grids, so hours entered earlier do
            ' not stay behind unseen.
            If qchkUseMapping.Checked = False Then
                qgrdGlobalSite.Enabled = False
                qgrdDays.Enabled = False
                Call LoadBlankGrid()
            Else
                qgrdGlobalSite.Enabled = True
                qgrdDays.Enabled = True
            End If

        ElseIf rbGlobalSite.Checked Then
            cboLeaveGroups.Visible = False
            TeltanorLabel1.Visible = False
            cboSites.Visible = True
            TeltanorLabel2.Visible = True
            TeltanorLabel3.Visible = True
            qtxtExtSiteNum.Visible = True
            qchkSiteDemo.Text = "Download Site Demographic Data?"
            qchkSiteDemo.Left = 83
            qchkSiteDemo.Visible = True
            qchkIgnoreEmp.Visible = False
            qchkUseMapping.Visible = False
            TeltanorLabel4.Visible = True
            cboGSDownloadEmpDemoData.Visible = True
            TeltanorLabel5.Visible = True
            cboGSIgnoreEmpWorkDay.Visible = True
            TeltanorLabel6.Visible = True
            cboGSUseMappingRules.Visible = True
            ' Drop-downs are loaded before cboGSUseMappingRules.SelectedValue is read, so the
            ' check below sees the reloaded list.
            Call LoadDropDowns()

            ' Only qgrdGlobalSite is switched in this layout. qgrdDays keeps whatever enabled
            ' state it had.
            If cboGSUseMappingRules.SelectedValue.ToString <> "Y" Then
                qgrdGlobalSite.Enabled = False
                Call LoadBlankGrid()
            Else
                qgrdGlobalSite.Enabled = True
            End If
        ElseIf rbSiteLeaveGroup.Checked Then

            cboLeaveGroups.Visible = True
            TeltanorLabel1.Visible = True
            cboSites.Visible = True
            TeltanorLabel2.Visible = True
            TeltanorLabel3.Visible = False
            qtxtExtSiteNum.Visible = False
            qchkSiteDemo.Visible = False
            qchkIgnoreEmp.Visible = False
            qchkUseMapping.Visible = False
            TeltanorLabel4.Visible = True
            cboGSDownloadEmpDemoData.Visible = True
            TeltanorLabel5.Visible = True
            cboGSIgnoreEmpWorkDay.Visible = True
            TeltanorLabel6.Visible = True
            cboGSUseMappingRules.Visible = True
            Call LoadDropDowns()

            If cboGSUseMappingRules.SelectedValue.ToString <> "Y" Then
                qgrdGlobalSite.Enabled = False
                Call LoadBlankGrid()
            Else
                qgrdGlobalSite.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by both grids. Cell editors accept non-negative amounts with two decimals up to
    ''' 99.99. MaxLength 5 fits exactly "99.99".
    ''' </summary>
    Private Sub qgrdDays_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdGlobalSite.EditingControlShowing, qgrdDays.EditingControlShowing
        Dim txtBox = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)

        With txtBox
            .DisplayZeroWhenEmpty = True
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .MaxAmount = 99.99
            .AllowNegativeNumbers = False
            .MaxLength = 5
        End With

    End Sub

    ''' <summary>
    ''' Rewrites a typed value with two decimals, e.g. "3" becomes "3.00", and blanks the cell for
    ''' zero. An empty cell is left alone. Text that is not a number fails in CDbl at the If, so the
    ''' outer Catch leaves it as typed.
    ''' </summary>
    Private Sub qgrdGlobalSite_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdGlobalSite.CellEndEdit
        Dim nRowIndex As Integer
        Dim nColIndex As Integer
        Dim oCell As DataGridViewCell

        nRowIndex = e.RowIndex
        nColIndex = e.ColumnIndex
        oCell = qgrdGlobalSite.Rows(nRowIndex).Cells(nColIndex)

        Try

            Dim strTempValue As String = CType(qgrdGlobalSite.Rows(e.RowIndex).Cells(qgrdGlobalSite.Columns(e.ColumnIndex).Index).Value, String)

            If (strTempValue <> Nothing AndAlso strTempValue <> "") Then
                If CDbl(strTempValue) <> 0 Then
                    Try
                        qgrdGlobalSite.Item(e.ColumnIndex, e.RowIndex).Value = CDbl(strTempValue).ToString("N2")

                    Catch ex As Exception
                        qgrdGlobalSite.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Else
                    qgrdGlobalSite.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                End If
            End If

        Catch

        End Try

        ' EndEdit and Dirty run whether or not the value was reformatted.
        qgrdGlobalSite.EndEdit()
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Same normalisation as qgrdGlobalSite_CellEndEdit, applied to qgrdDays.
    ''' </summary>
    Private Sub qgrdDays_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdDays.CellEndEdit

        Dim nRowIndex As Integer
        Dim nColIndex As Integer
        Dim oCell As DataGridViewCell

        nRowIndex = e.RowIndex
        nColIndex = e.ColumnIndex
        oCell = qgrdDays.Rows(nRowIndex).Cells(nColIndex)

        Dim strTempValue As [String]
        Try

            strTempValue = CType(qgrdDays.Rows(e.RowIndex).Cells(qgrdDays.Columns(e.ColumnIndex).Index).Value, String)

            If (strTempValue <> Nothing AndAlso strTempValue <> "") Then
                If CDbl(strTempValue) <> 0 Then
                    Try
                        qgrdDays.Item(e.ColumnIndex, e.RowIndex).Value = CDbl(strTempValue).ToString("N2")

                    Catch ex As Exception
                        qgrdDays.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Else
                    qgrdDays.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                End If
            End If

        Catch
        End Try
        qgrdDays.EndEdit()
        Me.Dirty = True

    End Sub

    ''' <summary>
    ''' The checkbox controls the grids only in the global leave group layout, where it is visible.
    ''' In the other layouts cboGSUseMappingRules has this role.
    ''' </summary>
    Private Sub qchkUseMapping_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qchkUseMapping.CheckedChanged
        If rbGlobalLeaveGroup.Checked Then
            If qchkUseMapping.Checked = False Then
                qgrdDays.Enabled = False
                qgrdGlobalSite.Enabled = False
            Else
                qgrdDays.Enabled = True
                qgrdGlobalSite.Enabled = True
            End If
        End If
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Acts only while the combo is visible, in the global site and site plus leave group layouts.
    ''' "Y" enables both grids, and any other value disables them without clearing them.
    ''' </summary>
    Private Sub cboGSUseMappingRules_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGSUseMappingRules.SelectedIndexChanged
        If cboGSUseMappingRules.Visible = True Then
            If cboGSUseMappingRules.SelectedValue.ToString = "Y" Then
                qgrdDays.Enabled = True
                qgrdGlobalSite.Enabled = True
            Else
                qgrdDays.Enabled = False
                qgrdGlobalSite.Enabled = False
            End If
        End If
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' The remaining handlers only mark the form as changed. Values set by Setdata also set Dirty,
    ''' but Setdata clears it in Finally.
    ''' </summary>
    Private Sub cboSites_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSites.SelectedIndexChanged
        Me.Dirty = True
    End Sub

    Private Sub cboLeaveGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeaveGroups.SelectedIndexChanged
        Me.Dirty = True
    End Sub

    Private Sub qtxtExtSiteNum_TextChanged(sender As Object, e As EventArgs) Handles qtxtExtSiteNum.TextChanged
        Me.Dirty = True
    End Sub

    Private Sub qchkSiteDemo_CheckedChanged(sender As Object, e As EventArgs) Handles qchkSiteDemo.CheckedChanged
        Me.Dirty = True
    End Sub

    Private Sub qchkIgnoreEmp_CheckedChanged(sender As Object, e As EventArgs) Handles qchkIgnoreEmp.CheckedChanged
        Me.Dirty = True
    End Sub

    Private Sub cboGSDownloadEmpDemoData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGSDownloadEmpDemoData.SelectedIndexChanged
        Me.Dirty = True
    End Sub

    Private Sub cboGSIgnoreEmpWorkDay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGSIgnoreEmpWorkDay.SelectedIndexChanged
        Me.Dirty = True
    End Sub

End Class
