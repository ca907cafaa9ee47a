' Return on a form's save message (issue 28, item 2): the key goes down on the message box and comes up where the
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
        ReturnKey(box, &H100)
        AssertHasRow("01/01/2039|RETURN ON SAVE")
        Dim focused As Form = h.Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.ContainsFocus))
        If focused IsNot Nothing Then ReturnKey(focused, &H101)
        GoOn()
        Assert.True(h.Ui(Function() form.Visible), "Return on the message closed the form")
        CloseForm(form)
    End Sub

    ''' <summary>Hands the Return key's message (down or up) to the focused control of the window, as the message loop does.</summary>
    Private Sub ReturnKey(window As Form, message As Integer)
        h.Ui(Sub()
                 Dim target As Control = window
                 Do While TypeOf target Is ContainerControl AndAlso CType(target, ContainerControl).ActiveControl IsNot Nothing
                     target = CType(target, ContainerControl).ActiveControl
                 Loop
                 Dim msg As Message = System.Windows.Forms.Message.Create(target.Handle, message, New IntPtr(Keys.Return), IntPtr.Zero)
                 If message <> &H100 OrElse Not target.PreProcessMessage(msg) Then
                     GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {msg})
                 End If
             End Sub)
    End Sub

End Class
