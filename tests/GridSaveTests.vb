' A grid's cell being edited when the user saves, and typed into after a save: Save from the
' toolbar takes the pick or the typing not yet left (J71), a bucket cell typed into after a save (J96).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J71_SaveTakesTheCellBeingEdited()
        AddRecord("PC", "26", Space(30) & "J71 SAVED PAY".PadRight(30) & "J71SAV  ")
        AddSchedule("PSN1", "01")
        CloseLeftForms()
        Click("PYN")
        Dim f As frmPYNMF = Open(Of frmPYNMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Dim g As DataGridView = f.qgrdPaySchedules
        h.Ui(Sub()
                 f.txtPayrollName.Text = "N1"
                 f.qcmdAddLine.PerformClick()
             End Sub)
        ' PSN1 picked from the schedule cell's list, Save at once; then 26 typed into the first pay code cell, Save at once.
        ClickCell(g, 0, 0)
        h.Ui(Sub()
                 Dim list As ComboBox = CType(g.EditingControl, ComboBox)
                 list.SelectedIndex = list.FindString("PSN1")
             End Sub)
        Assert.Equal("At least one Pay Code is required for each Pay Schedule", Press(f, "tsbSave"))
        ClickCell(g, 2, 0)
        h.Ui(Sub() Type(g, "26"))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
    End Sub

    <Fact>
    Public Sub J96_TypingAfterASaveIsKept()
        Dim f As frmACMF = NewAccrualRules("26", {"SICK", "VACATION", "PERSONAL"}, {"01", "02"})
        Dim g As DataGridView = f.qgrdACBuckets
        ' Three buckets typed from the rate on (rate, carry over, maximum, then Tab through to the reset value), Save.
        For row As Integer = 0 To 2
            ClickCell(g, 1, row)
            h.Ui(Sub()
                     For Each typed In {"3", "1", "5", "", "", "", "", "", ""}
                         If typed <> "" Then g.EditingControl.Text = typed
                         PressKey(g, Keys.Tab)
                     Next
                 End Sub)
        Next
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        ' Another service year picked with the mouse (the click makes the box the form's active control), the first rate
        ' clicked: the keys typed next go to the grid (the save left the focus in the main window's tree), 12, Tab.
        h.Ui(Sub()
                 f.ActiveControl = f.cboServiceYears
                 Pick(f.cboServiceYears, "02")
             End Sub)
        ClickCell(g, 1, 0)
        Assert.True(h.Ui(Function() g.ContainsFocus), "The typing goes elsewhere")
        h.Ui(Sub()
                 Type(g, "12")
                 PressKey(g, Keys.Tab)
             End Sub)
        Assert.Equal("12.00", h.Ui(Function() CStr(g(1, 0).Value)))
        Close(f)
    End Sub

End Class
