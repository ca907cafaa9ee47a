' Picks and entries in grids and pick lists the user's way: a tick in the pay-schedule import's
' Import box (J70), the filter boxes of the position pick list (J63).

Partial Public Class ComplexFileTests

    ''' <summary>A mouse click on a grid cell, as the user gives it (down, up, click at the cell's middle).</summary>
    Friend Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        Dim r As Rectangle
        Assert.True(h.WaitFor(Function()
                                  r = grid.GetCellDisplayRectangle(col, row, False)
                                  Return r.Width > 0
                              End Function))
        h.Ui(Sub()
                 For Each onEvent As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                     ProgramHarness.Raise(grid, onEvent, New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub J70_TheImportTakesTheLinesTheUserTicks()
        AddSchedule("J70C", "03")
        AddSchedule("J70D", "04")
        Click("PS")
        SelectPayRow(1, "J70D")
        Dim f As frmPSMF = Open(Of frmPSMF)(m.tsmChange)
        Dim importWith = Sub(tick As Action(Of frmPSImport))
                             h.Post(Sub() f.tsbImport.PerformClick())
                             Dim import As frmPSImport = h.OpenForm(Of frmPSImport)()
                             h.Ui(Sub()
                                      import.qcmbPaySchedules.SelectedValue = "J70C"
                                      import.qcmdLoad.PerformClick()
                                  End Sub)
                             tick(import)
                             ' Return Data from the toolbar: the box's grid keeps the focus.
                             h.Ui(Sub() import.tsbSave.PerformClick())
                             Assert.True(h.WaitFor(Function() Not import.Visible, 10))
                         End Sub
        Dim payrolls As Func(Of String()) = Function() h.Ui(Function() f.qgrdPayrolls.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
        ' A loaded line shows ticked; a click takes the tick off, and the line is left out.
        importWith(Sub(import) ClickCell(import.qgrdPayrolls, 0, 0))
        Assert.Equal({"04"}, payrolls())
        ' Unselect All, then a tick on the line: that line comes in.
        importWith(Sub(import)
                       h.Ui(Sub() import.btnUnselectAll.PerformClick())
                       ClickCell(import.qgrdPayrolls, 0, 0)
                   End Sub)
        Assert.Equal({"04", "03"}, payrolls())
        Close(f)
    End Sub

End Class

Partial Public Class PositionTests

    <Fact>
    Public Sub J63_TheFilterBoxesOfThePickListShowAndFilter()
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        AddDistrictPosition(f, "FILTER ONE", "FLTONE")
        h.Ui(Sub() f.tsbAdd.PerformClick())
        Dim two As String = AddDistrictPosition(f, "FILTER TWO", "FLTTWO")
        h.Post(Sub() ProgramHarness.Raise(f.UcD_Dist_Position1.Button1, "OnClick", EventArgs.Empty))
        Dim sel As frmMasterFileSelect = h.OpenForm(Of frmMasterFileSelect)(20)
        Assert.NotNull(sel)
        Assert.True(h.WaitFor(Function() sel.Visible AndAlso sel.qlstBxFrom.Items.Count > 1, 20))
        ' Both boxes take room on the filter bar, so the user can click into them and type.
        Assert.True(h.Ui(Function() sel.tstFilterFrom.Bounds.Width >= 100 AndAlso sel.tstFilterTo.Bounds.Width >= 100 AndAlso
                                    sel.tstFilterTo.Bounds.Left >= sel.tstFilterFrom.Bounds.Right))
        h.Ui(Sub()
                 sel.tstFilterFrom.Focus()
                 sel.tstFilterFrom.Text = two
                 sel.tstFilterTo.Text = two
                 sel.tsbApplyFilter.PerformClick()
             End Sub)
        Assert.Equal({two}, h.Ui(Function() sel.qlstBxFrom.Items.Cast(Of Object)().Select(Function(x) Left(x.ToString(), 6)).ToArray()))
        h.Post(Sub() sel.Close())
        Assert.True(h.WaitFor(Function() Not sel.Visible, 10))
        CloseForm(f)
    End Sub

End Class
