' A date typed into a grid date cell after one click, as the program asks for it (M/D/YY, M/D/YYYY, MMDDYY, MMDDYYYY),
' is the cell's date (J69 PS).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_DatesTypedIntoPayrollLinesAreSaved()
        CloseLeftForms()
        Dim f As frmPSMF = NewPaySchedule("J69T", "TYPED DATES")
        Dim grid = f.qgrdPayrolls
        h.Ui(Sub()
                 f.qcmdAddLine.PerformClick()
                 Dim cells = grid.Rows(1).Cells
                 cells(0).Value = "02" : cells(1).Value = "N" : cells(4).Value = "07/31/2026" : cells(5).Value = "21"
             End Sub)
        ' Empty Start and End cells, a filled Paid cell; a text that is no date keeps line 1's End. After one click the
        ' grid keeps the focus and hands the keys on to the cell's editor; Tab ends the edit.
        For Each typed In {(2, 1, "070126"), (3, 1, "7/31/26"), (4, 1, "08032026"), (3, 0, "1399")}
            ClickCell(grid, typed.Item1, typed.Item2)
            h.Ui(Sub()
                     Assert.True(grid.Focused)
                     Type(grid, typed.Item3)
                     ProgramHarness.KeyWhereFocused(f, Keys.Tab, &H100)
                 End Sub)
        Next
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("PS")
        SelectPayRow(1, "J69T")
        f = Open(Of frmPSMF)(m.tsmInspect)
        Assert.Equal({"07/01/2025 07/31/2025 07/31/2025", "07/01/2026 07/31/2026 08/03/2026"},
                     h.Ui(Function() f.qgrdPayrolls.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {2, 3, 4}.Select(Function(c) CDate(r.Cells(c).Value).ToString("MM/dd/yyyy")))).ToArray()))
        Close(f)
    End Sub

End Class
