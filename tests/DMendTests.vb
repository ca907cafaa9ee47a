' Mends of issue 44 (part d): a DAPN position added with its FTE multiplier switched on keeps the switch (J59).

Partial Public Class PositionTests

    <Fact>
    Public Sub J59_AnAddedPositionKeepsItsFteMultiplierSwitch()
        InYear("DAPN", NextFY,
               Sub()
                   Dim f As frmDAPNMF = Open(Of frmDAPNMF)(m.tsmAddNewDownloadDefinition)
                   Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Editable, 30))
                   FillPosition(f, "MULTIPLIED TEACHER", "MULTI")
                   h.Ui(Sub()
                            f.txtPosition.Text = "000750"
                            f.chkMultiplierEnabled.Checked = True
                            f.txtFTEMultiplier.Text = "1.5"
                            Pick(f.cboStatus, "O - Open Position")
                            EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
                        End Sub)
                   h.Post(Sub() f.tsbSaveandStay.PerformClick())
                   Assert.Equal("Position 000750 Added", Answer("OK"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   ' Read back: Inspect, then the position picked again.
                   h.Ui(Sub() f.tsbInspect.PerformClick())
                   h.Ui(Sub() Pick(f.cboSelectPosition, "000750"))
                   h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                   Assert.Equal("000750|True|FTE Multiplier Enabled: Yes", h.Ui(Function() f.txtPosition.Text & "|" & f.chkMultiplierEnabled.Checked.ToString() & "|" & f.lblEmpListMultiEnabled.Text.Trim))
                   h.Post(Sub() f.tsbDelete.PerformClick())
                   Assert.Equal("Are you sure you want to delete this Position?", Answer("OK"))
                   Assert.Equal("Position 000750 was deleted.", Answer("OK"))
                   CloseForm(f)
               End Sub)
    End Sub

End Class
