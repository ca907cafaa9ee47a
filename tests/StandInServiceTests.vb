' What the stand-ins serve jobs with: the status window's connections (J9), the GL account check of an
' account line (J58/J59), the benefit names of an original salary schedule (J56).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J9_ShowStatusListsTheConnectionsOfTheRunningProgram()
        ' Posted so the status window can open while the test polls for it.
        h.Post(Sub() m.tsmShowStatus.PerformClick())
        Dim lines As String() = Nothing
        Assert.True(h.WaitFor(Function()
                                  ' The window is the one whose title ends in " - Status"; its
                                  ' first ListBox holds one line per connection, read trimmed.
                                  Dim list As ListBox = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Text.EndsWith(" - Status")).SelectMany(Function(f) f.Controls.OfType(Of ListBox)()).FirstOrDefault()
                                  If list IsNot Nothing Then lines = list.Items.Cast(Of String)().Select(Function(s) s.Trim()).ToArray()
                                  Return list IsNot Nothing
                              End Function))
        ' All five lines must be present in this order and no others.
        Assert.Equal({"Control center: connected to server localhost, session 000001", "Setup communication to TELTANORControlCenter",
                      "Socket CLIENT: connected to HRE/HRMFMN2/GENERAL", "Socket GLDSOCKET: connected to QGLD/GLD/GENERAL",
                      "XDS service: connected for HRE/VELRILIA"}, lines)
    End Sub

    <Fact>
    Public Sub J59_AnAccountLineIsCheckedAgainstTheDistrictsAccountStructure()
        ' The check the position forms make of an account line (grid cell, save): the program asks the GL server.
        Dim check As Func(Of String, String) = Function(account) h.Ui(Function()
                                                                         ' Validate is given district 01 and the user's year;
                                                                         ' its outcome is read back from
                                                                         ' ValidateAccount.ValidAccount and ErrorMessage in
                                                                         ' the same call.
                                                                         ValidateAccount.Validate("01", TELTANORClass.UserYear, account)
                                                                         Return If(ValidateAccount.ValidAccount, "valid", ValidateAccount.ErrorMessage)
                                                                     End Function)
        Assert.Equal("valid", check("11-0000-1100"))
        ' An account with a letter in its second part is refused, and the error message is
        ' returned as the program has it.
        Assert.Equal("Account not on file: No such RS on file.", check("21-00A0-1100"))
    End Sub

    <Fact>
    Public Sub J56_AnOriginalScheduleShowsTheBenefitNamesOfTheBenefitControlRecord()
        ' Builds one control record: a two-character key, the first name padded to 88 with the
        ' last name after it, the pair padded to 96, then 202 zeros and a fixed zero-and-blank
        ' tail.
        Dim control As Func(Of String, String, String, String) = Function(k, first, last) k & (first.PadRight(88) & last).PadRight(96) & New String("0"c, 202) & "00000000    00000000"
        ' Both control records, keys 00 and 01, are written in one update, so the schedule form
        ' has names from each.
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {.MFID = "BCT", .District = "01", .FY = "", .MFKey = "",
            .RC_AdditionalData = control("00", "J56MED", "J56DEN12") & control("01", "J56VIS", "J56LIFE")}, GlobalServerCalls.MFOption.MF_OPTION_UPDATE))
        Click("SS")
        Dim f As frmSSMF = Open(Of frmSSMF)(m.tsmAddNewDownloadDefinition)
        ' Rows 0, 11, 12 and 23 show the names given; row 1 was given none and shows the default
        ' Benefit 2.
        Assert.Equal("J56MED|Benefit 2|J56DEN12|J56VIS|J56LIFE", h.Ui(Function() String.Join("|", {0, 1, 11, 12, 23}.Select(Function(i) CStr(f.grdBenefits(0, i).Value)))))
        h.Ui(Sub() f.Close())
    End Sub

End Class
