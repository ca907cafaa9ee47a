' Keys after one click into a grid cell: the keys the cell's editor wants stay in the cell, as .NET's
' focused editor keeps them; another moves the grid once.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_KeysAfterOneClickEditTheCell()
        CloseLeftForms()
        Dim f As frmPSMF = NewPaySchedule("J69K", "KEYS J69")
        Dim g As DataGridView = f.qgrdPayrolls
        ' Days clicked once: 1, Home, 9, Left (from 1 to the start), 3 give 391; Left, Left: the start, then Paid (one cell).
        ClickCell(g, 5, 0)
        h.Ui(Sub()
                 For Each key In {Keys.D1, Keys.Home, Keys.D9, Keys.Left, Keys.D3, Keys.Left, Keys.Left}
                     ProgramHarness.KeyWhereFocused(f, key, &H100)
                     If key >= Keys.D0 Then ProgramHarness.KeyWhereFocused(f, key, &H102)
                 Next
             End Sub)
        Assert.Equal("4|01|391.00", h.Ui(Function() g.CurrentCellAddress.X & "|" & CStr(g(0, 0).Value) & "|" & CStr(g(5, 0).Value)))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
    End Sub

End Class
