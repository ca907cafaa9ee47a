' The forms' grids used as the user uses them: a pick from a drop-down cell's list, Tab through a grid and
' out of its last column, a tick in a check box cell and a click on another cell.

Partial Public Class ComplexFileTests

    ''' <summary>A key the user presses in the grid, as the message loop hands a dialog key (Tab) to it.</summary>
    Private Shared Sub PressKey(grid As DataGridView, key As Keys)
        GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {key})
    End Sub

    <Fact>
    Public Sub J102_BaseTypePickedFromTheListIsKeptAsItsCode()
        Click("BPR")
        Dim f As frmBPRMF = Open(Of frmBPRMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdBenefitRates
        ' The first line's Base Type: its list opens, Dollar is picked, then the Base Amount cell is clicked.
        h.Ui(Sub()
                 g.CurrentCell = g(2, 0)
                 g.BeginEdit(True)
                 Dim list As ComboBox = CType(g.EditingControl, ComboBox)
                 list.SelectedIndex = list.FindString("Dollar")
                 g.CurrentCell = g(3, 0)
             End Sub)
        Assert.Equal("D", h.Ui(Function() CStr(g(2, 0).Value)))
        ' The cell shows the pick's text, and its list opens on it again.
        Assert.StartsWith("Dollar", h.Ui(Function() CStr(g(2, 0).FormattedValue)))
        h.Ui(Sub()
                 g.CurrentCell = g(2, 0)
                 g.BeginEdit(True)
             End Sub)
        Assert.StartsWith("Dollar", h.Ui(Function() g.EditingControl.Text))
        Close(f)
    End Sub

    <Fact>
    Public Sub J73_TabThroughThePayrollGridAndOutOfItsLastColumn()
        Click("DS")
        Dim f As frmDSMF = Open(Of frmDSMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdDedSchedule
        h.Ui(Sub()
                 f.qcmdAddLine.PerformClick()
                 f.qcmdAddLine.PerformClick()
             End Sub)
        ' A payroll code typed on the first line, then Tab; Local Use typed in the last column, then Tab.
        For Each typed In {New With {.Column = 0, .Text = "01", .Next = New Point(1, 0)}, New With {.Column = 6, .Text = "L", .Next = New Point(0, 1)}}
            h.Ui(Sub()
                     g.CurrentCell = g(typed.Column, 0)
                     g.BeginEdit(True)
                     g.EditingControl.Text = typed.Text
                     PressKey(g, Keys.Tab)
                 End Sub)
            Assert.Equal(typed.Next, h.Ui(Function() g.CurrentCellAddress))
        Next
        Assert.Equal("01||L", h.Ui(Function() String.Join("|", {0, 2, 6}.Select(Function(c) CStr(g(c, 0).Value)))))
        Close(f)
    End Sub

    <Fact>
    Public Sub J106_TabOutOfTheEmployerAmount()
        Click("BMFT")
        Dim f As frmBMFTMF = Open(Of frmBMFTMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdFTEAmounts
        h.Ui(Sub()
                 g.CurrentCell = g(3, 0)
                 g.BeginEdit(True)
                 g.EditingControl.Text = "60"
                 PressKey(g, Keys.Tab)
             End Sub)
        Assert.Equal(New Point(0, 1), h.Ui(Function() g.CurrentCellAddress))
        Close(f)
    End Sub

    <Fact>
    Public Sub J106_TypedFteRangesAreSaved()
        Click("BMFT")
        Dim f As frmBMFTMF = Open(Of frmBMFTMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdFTEAmounts
        h.Ui(Sub()
                 f.qtxtAllocation1.Text = "65"
                 f.qcboType.SelectedValue = "E"
                 f.qcboAmounts.SelectedValue = "P"
                 g.CurrentCell = g(0, 0)
                 ' Each range typed into its FTE Low, Employee and Employer cells, Tab after each (past FTE High). The second
                 ' range's lower FTE Low moves its line to the top once the line is left.
                 For Each typed In {"0.5", "", "40", "60", "0.1", "", "25", "75"}
                     If typed <> "" Then g.EditingControl.Text = typed
                     PressKey(g, Keys.Tab)
                 Next
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("BMFT")
        SelectRow("65")
        f = Open(Of frmBMFTMF)(m.tsmChange)
        Assert.Equal("0.1000 0.4999 25.00 75.00|0.5000 1.0000 40.00 60.00", h.Ui(Function() String.Join("|", {0, 1}.Select(Function(r) String.Join(" ", {0, 1, 2, 3}.Select(Function(c) f.qgrdFTEAmounts(c, r).Value))))))
        Close(f)
    End Sub

    <Fact>
    Public Sub J98_TickedBucketThenAnotherCell()
        AddAbsenceLeaveGroup("21", {"SICK", "VACATION"}, {"01"})
        Click("AI")
        Dim f As frmAIMF = Open(Of frmAIMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdLeaveBuckets
        h.Ui(Sub() Pick(f.cboLeaveGroups, "21 - "))
        Dim tickThenClickAnother As Action = Sub()
                                                 h.Ui(Sub()
                                                          g.CurrentCell = g(2, 0)
                                                          ProgramHarness.Raise(g, "OnKeyDown", New KeyEventArgs(Keys.Space))
                                                      End Sub)
                                                 ClickCell(g, 1, 1)
                                             End Sub
        ' The dark pixels drawn in a row's Affected cell: a tick adds to the box's frame.
        Dim drawnDark As Func(Of Integer, Integer) = Function(row)
                                                         Using picture As New Bitmap(g.Width, g.Height)
                                                             g.DrawToBitmap(picture, New Rectangle(Point.Empty, g.Size))
                                                             Dim cell = g.GetCellDisplayRectangle(2, row, False)
                                                             Return Enumerable.Range(cell.X, cell.Width).Sum(Function(x) Enumerable.Range(cell.Y, cell.Height).Count(Function(y) picture.GetPixel(x, y).GetBrightness < 0.3F))
                                                         End Using
                                                     End Function
        tickThenClickAnother()
        Assert.Equal("True", h.Ui(Function() CStr(g(2, 0).Value)))
        Assert.False(h.Ui(Function() g(3, 0).ReadOnly))
        Assert.True(h.Ui(Function() drawnDark(0) > drawnDark(1)))
        ' Space on the ticked box and another cell: it is unticked (the text "False" kept).
        tickThenClickAnother()
        Assert.Equal("False", h.Ui(Function() CStr(g(2, 0).Value)))
        Close(f)
    End Sub

End Class
