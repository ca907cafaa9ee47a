' A point typed in a money cell's editor that already shows one: the digits typed next are decimals.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J96_APointTypedBeforeTheEditorsPointStartsTheDecimals()
        Dim f As frmACMF = NewAccrualRules("32", {"SICK"}, {"01"})
        Dim g As DataGridView = f.qgrdACBuckets
        ' Rate 1, Tab: the carry over's editor shows ".00"; a click on its left puts the caret before the point; 40.01, Tab.
        ClickCell(g, 1, 0)
        h.Ui(Sub()
                 Type(g, "1")
                 PressKey(g, Keys.Tab)
                 For Each onEvent As String In {"OnMouseDown", "OnMouseUp"}
                     ProgramHarness.Raise(g.EditingControl, onEvent, New MouseEventArgs(MouseButtons.Left, 1, 2, 5, 0))
                 Next
                 Type(g.EditingControl, "40.01")
                 PressKey(g, Keys.Tab)
             End Sub)
        Assert.Equal("40.01", h.Ui(Function() CStr(g(2, 0).Value)))
        Close(f)
    End Sub

End Class
