' A pay schedule line with a blank date (J69): the save is refused with the program's own message.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_ALineWithABlankStartIsRefused()
        Dim f As frmPSMF = NewPaySchedule("J69S", "BLANK START")
        ' A second line added, its Start never filled.
        h.Ui(Sub()
                 f.qcmdAddLine.PerformClick()
                 f.qgrdPayrolls.Rows(1).SetValues("02", "N", "", "08/31/2025", "08/31/2025", "21")
             End Sub)
        Assert.Equal("Start Date is required", Press(f, "tsbSave"))
        ' Filled (the refusal left the Start cell's editor open), the line is saved.
        h.Ui(Sub()
                 f.qgrdPayrolls.EndEdit()
                 f.qgrdPayrolls.Rows(1).Cells(2).Value = "08/01/2025"
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
    End Sub

End Class
