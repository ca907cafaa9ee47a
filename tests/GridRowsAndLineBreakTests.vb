' The grid shows every row of its refilled table (issue 26, item 4: J60 DAPN allocations) and a line break typed in a
' multi-line text box is the carriage return and line feed Windows' box writes (issue 27, item 4: J92-J95 descriptions).

Partial Public Class PositionTests

    <Fact>
    Public Sub J60_BothAllocationsAddedAreShownAfterSaveAndReopen()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           Dim f As frmDAPNMF = AddedPositionInChange("MEDIA CLERK", "MEDCLRK", "000740")
                           AddAllocation(f, "CLASSROOM INSTRUCTION", "70", 8, 11)
                           AddAllocation(f, "LIBRARY SERVICES", "30", 13, 15)
                           Dim shown As Func(Of String) = Function() h.Ui(Function() String.Join("|", f.grdFunctions.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("PcpaPercentage").FormattedValue).Trim)))
                           Assert.Equal("70|30", shown())
                           h.Post(Sub() f.tsbSaveandStay.PerformClick())
                           Assert.Equal("Position 000740 Saved", Answer("OK"))
                           h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                           h.Ui(Sub() f.tsbInspect.PerformClick())
                           h.Ui(Sub() Pick(f.cboSelectPosition, "000740"))
                           h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                           Assert.Equal("70|30", shown())
                           CloseForm(f)
                       End Sub)
            End Sub)
    End Sub

End Class

Partial Public Class ComplexFileTests

    ''' <summary>Types the text into the box as keys arrive from the keyboard (key down, then the character).</summary>
    Private Shared Sub Type(box As Control, text As String)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            Dim key As Keys = If(c = vbCr, Keys.Return, If(c = "."c, Keys.OemPeriod, CType(AscW(Char.ToUpperInvariant(c)), Keys)))
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H100, CType(key, IntPtr), IntPtr.Zero)})
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, CType(AscW(c), IntPtr), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub J93_ReturnTypedInADescriptionStartsASecondLineKeptOnSave()
        CloseLeftForms()
        Click("CB")
        Dim f As frmCBMF = Open(Of frmCBMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 CodeAndName(f.txtCode, f.txtName, "93L", "TWO LINES")
                 f.txtComments.Focus()
                 Type(f.txtComments, "First line" & vbCr & "Second line")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("CB")
        SelectRow("93L")
        f = Open(Of frmCBMF)(m.tsmChange)
        Assert.Equal({"First line", "Second line"}, h.Ui(Function() f.txtComments.Lines.Select(Function(l) l.TrimEnd()).Where(Function(l) l <> "").ToArray()))
        Close(f)
    End Sub

End Class
