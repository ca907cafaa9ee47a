' A bound grid's row edited as a whole while the user is on it: a saved deduction schedule changed after its grid
' was refilled, which shows who changed it and when (the stand-in server's audit stamp).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J73_ChangedScheduleLeftForItsName()
        Click("DS")
        Dim f As frmDSMF = Open(Of frmDSMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 f.txtFiscalYear.Text = TELTANORClass.UserYear : f.txtDeductionSchedule.Text = "A1" : f.txtName.Text = "QA DED ONE"
                 f.rbRegular.Checked = True
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("DS")
        SelectRow("A1")
        f = Open(Of frmDSMF)(m.tsmChange)
        ' The stand-in server stamped the saved record with who changed it and when.
        Assert.Matches("^JDOE-" & Date.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "-\d\d:\d\d:\d\d$", h.Ui(Function() f.tslAudit.Text))
        ' The user is in the grid, then clicks the Name box and changes the name.
        h.Ui(Sub()
                 f.qgrdDedSchedule.Focus()
                 f.txtName.Focus()
                 f.txtName.Text = "QA DED TWO"
             End Sub)
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
    End Sub

End Class
