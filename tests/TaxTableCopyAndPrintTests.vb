' A workers' compensation table copied into another district
' keeps the source's rates (J43); the InstaPrint of a California bracket table shows each bracket's lower bound under
' "Of amount over" (J44, J55).

Partial Public Class TaxTableTests

    <Fact>
    Public Sub J43_WorkersCompensationTableCopiedIntoAnotherDistrictKeepsTheSourceRates()
        ' Table builds a zero-filled record with date and description; it is cast to TXWCMP to set
        ' its first rate.
        Dim source = CType(Table("TXWCMP", #1/1/2037#, "DISTRICT 02 SOURCE"), TELTANORSystem.Databases.PERPAY.TXWCMP)
        source.TxwcmpRate(0) = 1.25
        ' The source table is written into district 02 through the server call, not through the
        ' form.
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXWCMPTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "02", "20370101", source, True)))
        Click("TT05")
        Dim form As frmTT05MF = Open(Of frmTT05MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim dialog As frmAddTT05 = h.OpenForm(Of frmAddTT05)()
        ' The dialog lists district 02's tables; the copy goes to district 03.
        h.Ui(Sub() dialog.qtbDiNo.Text = "02")
        ' Search lists district 02's tables in the dialog; the wait polls until the 2037 table is
        ' offered.
        Press(dialog, "tsbSearch")
        h.WaitFor(Function() CType(Field(dialog, "qddSiblings"), ComboBox).FindString("01/01/2037") >= 0)
        ' The district box becomes 03 after the search, so the copy source is still picked from
        ' 02's list while the new table goes to 03.
        h.Ui(Sub() dialog.qtbDiNo.Text = "03")
        FillAddDialog(dialog, #1/1/2038#, "COPIED TO DISTRICT 03", "01/01/2037")
        ' The form shows the copied rate with four decimals.
        Assert.Equal("1.2500", h.Ui(Function() form.qmbTxwcmpRate0.Text.Trim))
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        CloseForm(form)
        ' The stored 2038 record is parsed back; its first rate must be 1.25 to six places.
        Assert.Equal(1.25, TELTANORSystem.Databases.PERPAY.TXWCMP.FromString(Stored("TT05", "20380101"), "QDBN").TxwcmpRate(0), 6)
    End Sub

    <Fact>
    Public Sub J55_InstaprintOfACaliforniaTableShowsTheLowerBoundAsTheAmountOver()
        Dim source = CType(Table("TXSIT05", #1/1/2037#, "PRINTED CALIFORNIA"), TELTANORSystem.Databases.PERPAY.TXSIT05)
        ' First bracket ends at 10,000 at 1%; the second runs from 10,000 to 999,999 at 2% on a
        ' base of 100.
        source.Txsit05NotOver(0) = 10000 : source.Txsit05TaxPct(0) = 0.01
        source.Txsit05Over(1) = 10000 : source.Txsit05NotOver(1) = 999999 : source.Txsit05TaxPct(1) = 0.02 : source.Txsit05TaxBase(1) = 100
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForCaliforniaStateTaxTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20370101", source, True)))
        Click("TT06")
        SelectRow("01/01/2037")
        Dim form As frmTT06MF = Open(Of frmTT06MF)(m.tsmInspect)
        Dim before As String() = Directory.GetFiles(h.PrintDir)
        h.Ui(Sub() form.tsbInstaprint.PerformClick())
        ' Only text files that were not in the print folder before the click count, and exactly
        ' one must appear.
        Dim text As String() = NewFiles("*.txt", before)
        Assert.Single(text)
        Dim printed As String = IO.File.ReadAllText(text(0))
        ' The second bracket's line: 10,000 as its lower bound, 999,999, 2.00%, then the lower
        ' bound again with the base of 100.00.
        Assert.Contains("     10,000  999,999        2.00%    10,000 +     100.00", printed)
        CloseForm(form)
    End Sub

End Class
