' Benefit grids: all twenty FTE ranges of a download definition are saved (J106 BMFT), and reference number 25 picked
' from a rate line's list is taken (J102 BPR), driven through frmMain as the user drives the forms.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J106_AllTwentyFteRangesAreSaved()
        Click("BMFT")
        Dim f As frmBMFTMF = Open(Of frmBMFTMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdFTEAmounts
        h.Ui(Sub()
                 f.qtxtAllocation1.Text = "67"
                 f.qcboType.SelectedValue = "E"
                 f.qcboAmounts.SelectedValue = "P"
                 g.CurrentCell = g(0, 0)
                 ' Twenty ranges, FTE Low 0.04 to 0.80, each typed with its Employee and Employer percent.
                 For r = 1 To 20
                     For Each typed In {(r * 0.04).ToString("0.00"), "", "40", "60"}
                         If typed <> "" Then g.EditingControl.Text = typed
                         PressKey(g, Keys.Tab)
                     Next
                 Next
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("BMFT")
        SelectRow("67")
        f = Open(Of frmBMFTMF)(m.tsmChange)
        Assert.Equal("0.8000 1.0000 40.00 60.00", h.Ui(Function() String.Join(" ", {0, 1, 2, 3}.Select(Function(c) f.qgrdFTEAmounts(c, 19).Value))))
        Close(f)
    End Sub

    <Fact>
    Public Sub J102_ReferenceNumber25IsTaken()
        Click("BPR")
        Dim f As frmBPRMF = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdBenefitRates
        ' The first line's Reference Number: its list opens, 25 is picked, then the Base Amount cell is clicked.
        h.Ui(Sub()
                 g.CurrentCell = g(7, 0)
                 g.BeginEdit(True)
                 Dim list As ComboBox = CType(g.EditingControl, ComboBox)
                 list.SelectedIndex = list.FindString("25")
                 g.CurrentCell = g(3, 0)
             End Sub)
        Assert.Equal("25|" & New Point(3, 0).ToString, h.Ui(Function() Convert.ToString(g(7, 0).Value) & "|" & g.CurrentCellAddress.ToString))
        Close(f)
    End Sub

End Class
