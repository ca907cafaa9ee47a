' A date cell whose editor is left blank holds no date, as a cell never edited (issue 32, item 3: J60 DAPN allocations
' added without dates).

Partial Public Class PositionTests

    <Fact>
    Public Sub J60_AllocationsAddedWithoutDatesAreStoredWithTheSameDates()
        AtAllocationSite(
            Sub()
                InYear("DAPN", NextFY,
                       Sub()
                           Dim f As frmDAPNMF = AddedPositionInChange("MEDIA AIDE", "MEDAIDE", "000750")
                           AddAllocation(f, "CLASSROOM INSTRUCTION", "70", 8, 11)
                           AddAllocation(f, "LIBRARY SERVICES", "30", 13, 15)
                           ' Row 1's Start cell is in edit, its picker empty; the save ends that edit.
                           h.Post(Sub() f.tsbSaveandStay.PerformClick())
                           Assert.Equal("Position 000750 Saved", Answer("OK"))
                           h.WaitFor(Function() f.Cursor <> Cursors.WaitCursor)
                           Dim stored() As String = StoreText("DAPN-ALLOC").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(ControlChars.Tab)).Single(Function(p) p(2).EndsWith("000750"))
                           Dim size As Integer = TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION.GetSize("QDBI")
                           Dim dates() As String = Enumerable.Range(0, stored(8).Length \ size).Select(Function(i) TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION.FromString(stored(8).Substring(i * size, size), "QDBI")).Select(Function(a) a.PcpaDateStart.ToString("yyyyMMdd") & "-" & a.PcpaDateEnd.ToString("yyyyMMdd")).ToArray()
                           Assert.Equal(2, dates.Length)
                           Assert.Equal(dates(0), dates(1))
                           CloseForm(f)
                       End Sub)
            End Sub)
    End Sub

End Class
