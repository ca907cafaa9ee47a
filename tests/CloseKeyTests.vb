' The forms' Close key: after a save that refreshes frmMain's list, the keyboard stays with the form, and F12
' closes that form only.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J103_F12AfterASaveClosesTheFormOnly()
        AddRecord("BU", "M7", Space(30) & "BU M7 UNIT".PadRight(30) & "M7      ")
        CloseLeftForms()
        Click("BMCA")
        Dim f As frmBMCAMF = Open(Of frmBMCAMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 Pick(f.qcmbBU, "M7 - BU M7 UNIT")
                 f.qdateStartDate.DateOnScreen = #1/1/2026#
                 f.qdateEndDate.DateOnScreen = #12/31/2030#
                 f.qtxtCapAmount.Text = "2000.00"
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        ' The user presses F12 where the keyboard is, as the message loop hands it on.
        h.Ui(Sub() m.tsmExit.Enabled = False)  ' were the key to reach File, Exit, the test's program would end
        Try
            h.Post(Sub() ProgramHarness.KeyWhereFocused(Application.OpenForms.Cast(Of Form)().First(Function(x) x.ContainsFocus), Keys.F12, &H100))
            Assert.True(h.WaitFor(Function() Not f.Visible, 5), "F12 did not close the form")
            Assert.True(h.Ui(Function() m.Visible AndAlso Not m.IsDisposed))
        Finally
            h.Ui(Sub() m.tsmExit.Enabled = True)
        End Try
    End Sub

End Class
