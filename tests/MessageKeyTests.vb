' Return on a form's save message: the key goes down on the message box and comes up where the
' keyboard is once the box has gone, which the list's refresh after the save leaves with the form.

Partial Public Class TaxTableTests

    <Fact>
    Public Sub J44_ReturnOnTheAddSucceededMessageKeepsTheFormOpen()
        Click("TT06")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmAddNewDownloadDefinition)
        FillAddDialog(h.OpenForm(Of frmAddTT06)(), #1/1/2039#, "RETURN ON SAVE")
        Press(form, "tsbSaveandStay")
        Dim box As Form = Nothing
        h.WaitFor(Function()
                      box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                      Return box IsNot Nothing
                  End Function, 30)
        Assert.NotNull(box)
        h.Ui(Sub() ProgramHarness.KeyWhereFocused(box, Keys.Return, &H100))
        AssertHasRow("01/01/2039|RETURN ON SAVE")
        Dim focused As Form = h.Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.ContainsFocus))
        If focused IsNot Nothing Then h.Ui(Sub() ProgramHarness.KeyWhereFocused(focused, Keys.Return, &H101))
        GoOn()
        Assert.True(h.Ui(Function() form.Visible), "Return on the message closed the form")
        CloseForm(form)
    End Sub

End Class
