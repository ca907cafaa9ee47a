' Adding absence indices (J98 AI) under a leave group and reason that already have them is refused by the form's own
' check, before the add is sent.

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J98_AddingIndicesThatExistIsRefused()
        AddAbsenceLeaveGroup("52", {"SICK"}, {"01"})
        AddRecord("AR", "52", Space(30) & "J98 REASON 52".PadRight(30) & "AR52    ")
        CloseLeftForms()
        Click("AI")
        Dim f As frmAIMF = Open(Of frmAIMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 Pick(f.cboLeaveGroups, "52 - ")
                 Pick(f.cboAbsenceReasons, "52 - ")
                 Pick(f.cboSequenceRule, "Sequential")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Assert.Equal("This record already exists", Press(f, "tsbSave"))
        Close(f)
    End Sub

End Class
