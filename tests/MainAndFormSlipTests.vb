' Slips in the program's own code, each job driven as the user drives it: the reason a code
' range is refused stays in the main window's status line (J13), Retrieve Data keeps expired caps hidden (J18), View
' Changes names every day code frmWCMF sets (J67), and a saved *SC data-dictionary record can be saved again (J87).

Partial Public Class ComplexFileTests

    ''' <summary>The codes (column 0) of the list's rows shown.</summary>
    Private Function Shown() As String()
        Return h.Ui(Function() m.qgrdMasterFileData.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso r.Visible) _
                                .Select(Function(r) CStr(r.Cells(0).Value).Trim()).ToArray())
    End Function

    <Fact>
    Public Sub J13_RefusedCodeRangeSaysWhyInTheStatusLine()
        Click("BU")
        h.Ui(Sub()
                 m.qtbCodeTo.Text = "ZZ"
                 m.tsmProcess.PerformClick()
             End Sub)
        Dim status As String = h.Ui(Function() m.Controls.OfType(Of StatusStrip)().First(Function(s) s.Name = "UpperStatusStrip").Items("MessagePanel").Text)
        h.Ui(Sub() m.tsmClearFilter.PerformClick())
        Assert.Equal("Code Range To has a value but Code Range From is empty.", status)
    End Sub

    <Fact>
    Public Sub J18_RetrieveDataKeepsExpiredCapsHidden()
        AddRecord("BMCA", "01D2OLDC", "01D2OLDC2020010120201231")
        AddRecord("BMCA", "01D2NEWC", "01D2NEWC2020010120991231")
        Click("BMCA")
        h.Ui(Sub() m.qchkHideInactive.Checked = True)
        Try
            h.Ui(Sub() m.tsmProcess.PerformClick())
            Assert.Contains("D2NEWC", Shown())
            Assert.DoesNotContain("D2OLDC", Shown())
        Finally
            h.Ui(Sub() m.qchkHideInactive.Checked = False)
        End Try
    End Sub

    <Fact>
    Public Sub J67_ViewChangesNamesQuarterDaysAndPaidVacation()
        ' The calendar table frmWCMF hands View Changes (SetupCalendar's columns): two days marked QW and PV.
        Dim calendar As New DataTable("Calendar")
        calendar.Columns.Add("FullDate", GetType(Date))
        For Each col In {"DayOfWeek", "RecordValue", "Month", "Day", "Year", "OriginalRecordValue"}
            calendar.Columns.Add(col, GetType(String))
        Next
        calendar.Rows.Add(New Date(2026, 9, 14), "Monday", "\", "9", "14", "2026", "W")
        calendar.Rows.Add(New Date(2026, 9, 15), "Tuesday", "V", "9", "15", "2026", "N")
        Dim names As String() = h.Ui(Function()
                                         Using view As New frmWCMFChanges(calendar)
                                             view.Show()
                                             Return view.grdMain.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow) _
                                                 .Select(Function(r) CStr(r.Cells(2).Value) & ">" & CStr(r.Cells(3).Value)).ToArray()
                                         End Using
                                     End Function)
        Assert.Equal({"Regular Work Day>Quarter Day", "Non-work Day>Paid Vacation"}, names)
    End Sub

    <Fact>
    Public Sub J87_SavedUserDictionaryItemCanBeSavedAgain()
        AddRecord("PD", "P87SC", New TELTANORSystem.Databases.PERPAY.M_DICTIONARY With {.MdcFieldName = "P87SC", .MdcName = "J87 SAVED SC ITEM",
            .MdcDataSet = "*SC", .MdcItemName = "MolName", .MdcItemLen = 20, .MdcSubItemStart = 1, .MdcSubItemNumChars = 20,
            .MdcEditType = "X", .MdcRetrievalTime = "L"}.AsString("QDBN"))
        Click("PD")
        SelectRow("P87SC")
        h.Post(Sub() m.tsmChange.PerformClick())
        Dim f As frmPDMF = h.OpenForm(Of frmPDMF)()
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtCode.Text = "P87SC"))
        Assert.Equal("MolName", h.Ui(Function() f.qcmbItem.Text))
        h.Ui(Sub() f.tsbSave.PerformClick())
        Assert.Equal("Update complete.", h.Ui(Function() f.tslStatus.Text))
    End Sub

End Class
