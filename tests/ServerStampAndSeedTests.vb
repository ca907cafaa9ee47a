' What the stand-in server holds for a site: the number of the year a copy with the odometer goes
' to, the leave group the absence files work on. (Its audit stamp is checked in tests/GridRowEditTests.vb.)

Partial Public Class ComplexFileTests

    ''' <summary>
    ''' Click and Open here are ComplexFileTests helpers. Picking the site's leave group 01 fills
    ''' the hours label, the bucket grid's first column and the service-year list that the checks
    ''' below read.
    ''' </summary>
    <Fact>
    Public Sub J96_TheSitesLeaveGroupGivesTheAccrualRulesItsHoursBucketsAndServiceYears()
        Click("AC")
        Dim f As frmACMF = Open(Of frmACMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() Pick(f.cboLeaveGroups, "01 - "))
        Assert.Equal("Hours/Day: 8", h.Ui(Function() f.lblHoursDay.Text))
        ' Only the first four rows of the bucket grid's first column are read; the fourth has a
        ' number but no name after the dash.
        Assert.Equal({"1 - SICK", "2 - VACATION", "3 - PERSONAL", "4 - "}, h.Ui(Function() Enumerable.Range(0, 4).Select(Function(i) CStr(f.qgrdACBuckets.Item(0, i).Value)).ToArray()))
        Assert.Equal({"01", "02", "03"}, h.Ui(Function() Enumerable.Range(0, f.cboServiceYears.Items.Count).Select(Function(i) f.cboServiceYears.GetItemText(f.cboServiceYears.Items(i))).ToArray()))
        ' With the service-year list filled as 01, 02, 03, the description label shows the range 0
        ' - 4.
        Assert.Equal("0 - 4", h.Ui(Function() f.lblServiceYearDesc.Text))
        Close(f)
    End Sub

End Class

Partial Public Class PositionTests

    <Fact>
    Public Sub J28_ACopyWithTheOdometerToTheNextYearTakesTheNextNumberOfThatYear()
        ' AddPosition gives the copy a known source row with code 008021 to select in the DAPN
        ' list.
        AddPosition("008021", "COPY NEXT YEAR", "NEXTYR")
        Click("DAPN")
        SelectRow("008021")
        Dim f As frmCopyDAPN = OpenCopy()
        ' The target year is picked by its shown text, "20" followed by NextFY; First throws when
        ' the list lacks that year.
        h.Ui(Sub() f.qddToYear.SelectedIndex = Enumerable.Range(0, f.qddToYear.Items.Count).First(Function(i) f.qddToYear.GetItemText(f.qddToYear.Items(i)) = "20" & NextFY))
        h.Ui(Sub() f.tsbCopySinglePosition.PerformClick())
        ' The fourth |-separated field of the first copy line is the new position number, which
        ' must be six digits.
        Dim copied As String = Copies(f)(0).Split("|"c)(3)
        Assert.Matches("^\d{6}$", copied)
        Assert.Contains("01" & NextFY & copied & "001" & NextFY.PadLeft(4, "0"c) & copied & "01" & NextFY & "01" & FY & "008021COPY NEXT YEAR", StoreText("DAPN"))
        Assert.Equal("008021 copied to " & copied, h.Ui(Function() Status(f)))
        CloseForm(f)
    End Sub

End Class
