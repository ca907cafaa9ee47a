' A description line whose 61st character is a space reads back unshifted (J93 CB), and phone
' numbers typed into the masked boxes are stored and shown again (J83 LOC, J89 HO).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J93_ADescriptionWrappedAtItsSixtyFirstCharacterReadsBackUnshifted()
        CloseLeftForms()
        Click("CB")
        Dim f As frmCBMF = Open(Of frmCBMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 CodeAndName(f.txtCode, f.txtName, "93S", "SPACE AT 61")
                 f.txtComments.Focus()
                 Type(f.txtComments, "Line one of the basic skills text that runs past sixty chars then line two follows")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("CB")
        SelectRow("93S")
        f = Open(Of frmCBMF)(m.tsmInspect)
        Assert.Equal({"Line one of the basic skills text that runs past sixty chars", "then line two follows"},
                     h.Ui(Function() f.txtComments.Lines.Select(Function(l) l.TrimEnd()).Where(Function(l) l <> "").ToArray()))
        Close(f)
    End Sub

    ''' <summary>Adds a record of the file with a phone number typed into each of its phone boxes, and gives the boxes'
    ''' texts when the record is opened in Change.</summary>
    Private Function PhonesShownAgain(Of T As Form)(mfid As String, code As String, fill As Action(Of T), phones As Func(Of T, MaskedTextBox())) As String()
        CloseLeftForms()
        Click(mfid)
        Dim f As T = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 fill(f)
                 For Each box In phones(f)
                     box.Focus()
                     Type(box, "408555123" & Array.IndexOf(phones(f), box))
                 Next
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click(mfid)
        SelectRow(code)
        f = Open(Of T)(m.tsmChange)
        Dim shown As String() = h.Ui(Function() phones(f).Select(Function(b) b.Text).ToArray())
        Close(f)
        Return shown
    End Function

    <Fact>
    Public Sub J83_J89_TypedPhoneNumbersAreShownAgainInChange()
        Assert.Equal({"(408) 555-1230"}, PhonesShownAgain(Of frmLOCMF)("LOC", "8303",
            Sub(f)
                CodeAndName(f.txtCode, f.txtName, "8303", "J83 PHONE") : f.qtxtAbbr.Text = "J83"
            End Sub, Function(f) {f.mskPhoneContact}))
        Assert.Equal({"(408) 555-1230", "(408) 555-1231", "(408) 555-1232"}, PhonesShownAgain(Of frmHOMF)("HO", "H893",
            Sub(f)
                CodeAndName(f.txtCode, f.txtName, "H893", "J89 PHONES") : f.qtxtAbbr.Text = "J89"
                Pick(f.cmbState, "CA") : f.cmbType.SelectedValue = "PR"
            End Sub, Function(f) {f.mskPhoneAdm, f.mskPhoneEm, f.mskPhoneContact}))
    End Sub

End Class
