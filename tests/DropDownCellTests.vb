' A grid's drop-down cells used with the mouse and the keys: the keys of an open list stay in its
' cell, and an empty cell opens on no item and stays empty.

Partial Public Class ComplexFileTests

    ''' <summary>A key pressed while the grid has the focus (an edit begun by a click), as the message loop hands it over.</summary>
    Private Shared Sub KeyDownIn(grid As DataGridView, key As Keys)
        Dim args As Object() = {Message.Create(grid.Handle, &H100, New IntPtr(CInt(key)), IntPtr.Zero)}
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, args)
    End Sub

    <Fact>
    Public Sub J102_DownMovesInTheOpenListAndAnEmptyLineOpensOnNoItem()
        Click("BPR")
        Dim f As frmBPRMF = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdBenefitRates
        ' Line 01's Base Type clicked opens its list: Down twice (the blank item, Percent) stays on the line, Enter picks.
        ClickCell(g, 2, 0)
        h.Ui(Sub()
                 KeyDownIn(g, Keys.Down)
                 KeyDownIn(g, Keys.Down)
             End Sub)
        Assert.Equal(New Point(2, 0), h.Ui(Function() g.CurrentCellAddress))
        h.Ui(Sub() KeyDownIn(g, Keys.Enter))
        Assert.Equal("P|", h.Ui(Function() Convert.ToString(g(2, 0).Value) & "|" & Convert.ToString(g(2, 1).Value)))
        ' Line 03's Base Type opens on no item, and stays empty when another line is clicked.
        ClickCell(g, 2, 2)
        Assert.Equal("", h.Ui(Function() g.EditingControl.Text))
        ClickCell(g, 1, 4)
        Assert.Equal("", h.Ui(Function() Convert.ToString(g(2, 2).Value)))
        Close(f)
    End Sub

End Class
