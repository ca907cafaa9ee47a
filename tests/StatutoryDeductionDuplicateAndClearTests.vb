' Statutory deductions SD (J74): the form's duplicate check and its Clear in add mode.

Partial Public Class ComplexFileTests

    ''' <summary>SD saves every code in upper case, so two codes that differ only in case are duplicates; the check puts
    ''' the cursor on the later one's Code cell (entry 2 is the third set of the first row).</summary>
    <Fact>
    Public Sub J74_CodesThatDifferOnlyInCaseAreDuplicates()
        Click("SD")
        Dim f As frmSDMF = Open(Of frmSDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 For entry As Integer = 0 To 29
                     SetStatDed(f, entry, "", "", "")
                 Next
                 SetStatDed(f, 0, "SD79", "J74 ONE", "0001")
                 SetStatDed(f, 2, "sd79", "J74 TWO", "0002")
             End Sub)
        Assert.Equal("Duplicate codes are not allowed", Press(f, "tsbSave"))
        Assert.Equal("0|6", h.Ui(Function() f.qgrdStatDeds.CurrentCell.RowIndex & "|" & f.qgrdStatDeds.CurrentCell.ColumnIndex))
        Close(f)
    End Sub

    ''' <summary>Clear in add mode blanks the deductions entered in the grid.</summary>
    <Fact>
    Public Sub J74_ClearInAddModeBlanksTheGrid()
        Click("SD")
        Dim f As frmSDMF = Open(Of frmSDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() SetStatDed(f, 4, "SD78", "J74 CLEARED", "0001"))
        Press(f, "tsbClear")
        Assert.Equal("", h.Ui(Function() String.Concat(f.qgrdStatDeds.Rows.Cast(Of DataGridViewRow)().SelectMany(
                                  Function(r) r.Cells.Cast(Of DataGridViewCell)()).Select(Function(c) CStr(If(IsDBNull(c.Value), "", c.Value))))))
        Close(f)
    End Sub

End Class
