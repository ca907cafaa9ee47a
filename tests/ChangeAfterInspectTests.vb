' A voluntary-deduction form opened with Inspect and then used by Change edits the
' record it moves to (J77).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J77_ChangeAfterInspectEditsTheRecord()
        CloseLeftForms()
        Click("VD")
        For Each code In {"4601", "4602"}
            Dim added As frmVDMF = Open(Of frmVDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
            h.Ui(Sub()
                     added.txtCode.Text = code : added.qtxtName.Text = "VW " & code : added.qtxtAbbr.Text = "VW46"
                     added.qtxtPayeeName.Text = "VW PAYEE" : added.cmbClass.SelectedValue = "05"
                 End Sub)
            Assert.Equal("Add complete.", Press(added, "tsbSave"))
            Close(added)
        Next
        DeductionList("VD", "4601", "4699")
        SelectRow("4601")
        Dim f As frmVDMF = Open(Of frmVDMF)(m.tsmInspect)
        Assert.False(h.Ui(Function() f.qtxtName.Enabled))
        ' Change while the form is open goes on in the same form.
        Assert.Same(f, Open(Of frmVDMF)(m.tsmChange))
        Press(f, "tsbNext")
        Assert.Equal("4602", h.Ui(Function() f.txtCode.Text))
        Assert.True(h.Ui(Function() f.qtxtName.Enabled))
        h.Ui(Sub() f.qtxtName.Text = "CHANGED 4602")
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
    End Sub

End Class
