' Complex masterfiles (jobs J88-J109): credential, absence, benefit and other code files, driven from
' frmMain as the user drives them (the file's node, then Add New / Change / Inspect), then the form's own buttons: add two
' records, list them, change one, move First/Previous/Next/Last through frmMain, delete one, and the form's own check.
' Each test works on codes of its own.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J92_CredentialAuthorizations()
        ' This form has only a code and a name, so the shared helper fills both.
        Job(Of frmCAMF)("CA", "9201", "9202", Sub(f, code, name) CodeAndName(f.txtCode, f.txtName, code, name),
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J93_CredentialBasicSkills()
        Job(Of frmCBMF)("CB", "9301", "9302", Sub(f, code, name) CodeAndName(f.txtCode, f.txtName, code, name),
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J94_CredentialVerifications()
        Job(Of frmCVMF)("CV", "9401", "9402", Sub(f, code, name) CodeAndName(f.txtCode, f.txtName, code, name),
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J95_CredentialWaivers()
        Job(Of frmCWMF)("CW", "9501", "9502", Sub(f, code, name) CodeAndName(f.txtCode, f.txtName, code, name),
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J91_Credentials()
        ' The certificate type gives the type combo an entry to pick.
        AddRecord("CT", "91", Space(30) & "J91 TYPE".PadRight(30) & "J91TYPE ")
        Job(Of frmCRMF)("CR", "J91CRED1", "J91CRED2",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.qtxtAbbr.Text = "J91"
                ' An empty code leaves the type unpicked and only the missing code is checked.
                If code <> "" Then Pick(f.qcmbCertType, "J91 TYPE")
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
    End Sub

    <Fact>
    Public Sub J97_AccrualSchedules()
        ' Roll code and leave group records are seeded for the two combos picked below.
        AddRecord("RO", "97", Space(30) & "J97 ROLL".PadRight(30) & "J97ROLL ")
        AddRecord("LG", "97", Space(30) & "J97 GROUP".PadRight(30) & "J97GRP  ")
        Job(Of frmASMF)("AS", "71", "72",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.qtxtAbbr.Text = "J97"
                Pick(f.cboRollCode, "J97 ROLL")
                Pick(f.cboLeaveGroup1, "J97 GROUP")
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Schedule Code is required.")
    End Sub

    <Fact>
    Public Sub J104_BenefitLevelCodes()
        nameColumn = 1
        ' Level codes are four characters, as in J14A and J14B.
        Job(Of frmBMLCMF)("BMLC", "J14A", "J14B",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.txtAbbrev.Text = "J104"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Level Code is required.")
    End Sub

    <Fact>
    Public Sub J99_FTETables()
        nameColumn = 0
        ' These tables have no name, so both read-backs return the code and all names are empty.
        Job(Of frmAFMF)("AF", "91", "92",
            Sub(f, code, name)
                f.txtCode.Text = code
                ' An empty code leaves the FTE grid untouched.
                If code <> "" Then f.qgFTE.Rows(0).SetValues("0.5000", "1.0000", "0.7500")
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtCode.Text, "Code is required", names:={"", "", ""})
    End Sub

    <Fact>
    Public Sub J88_BoardDates()
        ' The form leaves its First/Previous/Next/Last handlers empty.
        nameColumn = 0
        Job(Of frmBDMF)("BD", "81", "82",
            Sub(f, code, name)
                f.txtCode.Text = code
                ' The year's last two digits are the code minus one: code 81 gives 80.
                If code <> "" Then f.qgDates(0, 0).Value = "09/15/20" & (CInt(code) - 1).ToString()
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtCode.Text, "Code is required", names:={"", "", ""}, navigate:=False)
    End Sub

    <Fact>
    Public Sub J109_STRSCodeTables()
        For Each mfid As String In {"SCST", "SCTB", "SCEP", "SCET"}
            ' Each of the four code tables runs the job on its own codes. The second code ends
            ' with the table's last letter, so SCST and SCET both use J19T, each in its own table.
            Job(Of frmSTRSCodes)(mfid, "J109", "J19" & mfid.Last(),
                Sub(f, code, name)
                    CodeAndName(f.txtCode, f.txtName, code, name)
                    f.txtAbbrev.Text = "J109"
                End Sub,
                Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Code is required")
        Next
    End Sub

End Class
