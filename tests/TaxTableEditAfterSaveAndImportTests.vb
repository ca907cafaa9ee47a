' Edits made after a successful save are not dropped unasked on Inspect (J40, J42), and an
' imported federal table keeps the nonresident wage adjustments it was exported with (J39).

Partial Public Class TaxTableTests

    ''' <summary>Change: saves one rate, types another, then Inspect; the form asks first, and No shows the saved rate.</summary>
    Private Sub SecondEditIsNotDroppedUnasked(Of T As Form)(mfid As String, effDate As String, rate As Func(Of T, Control))
        ' Generic over the form type, with rate picking the field to edit, so one flow serves both
        ' TT02 and TT04.
        Click(mfid)
        SelectRow(effDate)
        Dim form As T = Open(Of T)(m.tsmChange)
        h.Ui(Sub() rate(form).Text = "4.25")
        ' The first edit is saved and the form stays open in Change.
        Press(form, "tsbSaveandStay")
        Assert.Equal("Save Succeeded!", Message(30))
        ' The second edit is left unsaved when Inspect is pressed.
        h.Ui(Sub() rate(form).Text = "5.75")
        Press(form, "tsbInspect")
        ' Inspect on the changed form must ask first; after No the rate box shows the saved 4.25,
        ' not the typed 5.75.
        Assert.StartsWith("The data on this form has been changed.", Answer("No"))
        Assert.Equal("4.25", h.Ui(Function() rate(form).Text.Trim))
        CloseForm(form)
    End Sub

    <Fact>
    Public Sub J40_J42_AnEditAfterASaveIsNotDroppedUnaskedOnInspect()
        ' Each table is written through the server call first so the row to select exists.
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXSIT03Table_UpdateAdd("20360101", Table("TXSIT03", #1/1/2036#, "ARIZONA 2036"), True)))
        SecondEditIsNotDroppedUnasked(Of frmTT02MF)("TT02", "01/01/2036", Function(f) f.qmbA1)
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXAZRETTable_UpdateAdd("20360701", Table("TXAZRET", #7/1/2036#, "ASRS 2036"), True)))
        SecondEditIsNotDroppedUnasked(Of frmTT04MF)("TT04", "07/01/2036", Function(f) f.qmbEmployeeRate)
    End Sub

    <Fact>
    Public Sub J39_ImportKeepsTheNonresidentWageAdjustments()
        ' An all-zero record of the TXFIT00 size, so every amount is present before the two NRA
        ' adjustments are set.
        Dim source = TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(New String("0"c, TELTANORSystem.Databases.PERPAY.TXFIT00.GetSize("QDBN")), "QDBN")
        source.Txfit00EffDate = #1/1/2036#
        source.Txfit00Comment = "NRA EXPORTED"
        source.Txfit00NraWageAdj = 8250
        source.Txfit00Nra2020WageAdj = 10450
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForFederalTaxTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, "20360101", source, True)))
        Click("TT01")
        SelectRow("01/01/2036")
        Dim form As frmTT01MF = Open(Of frmTT01MF)(m.tsmInspect)
        Dim file As String = Path.Combine(h.PrintDir, "nra.xml")
        Press(form, "tsbExport")
        ' Export opens the save dialog, which is answered with the path; the file is then polled
        ' for.
        AnswerFileDialog(form.fsdSave, file)
        Assert.True(h.WaitFor(Function() IO.File.Exists(file)), "nothing exported")
        CloseForm(form)
        form = Open(Of frmTT01MF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' The new table is added without copying, so its values can only come from the import.
        FillAddDialog(h.OpenForm(Of frmAddTT01)(), #1/1/2037#, "NRA IMPORTED")
        Press(form, "tsbImport")
        AnswerFileDialog(form.fsdLoad, file)
        ' The import fills the form after its dialog closes; the wait is on the 2020 field before
        ' both are read.
        h.WaitFor(Function() form.qmbTxfit00NraWageAdj2020.Text.Trim = "10,450")
        Assert.Equal("8,250", h.Ui(Function() form.qmbTxfit00NraWageAdj.Text.Trim))
        Assert.Equal("10,450", h.Ui(Function() form.qmbTxfit00NraWageAdj2020.Text.Trim))
        Press(form, "tsbSaveandStay")
        Assert.Equal("Add Succeeded!", Message(30))
        ' The stored record is parsed back to check both adjustments reached the server, to two
        ' places.
        Dim saved = TELTANORSystem.Databases.PERPAY.TXFIT00.FromString(Stored("TT01", "20370101"), "QDBN")
        Assert.Equal(8250.0, saved.Txfit00NraWageAdj, 2)
        Assert.Equal(10450.0, saved.Txfit00Nra2020WageAdj, 2)
        CloseForm(form)
    End Sub

End Class
