' A board date typed into an empty cell of a saved year (J88 BD) marks the form changed, so that its
' Exit asks before the date is lost; a new year's first date typed before its year is taken too.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J88_ADateTypedIntoASavedYearIsNotLostOnExit()
        CloseLeftForms()
        Click("BD")
        Dim f As frmBDMF = Open(Of frmBDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' The first date typed before the year: no record was read, so it is compared with a blank date.
        ClickCell(f.qgDates, 0, 0)
        h.Ui(Sub()
                 Type(f.qgDates, "07012083")
                 f.txtCode.Text = "84"
                 f.qgDates(1, 0).Value = "08/01/2083"
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("BD")
        SelectRow("84")
        f = Open(Of frmBDMF)(m.tsmChange)
        ' One click into the third cell, the date's keys, Tab.
        ClickCell(f.qgDates, 2, 0)
        h.Ui(Sub()
                 Type(f.qgDates, "09012083")
                 ProgramHarness.KeyWhereFocused(f, Keys.Tab, &H100)
             End Sub)
        ' F12 asks before the typed date is lost.
        h.Post(Sub() ProgramHarness.KeyWhereFocused(f, Keys.F12, &H100))
        Assert.Equal("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", h.TakeMessage())
        Assert.True(h.WaitFor(Function() Not f.Visible, 10))
    End Sub

End Class
