' The allocation grid keeps the columns the program hid and named when its tab is first shown (issue 32, item 2: J60 DAPN).

Partial Public Class PositionTests

    <Fact>
    Public Sub J60_AllocationTabShowsTheColumnsAsTheProgramSetThem()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           ' Change sets the columns while the Allocation tab was never shown; the tab is then clicked.
                           Dim f As frmDAPNMF = AddedPositionInChange("LIBRARY CLERK", "LIBCLRK", "000750")
                           Assert.Equal("Start|End|Schedule|Function|Name|Location|%|Funding Class|Comment|AuditId|AuditDate|AuditTime",
                                        h.Ui(Function() String.Join("|", f.grdFunctions.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText))))
                           CloseForm(f)
                       End Sub)
            End Sub)
    End Sub

End Class
