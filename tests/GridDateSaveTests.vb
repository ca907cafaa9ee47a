' A date typed into a grid date cell and saved at once with F9, the cell not left, is the date saved
' (J69 PS): in an empty Paid cell of a new schedule, then in a filled Start cell of the saved one opened with Change.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_ADateTypedAndSavedAtOnceIsStored()
        CloseLeftForms()
        Dim f As frmPSMF = NewPaySchedule("J69N", "SAVED AT ONCE")
        h.Ui(Sub()
                 f.qcmdAddLine.PerformClick()
                 f.qgrdPayrolls.Rows(1).SetValues("02", "N", "10/01/2026", "10/31/2026", "", "21")
             End Sub)
        ' One click into the cell, the date typed, F9 where the keyboard is.
        Dim typeAndSave = Function(col As Integer, row As Integer, text As String) As String
                              ClickCell(f.qgrdPayrolls, col, row)
                              h.Ui(Sub() Type(f.qgrdPayrolls, text))
                              Return Press(f, Sub() ProgramHarness.KeyWhereFocused(f, Keys.F9, &H100))
                          End Function
        Assert.Equal("Add complete.", typeAndSave(4, 1, "103026"))
        Close(f)
        Click("PS")
        SelectPayRow(1, "J69N")
        f = Open(Of frmPSMF)(m.tsmChange)
        Assert.Equal("Update complete.", typeAndSave(2, 0, "070225"))
        Close(f)
        Dim stored As String = IO.File.ReadAllLines(IO.Path.Combine(h.Store, "mf", "PS.txt")).Single(Function(l) l.Contains("J69N"))
        Assert.Matches("2025070220261001.*2025073120261031.*2025073120261030", stored) ' starts, ends, paids
    End Sub

End Class
