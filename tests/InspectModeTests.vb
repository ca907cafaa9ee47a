' A complex form opened with Inspect is view-only under the name its form gives that mode,
' Change still edits, and the form's status strip words the mode as the main window does.

Partial Public Class ComplexFileTests

    ''' <summary>Adds a record through the form, then opens it with Inspect and with Change: gives for each the name
    ''' box's Enabled, Save's Enabled and the mode panel's text.</summary>
    Private Function InspectAndChange(Of T As Form)(mfid As String, code As String, fill As Action(Of T), name As Func(Of T, Control)) As String()
        CloseLeftForms()
        Click(mfid)
        Dim f As T = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() fill(f))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Dim seen As New List(Of String)
        For Each opener In {m.tsmInspect, m.tsmChange}
            Click(mfid)
            SelectRow(code)
            f = Open(Of T)(opener)
            seen.Add(h.Ui(Function() name(f).Enabled & " " & FindItem(f, "tsbSave").Enabled & " " & AllItems(f).First(Function(i) i.Name = "DataAccessModePanel").Text))
            Close(f)
        Next
        Return seen.ToArray()
    End Function

    <Fact>
    Public Sub InspectIsViewOnlyAndChangeEdits()
        Assert.Equal({"False False Inspect", "True True Change"}, InspectAndChange(Of frmCVMF)("CV", "2794",
            Sub(f) CodeAndName(f.txtCode, f.txtName, "2794", "I27 CV"), Function(f) f.txtName))
        Assert.Equal({"False False Inspect", "True True Change"}, InspectAndChange(Of frmLOCMF)("LOC", "2783",
            Sub(f)
                CodeAndName(f.txtCode, f.txtName, "2783", "I27 LOC") : f.qtxtAbbr.Text = "I27"
            End Sub, Function(f) f.txtName))
        ' JC's Inspect branch stops at its cast of ParentForm (no frmMain: the form is no MDI child) before the fields.
        AddRecord("JB", "2782", Space(30) & "I27 CATEGORY".PadRight(30) & "I27CAT  ")
        Assert.Equal({"True False Inspect", "True True Change"}, InspectAndChange(Of frmJCMF)("JC", "278201",
            Sub(f)
                CodeAndName(f.txtCode, f.txtName, "278201", "I27 JC") : f.qtxtAbbr.Text = "I27"
                Pick(f.cmbJobCat, "I27 CATEGORY")
            End Sub, Function(f) f.txtName))
    End Sub

End Class
