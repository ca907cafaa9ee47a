' Complex masterfiles, deduction files: statutory deductions SD (J74), retirement edits RE (J76),
' voluntary deductions VD (J77) and position bonus codes PB (J81), driven from frmMain as in ComplexFileTests.vb.

Imports TELTANORSystem.Databases.PERPAY

Partial Public Class ComplexFileTests

#Region "Deduction helpers"
    ''' <summary>The list's rows as "column a|column b".</summary>
    Private Function DeductionRows(a As Integer, b As Integer) As String()
        Return h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) <> "") _
                                .Select(Function(r) CStr(r.Cells(a).Value).Trim() & "|" & CStr(r.Cells(b).Value).Trim()).ToArray())
    End Function

    Private Sub SelectDeductionRow(column As Integer, value As String)
        h.Ui(Sub() m.qgrdMasterFileData.CurrentCell = m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(column).Value).Trim() = value).Cells(0))
    End Sub

    ''' <summary>Stores the statutory-deduction record (three parts of ten slots) holding the given code/name pairs.</summary>
    Private Sub StoreStatutoryDeductions(ParamArray codeAndName As String())
        Dim body As String = ""
        For part As Integer = 0 To 2
            Dim sd As New M_STA_DEDUCTIONS With {.MsdSeqNo = (part + 1).ToString("0000"),
                .MsdStaDedCode = Enumerable.Repeat("", 11).ToArray(), .MsdStaDedName = Enumerable.Repeat("", 11).ToArray(), .MsdStaDedRefNo = New Integer(10) {}}
            For i As Integer = 0 To codeAndName.Length \ 2 - 1
                If part = 0 Then sd.MsdStaDedCode(i) = codeAndName(2 * i) : sd.MsdStaDedName(i) = codeAndName(2 * i + 1) : sd.MsdStaDedRefNo(i) = i + 1
            Next
            body &= sd.AsString("QDBN")
        Next
        Dim rc As New GlobalServerCalls.RecordCall With {.MFID = "SD", .District = "01", .FY = TELTANORClass.UserYear, .MFKey = "", .RC_AdditionalData = body}
        If h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(rc, GlobalServerCalls.MFOption.MF_OPTION_ADD)) <> "03" Then
            h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(rc, GlobalServerCalls.MFOption.MF_OPTION_UPDATE))
        End If
    End Sub

    ''' <summary>The file's node, then its code range (other tests keep records of their own in the same files) and
    ''' Retrieve Data.</summary>
    Private Sub DeductionList(mfid As String, from As String, [to] As String)
        Click(mfid)
        DeductionRange(from, [to])
    End Sub

    ''' <summary>The code range and Retrieve Data (a save lists the whole file again; a form stays open).</summary>
    Private Sub DeductionRange(from As String, [to] As String)
        h.Ui(Sub()
                 m.qtbCodeFrom.Text = from
                 m.qtbCodeTo.Text = [to]
                 m.tsmProcess.PerformClick()
             End Sub)
    End Sub

    ''' <summary>Last, First, Next, Previous through frmMain's list of the two codes, from the first.</summary>
    Private Sub DeductionMoves(f As Form, codeOf As Func(Of String), codes As String())
        Press(f, "tsbLast")
        Assert.Equal(codes(1), h.Ui(codeOf))
        Press(f, "tsbFirst")
        Assert.Equal(codes(0), h.Ui(codeOf))
        Press(f, "tsbNext")
        Assert.Equal(codes(1), h.Ui(codeOf))
        Press(f, "tsbPrevious")
        Assert.Equal(codes(0), h.Ui(codeOf))
    End Sub

    Private Shared Sub SetStatDed(f As frmSDMF, entry As Integer, code As String, name As String, ref As String)
        f.qgrdStatDeds.Item((entry Mod 3) * 3, entry \ 3).Value = code
        f.qgrdStatDeds.Item((entry Mod 3) * 3 + 1, entry \ 3).Value = name
        f.qgrdStatDeds.Item((entry Mod 3) * 3 + 2, entry \ 3).Value = ref
    End Sub
