' A pay schedule line keeps the fractional hours typed into it (J69).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_FractionalHoursOfAPayrollLineAreSavedAsTyped()
        Dim f As frmPSMF = NewPaySchedule("J69H", "J69 HALF HOURS")
        h.Ui(Sub() f.qgrdPayrolls.Rows(0).Cells(6).Value = "7.50")
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("PS")
        SelectPayRow(1, "J69H")
        f = Open(Of frmPSMF)(m.tsmInspect)
        Assert.Equal("7.50", h.Ui(Function() CStr(f.qgrdPayrolls.Rows(0).Cells(6).Value)))
        Close(f)
    End Sub

End Class
