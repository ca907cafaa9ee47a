' A range typed into the grid of a saved FTE table (J99 AF) marks the form changed, so that its Exit asks before
' the range is lost.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J99_ARangeTypedIntoASavedTableIsNotLostOnExit()
        CloseLeftForms()
        Click("AF")
        Dim f As frmAFMF = Open(Of frmAFMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 f.txtCode.Text = "93"
                 f.qgFTE.Rows(0).SetValues("0.0000", "0.5000", "0.5000")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("AF")
        SelectRow("93")
        f = Open(Of frmAFMF)(m.tsmChange)
        ' One click into the second range's From, its keys, Tab.
        ClickCell(f.qgFTE, 3, 0)
        h.Ui(Sub()
                 Type(f.qgFTE, ".6")
                 ProgramHarness.KeyWhereFocused(f, Keys.Tab, &H100)
             End Sub)
        ' F12 asks before the typed range is lost.
        h.Post(Sub() ProgramHarness.KeyWhereFocused(f, Keys.F12, &H100))
        Assert.Equal("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", h.TakeMessage())
        Assert.True(h.WaitFor(Function() Not f.Visible, 10))
    End Sub

End Class
