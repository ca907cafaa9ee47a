' A job code's Add New No Preload opens empty, also after a first add was saved and the list shows it
' (J82 JC kept the listed code's EEO codes, and a 3 typed in EEO(1) was stored as "13").

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J82_ASecondAddNoPreloadStartsWithEmptyEeoBoxes()
        AddRecord("JB", "8281", Space(30) & "J82 EEO CATEGORY".PadRight(30) & "J82EEO  ")
        CloseLeftForms()
        Click("JC")
        Dim f As frmJCMF = Open(Of frmJCMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 CodeAndName(f.txtCode, f.txtName, "828101", "FIRST EEO JOB")
                 f.qtxtEEO1.Focus() : Type(f.qtxtEEO1, "1")
                 f.qtxtEEO2.Focus() : Type(f.qtxtEEO2, "2")
                 Pick(f.cmbJobCat, "J82 EEO CATEGORY")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("JC")
        SelectRow("828101")
        f = Open(Of frmJCMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Assert.Equal("|", h.Ui(Function() f.qtxtEEO1.Text & "|" & f.qtxtEEO2.Text))
        h.Ui(Sub()
                 f.qtxtEEO1.Focus()
                 Type(f.qtxtEEO1, "3")
             End Sub)
        Assert.Equal("3", h.Ui(Function() f.qtxtEEO1.Text))
        Close(f)
    End Sub

End Class
