' Add New chosen from the California STRS reduced-hours form's Options menu (J53) opens the add dialog, as the form's
' tool button does, driven through frmMain as the user drives the form.

Partial Public Class CaliforniaAndUtahTaxTableTests

    <Fact>
    Public Sub J53_AddNewFromTheOptionsMenuOpensTheAddDialog()
        Click("TT23")
        Dim form As frmTT23MF = Open(Of frmTT23MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT23)(), #1/1/2034#, "TT23 2034")
        Assert.Equal("Add Succeeded!", Save(form))
        Try
            Command(form.mnuOptions_Add)
            Assert.True(h.WaitFor(Function() Application.OpenForms.OfType(Of frmAddTT23)().Any(Function(f) f.Visible), 10))
            ' Closing the dialog cancels the add: the form goes back to the table it showed.
            h.Ui(Sub() Application.OpenForms.OfType(Of frmAddTT23)().First(Function(f) f.Visible).Close())
            Settle()
            CloseForm(form)
        Finally
            h.Ui(Sub() GlobalServerCalls.CallForTXCASTRHTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20340101"))
        End Try
    End Sub
End Class
