' The grid shows every row of its refilled table (J60 DAPN allocations) and a line break typed in a
' multi-line text box is the carriage return and line feed Windows' box writes (J92-J95 descriptions).
' The allocation grid keeps the columns the program hid and named when its tab is first shown, and allocations added
' without dates are stored alike, the blank editor of row 1's Start cell as a cell never edited.

Partial Public Class PositionTests

    <Fact>
    Public Sub J60_BothAllocationsAddedAreShownAfterSaveAndReopen()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           ' Change sets the columns while the Allocation tab was never shown; the tab is then clicked.
                           Dim f As frmDAPNMF = AddedPositionInChange("MEDIA CLERK", "MEDCLRK", "000740")
                           Assert.Equal("Start|End|Schedule|Function|Name|Location|%|Funding Class|Comment|AuditId|AuditDate|AuditTime",
                                        h.Ui(Function() String.Join("|", f.grdFunctions.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText))))
                           AddAllocation(f, "CLASSROOM INSTRUCTION", "70", 8, 11)
                           AddAllocation(f, "LIBRARY SERVICES", "30", 13, 15)
                           Dim shown As Func(Of String) = Function() h.Ui(Function() String.Join("|", f.grdFunctions.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("PcpaPercentage").FormattedValue).Trim)))
                           Assert.Equal("70|30", shown())
                           h.Post(Sub() f.tsbSaveandStay.PerformClick())
                           Assert.Equal("Position 000740 Saved", Answer("OK"))
                           h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                           Dim stored() As String = StoreText("DAPN-ALLOC").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(ControlChars.Tab)).Single(Function(p) p(2).EndsWith("000740"))
                           Dim size As Integer = TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION.GetSize("QDBI")
                           Dim dates() As String = Enumerable.Range(0, stored(8).Length \ size).Select(Function(i) TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION.FromString(stored(8).Substring(i * size, size), "QDBI")).Select(Function(a) a.PcpaDateStart.ToString("yyyyMMdd") & "-" & a.PcpaDateEnd.ToString("yyyyMMdd")).ToArray()
                           Assert.Equal({"18991231-18991231", "18991231-18991231"}, dates)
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
    Friend Shared Sub Type(box As Control, text As String)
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
