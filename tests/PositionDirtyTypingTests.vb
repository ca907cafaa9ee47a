' A date typed into a saved DAP account line after one click into its cell marks the position changed at the first
' key, so F9 saves it at once, the cell not left (J58 DAP).

Partial Public Class PositionTests

    <Fact>
    Public Sub J58_ADateTypedInAnAccountLineIsSavedWithF9AtOnce()
        Dim added = PositionWithAnAccountLine("DIRTY TYPING J58", "DIRTYP58")
        Dim f As frmDAPMF = added.Form, code As String = added.Code
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.Equal("Position " & code & " Saved", Answer("OK"))
        h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
        ' Change, one click into line 1's End, a new date typed, F9 where the keyboard is.
        h.Ui(Sub() f.tsbChange.PerformClick())
        Call New ComplexFileTests(h).ClickCell(f.grdMain, 6, 0)
        h.Post(Sub()
                   ComplexFileTests.Type(f.grdMain, "063029")
                   ProgramHarness.KeyWhereFocused(f, Keys.F9, &H100)
               End Sub)
        Assert.Equal("Position " & code & " Saved", Answer("OK"))
        Dim line As String = StoreText("DAP-ACCT").Split({vbLf}, StringSplitOptions.None).Single(Function(l) l.Contains("01" & FY & code))
        Assert.Contains("20290630", line)
        CloseForm(f)
    End Sub

End Class
