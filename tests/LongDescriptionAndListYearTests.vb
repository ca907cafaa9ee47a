' A credential description of 96 lines keeps its last line (J92 CA, J94 CV, J95 CW), and
' positions picked from the list keep the year listed when another year is picked without Refresh (J28, frmDAPNList).

Partial Public Class ComplexFileTests

    ''' <summary>Adds the code with a description of the lines through the form and gives the lines shown in Change.</summary>
    Private Function LinesReadBack(Of T As Form)(mfid As String, code As String, lines As String(), comments As Func(Of T, Control)) As String()
        Return DescriptionReadBack(mfid, code, comments, String.Join(vbCrLf, lines)).Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.TrimEnd()).Where(Function(l) l <> "").ToArray()
    End Function

    <Fact>
    Public Sub J92_J95_ADescriptionOfNinetySixLinesKeepsItsLastLine()
        Dim lines As String() = Enumerable.Range(1, 96).Select(Function(i) "LINE " & i.ToString("00")).ToArray()
        Assert.Equal(lines, LinesReadBack(Of frmCAMF)("CA", "92LN", lines, Function(f) f.txtComments))
        Assert.Equal(lines, LinesReadBack(Of frmCVMF)("CV", "94LN", lines, Function(f) f.txtComments))
        Assert.Equal(lines, LinesReadBack(Of frmCWMF)("CW", "95LN", lines, Function(f) f.txtComments))
    End Sub

End Class

Partial Public Class PositionTests

    <Fact>
    Public Sub J28_PositionsPickedFromTheListKeepTheYearListedWhenAnotherYearIsPicked()
        AddPosition("008041", "LISTED THIS YEAR", "LISTYEAR")
        Click("DAPN")
        Dim f As frmCopyDAPN = OpenCopy()
        h.Ui(Sub() f.tsbClearForm.PerformClick())
        h.Post(Sub() f.qbtnGetPosition.PerformClick())
        Dim list As frmDAPNList = h.OpenForm(Of frmDAPNList)(30)
        Assert.True(h.WaitFor(Function() list.Visible AndAlso list.qgMain.Rows.Count >= 1, 30))
        ' The position is added from this year's list, then another year is picked without Refresh.
        h.Ui(Sub()
                 list.qgMain.ClearSelection()
                 list.qgMain.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("POSNO").Value) = "008041").Selected = True
                 list.qbtnAdd.PerformClick()
                 list.tsbYear.SelectedIndex = If(list.tsbYear.SelectedIndex = 0, 1, 0)
                 list.tsbSaveAndReturn.PerformClick()
             End Sub)
        Assert.True(h.WaitFor(Function() Not list.Visible AndAlso f.Enabled))
        Assert.Equal({"008041|LISTED THIS YEAR|20" & FY & "|"}, Copies(f))
        CloseForm(f)
    End Sub

End Class
