' Complex masterfiles, absence and district files (J89 hospitals, J90 district profiles, J96 accrual
' rules, J98 absence indices, J100 absence interface rules), driven from frmMain as the user drives them.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J89_Hospitals()
        ' Runs the shared add/list/change/navigate/delete job for hospital codes H891 and H892;
        ' the two functions read the code and name back from the form, and "Code is required" is
        ' the message the form's own check is expected to give.
        Job(Of frmHOMF)("HO", "H891", "H892",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.qtxtAbbr.Text = "J89"
                f.txtCity.Text = "J89 CITY"
                ' The type combo is set by its value, not by the text Pick matches.
                f.cmbType.SelectedValue = "PR"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J90_DistrictProfiles()
        Job(Of frmDPMF)("DP", "91", "92",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                ' The three IDs take the code as a suffix, so code "91" gives SUI91, FICA91 and
                ' SIT91, and an empty code gives the bare prefixes.
                f.txtSUIID.Text = "SUI" & code : f.txtFICAID.Text = "FICA" & code : f.txtSITID.Text = "SIT" & code
                f.txtPercent1.Text = "1.2500"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    ''' <summary>A leave group (LG, a simple file) whose additional data holds the leave-group fields: hours, bucket
    ''' names and service-year codes (0-4, 5-9 ... years).</summary>
    Private Sub AddAbsenceLeaveGroup(code As String, buckets As String(), serviceYears As String())
        ' The layout has six fixed characters, then 11 bucket names of 20 characters each, 12
        ' service-year codes of 4, then 12 two-digit low years and 12 two-digit high years, for
        ' 322 characters. With service years {"01","02"} the lows are 00,05 and the highs 04,09,
        ' and unused slots are 00. PadRight never truncates, so a bucket name over 20 characters
        ' or a code over 4 would shift every later field.
        Dim data As String = "H" & "00800" &
            String.Concat(Enumerable.Range(0, 11).Select(Function(i) If(i < buckets.Length, buckets(i), "").PadRight(20))) &
            String.Concat(Enumerable.Range(0, 12).Select(Function(i) If(i < serviceYears.Length, serviceYears(i), "").PadRight(4))) &
            String.Concat(Enumerable.Range(0, 12).Select(Function(i) If(i < serviceYears.Length, i * 5, 0).ToString("00"))) &
            String.Concat(Enumerable.Range(0, 12).Select(Function(i) If(i < serviceYears.Length, i * 5 + 4, 0).ToString("00")))
        ' The leave-group record is 30 spaces, the name padded to 30, the abbreviation padded to 8
        ' and 16 spaces, so the leave-group data starts at character 84. For code 98 the name is
        ' "98 GROUP" and the abbreviation is "LG98".
        AddRecord("LG", code, Space(30) & (code & " GROUP").PadRight(30) & ("LG" & code).PadRight(8) & Space(16) & data)
    End Sub

    ''' <summary>AC, Add New No Preload, on a new leave group (as AddAbsenceLeaveGroup) and its first service years.</summary>
    Private Function NewAccrualRules(code As String, buckets As String(), serviceYears As String()) As frmACMF
        ' The group must be on file before the form opens, so its combo can list it.
        AddAbsenceLeaveGroup(code, buckets, serviceYears)
        CloseLeftForms()
        Click("AC")
        Dim f As frmACMF = Open(Of frmACMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 ' The trailing " - " matches the entry for exactly this code, since entries show
                 ' code, a dash and the name.
                 Pick(f.cboLeaveGroups, code & " - ")
                 Pick(f.cboServiceYears, "01")
             End Sub)
        ' The form is returned still open on Add New, and the caller saves and closes it.
        Return f
    End Function

    <Fact>
    Public Sub J98_AbsenceIndices()
        ' Two buckets are given, so the bucket grid has a second row to borrow from.
        AddAbsenceLeaveGroup("98", {"SICK", "VACATION"}, {"01"})
        ' Reasons 81 and 82 combine with group 98 into the keys 98-81 and 98-82, which the
        ' read-back functions rebuild from the two combos' values.
        AddRecord("AR", "81", Space(30) & "J98 REASON 81".PadRight(30) & "AR81    ")
        AddRecord("AR", "82", Space(30) & "J98 REASON 82".PadRight(30) & "AR82    ")
        nameColumn = 0
        Job(Of frmAIMF)("AI", "98-81", "98-82",
            Sub(f, code, name)
                ' An empty code fills the form for the form's own check, whose expected message is
                ' the last argument.
                If code = "" Then
                    ' A second bucket to borrow from without a first.
                    Pick(f.cboLeaveGroups, "98 - ")
                    f.qgrdLeaveBuckets.Item(4, 0).Value = "2"
                    ' Returning here leaves the reason and sequence rule unset, so only the
                    ' borrow-bucket order can be what the check rejects.
                    Return
                End If
                Pick(f.cboLeaveGroups, "98 - ")
                ' Substring(3) drops the "98-" prefix, so "98-81" picks reason "81 - ".
                Pick(f.cboAbsenceReasons, code.Substring(3) & " - ")
                Pick(f.cboSequenceRule, "Sequential")
            End Sub,
            Function(f) CStr(f.cboLeaveGroups.SelectedValue) & "-" & CStr(f.cboAbsenceReasons.SelectedValue),
            Function(f) CStr(f.cboLeaveGroups.SelectedValue) & "-" & CStr(f.cboAbsenceReasons.SelectedValue),
            "Please select the borrow buckets serially", names:={"", "", ""})
        ' Adding, the leave group the list preselects shows its buckets.
        AddAbsenceLeaveGroup("00", {"J98 FIRST"}, {"01"})
        Dim first As frmAIMF = Open(Of frmAIMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' On Add New, group 00 is expected to be the preselected group, and row 0, column 1 of the
        ' bucket grid is expected to show its single bucket name.
        Assert.Equal("00", h.Ui(Function() CStr(first.cboLeaveGroups.SelectedValue)))
        Assert.Equal("J98 FIRST", h.Ui(Function() CStr(first.qgrdLeaveBuckets.Item(1, 0).Value)))
        Close(first)
    End Sub

    <Fact>
    Public Sub J96_AccrualRules()
        AddAbsenceLeaveGroup("96", {"SICK"}, {"01", "02"})
        nameColumn = 0
        Job(Of frmACMF)("AC", "96-01", "96-02",
            Sub(f, code, name)
                Pick(f.cboLeaveGroups, "96 - ")
                ' An empty code still picks service year 01, so the form reaches the bucket check.
                ' "96-02".Substring(3) gives "02".
                Pick(f.cboServiceYears, If(code = "", "01", code.Substring(3)))
                ' Bucket 1 (the only one the group names): rate, carry over, maximum, probation and reset values.
                Dim values As String() = If(code = "", {"1.00", "10.00", "5.00", "0.00", "0.00"}, {"1.00", "2.00", "5.00", "0.00", "0.00"})
                Dim columns As String() = {"ACCR_RATE", "CARRY_OVER", "MAX_ACCR", "PROB_VALUE", "RESET_VAL"}
                For i As Integer = 0 To 4
                    ' Cells are addressed by column name, so the values do not depend on the
                    ' grid's column order.
                    f.qgrdACBuckets.Item(columns(i), 0).Value = values(i)
                Next
            End Sub,
            Function(f) CStr(f.cboLeaveGroups.SelectedValue) & "-" & CStr(f.cboServiceYears.SelectedValue),
            Function(f) CStr(f.cboLeaveGroups.SelectedValue) & "-" & CStr(f.cboServiceYears.SelectedValue),
            "Carry Over amount must be less than or equal to Maximum Accrual", names:={"", "", ""})
        ' A new rule copies the buckets of another service-year rule of its group.
        Click("AC")
        Dim copy As frmACMF = Open(Of frmACMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 Pick(copy.cboLeaveGroups, "96 - ")
                 Pick(copy.cboServiceYears, "02")
                 ' "01 (" selects service year 01's rule as the one to copy from.
                 Pick(copy.cboServiceYearsCopy, "01 (")
             End Sub)
        ' Carry over 2.00 can only come from the saved 96-01 rule's bucket, since nothing was
        ' typed into this form.
        Assert.Equal("2.00", h.Ui(Function() CStr(copy.qgrdACBuckets.Item("CARRY_OVER", 0).Value)))
        ' Adding 96-02 again succeeds only if the job left no 96-02 record behind.
        Assert.Equal("Add complete.", Press(copy, "tsbSave"))
        Close(copy)
    End Sub

    <Fact>
    Public Sub J100_AbsenceInterfaceRules()
        For Each site As String In {"1001", "1003"}
            ' The key is district "01" followed by the site, so site 1001 gives "011001". The
            ' record is padded out to the LOCATION record's size.
            AddRecord("LOC", "01" & site, ("01" & site & ("J100 SITE " & site).PadRight(30)).PadRight(TELTANORSystem.Databases.PERPAY.LOCATION.GetSize("")))
        Next
        nameColumn = 0
        Job(Of frmIRMF)("IR", "1001", "1003",
            Sub(f, code, name)
                f.rbGlobalSite.Checked = True
                ' An empty code picks nothing, which leads to the "Site Number is required."
                ' check.
                Pick(f.cboSites, If(code = "", "", code & " - "))
                ' The external site number is 9 followed by the code's last three digits: 1001
                ' gives 9001, and an empty code gives just "9".
                f.qtxtExtSiteNum.Text = "9" & Right(code, 3)
                Pick(f.cboGSDownloadEmpDemoData, "Yes")
                Pick(f.cboGSIgnoreEmpWorkDay, "No")
                Pick(f.cboGSUseMappingRules, "No")
            End Sub,
            Function(f) CStr(f.cboSites.SelectedValue), Function(f) CStr(f.cboSites.SelectedValue),
            "Site Number is required.", names:={"", "", ""})
        ' A rule of a leave group alone is listed by its leave group and opens as one.
        AddAbsenceLeaveGroup("61", {"SICK"}, {"01"})
        Dim rule As frmIRMF = Open(Of frmIRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' On Add New, every key control must be editable.
        Assert.True(h.Ui(Function() rule.grpDefault.Enabled AndAlso rule.cboLeaveGroups.Enabled AndAlso rule.cboSites.Enabled), "The key is not open when adding")
        h.Ui(Sub()
                 rule.rbGlobalLeaveGroup.Checked = True
                 Pick(rule.cboLeaveGroups, "61 - ")
             End Sub)
        Assert.Equal("Add complete.", Press(rule, "tsbSave"))
        Close(rule)
        Click("IR")
        SelectRow("61")
        rule = Open(Of frmIRMF)(m.tsmChange)
        Assert.True(h.Ui(Function() rule.rbGlobalLeaveGroup.Checked), "Not opened as a leave-group rule")
        Assert.Equal("61", h.Ui(Function() CStr(rule.cboLeaveGroups.SelectedValue)))
        ' Opened with Change, the key controls are expected to be locked.
        Assert.False(h.Ui(Function() rule.grpDefault.Enabled OrElse rule.cboLeaveGroups.Enabled), "The key is open when changing")
        Close(rule)
        ' A rule of a site and leave group keeps its hours mapping to the hundredth.
        rule = Open(Of frmIRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 rule.rbSiteLeaveGroup.Checked = True
                 Pick(rule.cboSites, "1001 - ") : Pick(rule.cboLeaveGroups, "61 - ")
                 Pick(rule.cboGSDownloadEmpDemoData, "Yes") : Pick(rule.cboGSIgnoreEmpWorkDay, "No") : Pick(rule.cboGSUseMappingRules, "Yes")
                 ' The first row of the hours-mapping grid gets three values, each with two
                 ' decimals.
                 rule.qgrdGlobalSite.Item(0, 0).Value = "0.25" : rule.qgrdGlobalSite.Item(1, 0).Value = "4.50" : rule.qgrdGlobalSite.Item(2, 0).Value = "3.75"
             End Sub)
        Assert.Equal("Add complete.", Press(rule, "tsbSave"))
        Close(rule)
        Click("IR")
        ' A site and leave-group rule is listed under the site followed by the group: 1001 and 61
        ' give "100161".
        SelectRow("100161")
        rule = Open(Of frmIRMF)(m.tsmChange)
        ' The three cells, joined with "|", must read back exactly as entered, hundredths
        ' included.
        Assert.Equal("0.25|4.50|3.75", h.Ui(Function() String.Join("|", Enumerable.Range(0, 3).Select(Function(c) CStr(rule.qgrdGlobalSite.Item(c, 0).Value)))))
        Close(rule)
    End Sub

End Class