#End Region

    ''' <summary>SD is one record of 30 code/name/ref entries; frmMain lists its entries. Two entries are added, listed,
    ''' one renamed, one removed, then the record deleted; the form checks a name and duplicate codes.</summary>
    <Fact>
    Public Sub J74_StatutoryDeductions()
        ' A record left by another test is deleted first (a missing one is reported in a message box, answered here).
        Dim cleared As Boolean
        h.Post(Sub()
                   GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {.MFID = "SD", .District = "01", .FY = TELTANORClass.UserYear, .MFKey = ""}, GlobalServerCalls.MFOption.MF_OPTION_DELETE)
                   cleared = True
               End Sub)
        Answered(Function() cleared)
        Click("SD")
        Dim f As frmSDMF = Open(Of frmSDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 SetStatDed(f, 0, "SD74", "J74 FIRST", "0001")
                 SetStatDed(f, 1, "SD75", "J74 SECOND", "0002")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("SD")
        Assert.Equal({"SD74|J74 FIRST", "SD75|J74 SECOND"}, Rows())
        ' Change: the record is read back into the form's grid; one name changes.
        SelectRow("SD75")
        f = Open(Of frmSDMF)(m.tsmChange)
        Assert.Equal("SD75", h.Ui(Function() CStr(f.qgrdStatDeds.Item(3, 0).Value).Trim))
        Assert.False(h.Ui(Function() f.tsbFirst.Enabled Or f.tsbNext.Enabled))  ' one record: no moving
        h.Ui(Sub() f.qgrdStatDeds.Item(1, 0).Value = "J74 CHANGED")
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Assert.Equal({"SD74|J74 CHANGED", "SD75|J74 SECOND"}, Rows())
        ' One entry removed, then the whole record deleted.
        h.Ui(Sub() SetStatDed(f, 1, "", "", ""))
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Assert.Equal({"SD74|J74 CHANGED"}, Rows())
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        Click("SD")
        Assert.Empty(Rows())
        ' The form's own checks.
        f = Open(Of frmSDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() SetStatDed(f, 0, "SD76", "", "0001"))
        Assert.Equal("Name is required", Press(f, "tsbSave"))
        h.Ui(Sub()
                 SetStatDed(f, 0, "SD76", "J74 ONE", "0001")
                 SetStatDed(f, 1, "SD76", "J74 TWO", "0002")
             End Sub)
        Assert.Equal("Duplicate codes are not allowed", Press(f, "tsbSave"))
        Close(f)
    End Sub

    ''' <summary>RE keys a record by RS AC PC CC; the form picks retirement systems (RS file) and statutory deductions
    ''' (HRMFMNT 12.02, from the SD record).</summary>
    <Fact>
    Public Sub J76_RetirementEdits()
        AddRecord("RS", "T1", Space(30) & "J76 SYSTEM".PadRight(30) & "J76RS   ")
        StoreStatutoryDeductions("RE76", "J76 RETIRE", "RE77", "J76 OTHER")
        Dim fill = Sub(r As frmREMF, ac As String)
                       Pick(r.qcmbRS, "T1 - J76 SYSTEM")
                       r.txtAC.Text = ac : r.txtPC.Text = "12" : r.txtCC.Text = "3"
                       Pick(r.qcmbStatDed1, "RE76 - J76 RETIRE")
                   End Sub
        Click("RE")
        For Each ac In {"5", "6"}
            Dim added As frmREMF = Open(Of frmREMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() fill(added, ac))
            Assert.Equal("Add complete.", Press(added, "tsbSave"))
            Close(added)
        Next
        Click("RE")
        Assert.Equal({"T15 123|RE76", "T16 123|RE76"}, Rows())
        ' Change the first one's deduction.
        SelectRow("T15 123")
        Dim f As frmREMF = Open(Of frmREMF)(m.tsmChange)
        Assert.Equal("5", h.Ui(Function() f.txtAC.Text.Trim))
        Assert.Equal("RE76", h.Ui(Function() CStr(f.qcmbStatDed1.SelectedValue)))
        h.Ui(Sub() Pick(f.qcmbStatDed1, "RE77 - J76 OTHER"))
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Assert.Equal({"T15 123|RE77", "T16 123|RE76"}, Rows())
        DeductionMoves(f, Function() (f.qcmbRS.SelectedValue & f.txtAC.Text.PadRight(2) & f.txtPC.Text & f.txtCC.Text).TrimEnd, {"T15 123", "T16 123"})
        Close(f)
        ' Delete the second.
        Click("RE")
        SelectRow("T16 123")
        f = Open(Of frmREMF)(m.tsmChange)
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        Click("RE")
        Assert.Equal({"T15 123|RE77"}, Rows())
        ' The form's own check.
        f = Open(Of frmREMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(f, ""))
        Assert.Equal("AC is required", Press(f, "tsbSave"))
        Close(f)
    End Sub

    ''' <summary>VD: two adds, the list, a change, moving through frmMain, a delete; the district's presets (HRMFMNT
    ''' 12.01) require a payee name and forbid class 00.</summary>
    <Fact>
    Public Sub J77_VoluntaryDeductions()
        Dim fill = Sub(v As frmVDMF, code As String, name As String)
                       v.txtCode.Text = code : v.qtxtName.Text = name : v.qtxtAbbr.Text = "J77" : v.qtxtPayeeName.Text = "J77 PAYEE"
                       v.cmbClass.SelectedValue = "05"
                   End Sub
        Click("VD")
        For Each code In {"7701", "7702"}
            Dim added As frmVDMF = Open(Of frmVDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            Assert.Contains("one check for each vol-ded", h.Ui(Function() added.lblBottomText.Text))
            h.Ui(Sub() fill(added, code, "FIRST " & code))
            Assert.Equal("Add complete.", Press(added, "tsbSave"))
            Close(added)
        Next
        DeductionList("VD", "7701", "7799")
        Assert.Equal({"7701|FIRST 7701", "7702|FIRST 7702"}, Rows())
        SelectRow("7701")
        Dim f As frmVDMF = Open(Of frmVDMF)(m.tsmChange)
        Assert.Equal("FIRST 7701", h.Ui(Function() f.qtxtName.Text))
        Assert.Equal("05", h.Ui(Function() CStr(f.cmbClass.SelectedValue)))
        h.Ui(Sub() f.qtxtName.Text = "CHANGED 7701")
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        DeductionRange("7701", "7799")
        Assert.Equal({"7701|CHANGED 7701", "7702|FIRST 7702"}, Rows())
        DeductionMoves(f, Function() f.txtCode.Text, {"7701", "7702"})
        Close(f)
        ' Delete the second.
        DeductionList("VD", "7701", "7799")
        SelectRow("7702")
        f = Open(Of frmVDMF)(m.tsmChange)
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        DeductionList("VD", "7701", "7799")
        Assert.Equal({"7701|CHANGED 7701"}, Rows())
        ' The form's own checks, the presets' among them.
        f = Open(Of frmVDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(f, "", "NO CODE"))
        Assert.Equal("Code is required", Press(f, "tsbSave"))
        h.Ui(Sub()
                 fill(f, "7703", "J77 THIRD")
                 f.qtxtPayeeName.Text = ""
             End Sub)
        Assert.Equal("Payee Name is required", Press(f, "tsbSave"))
        h.Ui(Sub()
                 f.qtxtPayeeName.Text = "J77 PAYEE"
                 f.cmbClass.SelectedValue = "00"
             End Sub)
        Assert.Equal("Class option can't be 00", Press(f, "tsbSave"))
        Close(f)
    End Sub

    ''' <summary>PB lists name then code; its types come from the business rules (HRMFMNT 15.01), its level bonus
    ''' codes from the payroll bonus codes (HRMFMNT 12.26, BC file).</summary>
    <Fact>
    Public Sub J81_PositionBonusCodes()
        Dim fy As String = h.Ui(Function() Mid(m.CurFY, 3, 2))
        h.Ui(Function() GlobalServerCalls.CallForMasterfileRecord(New GlobalServerCalls.RecordCall With {
            .MFID = "BC", .District = "01", .FY = fy, .MFKey = "J81A", .RC_AdditionalData = Space(30) & "J81 BONUS".PadRight(30) & "J81BON  "}, GlobalServerCalls.MFOption.MF_OPTION_ADD))
        Dim fill = Sub(p As frmPBMF, code As String, name As String)
                       p.txtCode.Text = code : p.txtName.Text = name : p.qtxtAbbr.Text = "J81"
                       Pick(p.qcmbType, "Fixed amount")
                       p.qcmbDP.SelectedValue = "D"
                       p.qtxtAmount1.Text = "100.00"
                       Pick(p.qcmbBC1, "J81 BONUS")
                   End Sub
        Click("PB")
        For Each code In {"J81X", "J81Y"}
            Dim added As frmPBMF = Open(Of frmPBMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub() fill(added, code, "FIRST " & code))
            Assert.Equal("Add complete.", Press(added, "tsbSave"))
            Close(added)
        Next
        DeductionList("PB", "J81X", "J81Y")
        Assert.Equal({"J81X|FIRST J81X", "J81Y|FIRST J81Y"}, DeductionRows(1, 0))
        ' Change the first.
        SelectDeductionRow(1, "J81X")
        Dim f As frmPBMF = Open(Of frmPBMF)(m.tsmChange)
        Assert.Equal("J81X", h.Ui(Function() f.txtCode.Text))
        Assert.Equal("J81A", h.Ui(Function() CStr(f.qcmbBC1.SelectedValue)))
        Assert.Contains("Fixed amount", h.Ui(Function() f.qcmbType.Text))  ' the bonus type is shown again
        h.Ui(Sub() f.txtName.Text = "CHANGED J81X")
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        DeductionRange("J81X", "J81Y")
        Assert.Equal({"J81X|CHANGED J81X", "J81Y|FIRST J81Y"}, DeductionRows(1, 0))
        DeductionMoves(f, Function() f.txtCode.Text, {"J81X", "J81Y"})
        Close(f)
        ' Delete the second.
        DeductionList("PB", "J81X", "J81Y")
        SelectDeductionRow(1, "J81Y")
        f = Open(Of frmPBMF)(m.tsmChange)
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        DeductionList("PB", "J81X", "J81Y")
        Assert.Equal({"J81X|CHANGED J81X"}, DeductionRows(1, 0))
        ' The form's own checks: a code, and a wildcard default bonus needs the level's bonus code on file.
        f = Open(Of frmPBMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(f, "", "NO CODE"))
        Assert.Equal("Code is required", Press(f, "tsbSave"))
        h.Ui(Sub()
                 f.txtCode.Text = "J81Z"
                 f.qcmbBC1.SelectedValue = ""
                 f.qcmbDefaultBonus.Text = "J81##"
             End Sub)
        Assert.Equal("Invalid wildcard bonus code J8101", Press(f, "tsbSave"))
        Close(f)
    End Sub

End Class
