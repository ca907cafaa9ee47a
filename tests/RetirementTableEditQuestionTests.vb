' Edits made after a save are asked about (J49 on Inspect, J52 an edited description on Close), driven through frmMain
' as the user drives the forms.

Partial Public Class CaliforniaAndUtahTaxTableTests

    <Fact>
    Public Sub J49_EditsAfterASaveAreAskedAboutOnInspect()
        ' Two retirement tables are stored first so the PERS list has a 07/01/2030 entry and the
        ' STRS list a 07/01/2031 entry to pick. The Finally block deletes them by those same dates
        ' written as yyyyMMdd, 20300701 and 20310701.
        StoreRetirementTable("TT08", #7/1/2030#, "PERS 2030")
        StoreRetirementTable("TT09", #7/1/2031#, "STRS 2031")
        Try
            Click("TT10")
            Dim form As frmTT10MF = Open(Of frmTT10MF)(m.tsmAddNewDownloadDefinition)
            h.Ui(Sub() form.qtbTxcarsComment.Text = "CA RETIREMENT")
            Pick(form.lstPERS, "07/01/2030", form.btnPERSPayroll)
            Pick(form.lstPERS, "07/01/2030", form.btnPERSReporting)
            Pick(form.lstSTRS, "07/01/2031", form.btnSTRSPayroll)
            Pick(form.lstSTRS, "07/01/2031", form.btnSTRSReporting)
            ' The first save of a new definition reports an add. Once Change is pressed, the same
            ' form's save reports "Save Succeeded!" instead.
            Assert.Equal("Add Succeeded!", Save(form))
            ' A change is saved, then the description is edited again: Inspect asks before the edit is dropped.
            Press(form, "tsbChange")
            SetText(form, "qtbTxcarsComment", "CA RETIREMENT SAVED")
            Assert.Equal("Save Succeeded!", Save(form))
            SetText(form, "qtbTxcarsComment", "CA RETIREMENT EDITED")
            Press(form, "tsbInspect")
            ' The question is compared exactly, so its wording and its vbNewLine break must match
            ' what the form builds.
            Assert.Equal("The data on this form has been changed." & vbNewLine & "Do you wish to return and save your changes?", h.TakeMessage())
            Settle()
            CloseForm(form)
        Finally
            ' Cleanup runs on the UI thread even when an assertion has failed. It removes the
            ' user's district-and-year table and both dated rate tables, so a rerun does not meet
            ' this run's records.
            h.Ui(Sub()
                     GlobalServerCalls.CallForTXCARSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear)
                     GlobalServerCalls.CallForTXCAPERSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20300701")
                     GlobalServerCalls.CallForTXCASTRSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20310701")
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub J52_AnEditedDescriptionIsAskedAboutOnClose()
        Click("TT16")
        Dim form As frmTT16MF = Open(Of frmTT16MF)(m.tsmAddNewDownloadDefinition)
        ' The effective date and the description are set, and one rate row is filled through the
        ' bound grid's DataRowView. The save then writes a record for 1/1/2033, which the Finally
        ' block deletes by the key 20330101.
        h.Ui(Sub()
                 form.dtpEffDate.Value = #1/1/2033#
                 form.txtDescription.Text = "UTAH 2033"
                 Dim rates As DataRowView = CType(form.qgFTE.Rows(0).DataBoundItem, DataRowView)
                 rates("TxutretXRs") = "01"
                 rates("TxutretXEeRate") = "6.5"
             End Sub)
        Assert.Equal("Save Succeeded!", SaveTT16(form))
        CloseForm(form)
        Try
            ' The main list is polled until the saved row shows as date|description, so that
            ' SelectRow and Change act on it.
            h.WaitFor(Function() Rows().Contains("01/01/2033|UTAH 2033"), 10)
            SelectRow("01/01/2033")
            form = Open(Of frmTT16MF)(m.tsmChange)
            SetText(form, "txtDescription", "UTAH 2033 EDITED")
            ' Closing asks before the edited description is lost; the question is closed unanswered, so the form goes.
            h.Post(Sub() form.Close())
            ' Close is posted rather than run through Ui, so the test thread stays free to read
            ' the question the close raises.
            Assert.Equal("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", h.TakeMessage())
            Assert.True(h.WaitFor(Function() Not form.Visible, 10))
        Finally
            h.Ui(Sub() GlobalServerCalls.CallForUtahStateRetirementTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20330101"))
        End Try
    End Sub

End Class
