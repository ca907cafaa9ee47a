' Complex masterfiles, organisation and ledger files: GL mapping GMAP (J80), organisation levels LO
' (J84), data dictionary PD (J87), and the organisation level of a location LOC (J83, whose job test is in
' ComplexFileTests.vb). Driven from frmMain as the user drives them; each test works on codes of its own.

Partial Public Class ComplexFileTests

    ''' <summary>Sets one line of the GL mapping grid: group, Dr object, Cr object.</summary>
    Private Shared Sub MapLine(f As frmGMAPMF, line As Integer, group As String, dr As String, cr As String)
        f.qgrdGMAP.Item(1, line).Value = group
        f.qgrdGMAP.Item(2, line).Value = dr
        f.qgrdGMAP.Item(4, line).Value = cr
    End Sub

    <Fact>
    Public Sub J80_GlMapping()
        Click("GMAP")
        Dim f As frmGMAPMF = Open(Of frmGMAPMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() f.txtCode.Text = "8001")
        h.Ui(Sub() MapLine(f, 0, "0001", "00005100", "00009500"))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        f = Open(Of frmGMAPMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub() f.txtCode.Text = "8002")
        h.Ui(Sub() MapLine(f, 0, "0002", "00005200", "00009500"))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("GMAP")
        Assert.Contains("00008001|0001", Rows())
        Assert.Contains("00008002|0002", Rows())
        ' Inspect and change the first: its lines come back; a second line is added.
        SelectRow("00008001")
        f = Open(Of frmGMAPMF)(m.tsmChange)
        Assert.Equal("00008001", h.Ui(Function() f.txtCode.Text))
        Assert.Equal("00005100", h.Ui(Function() CStr(f.qgrdGMAP.Item(2, 0).Value)))
        h.Ui(Sub() MapLine(f, 1, "0003", "00005300", "00009500"))
        Assert.Equal("Update complete.", Press(f, "tsbSave"))
        ' The object check: an object longer than the district's object field fails, and nothing is saved.
        h.Ui(Sub() MapLine(f, 2, "0004", "00012345", "00009500"))
        Assert.Equal("The highlighted Object/Subobject combination failed validation. Please check the value(s) and try again.", Press(f, "tsbSave"))
        Assert.Equal(2, h.Ui(Function() f.qgrdGMAP.CurrentCell.ColumnIndex))
        Dim all As String() = Rows()
        Press(f, "tsbLast")
        Assert.Equal(all.Last().Split("|"c)(0), h.Ui(Function() f.txtCode.Text))
        Press(f, "tsbFirst")
        Assert.Equal(all.First().Split("|"c)(0), h.Ui(Function() f.txtCode.Text))
        Close(f)
        Click("GMAP")
        SelectRow("00008001")
        f = Open(Of frmGMAPMF)(m.tsmChange)
        Assert.Equal("00005300", h.Ui(Function() CStr(f.qgrdGMAP.Item(2, 1).Value)))
        Assert.Equal("", h.Ui(Function() CStr(f.qgrdGMAP.Item(1, 2).Value)))
        Close(f)
        ' Delete the second; the form's own check of an empty code.
        Click("GMAP")
        SelectRow("00008002")
        f = Open(Of frmGMAPMF)(m.tsmChange)
        Assert.Equal("Delete complete.", Press(f, "tsbDelete"))
        Close(f)
        Click("GMAP")
        Assert.DoesNotContain("00008002|0002", Rows())
        f = Open(Of frmGMAPMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Assert.Equal("Code is required", Press(f, "tsbSave"))
        Close(f)
    End Sub

    <Fact>
    Public Sub J84_OrganizationLevels()
        Job(Of frmLOMF)("LO", "8401", "8402",
            Sub(f, code, name)
                f.txtCode1.Text = code : f.txtName.Text = name : f.qtxtAbbr.Text = "J84"
            End Sub,
            Function(f) String.Concat(f.txtCode1.Text.PadRight(4), f.txtCode2.Text.PadRight(4), f.txtCode3.Text.PadRight(4)).Trim,
            Function(f) f.txtName.Text, "Required component missing")
    End Sub

    ''' <summary>The district's organisation levels (11.04) label the code boxes; unused levels are closed.</summary>
    <Fact>
    Public Sub J84_LevelsFromTheDistrict()
        Click("LO")
        Dim f As frmLOMF = Open(Of frmLOMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Assert.Equal({"DIVISION", "DEPARTMENT", "UNIT", "", ""}, h.Ui(Function() {f.qlblCode1.Text, f.qlblCode2.Text, f.qlblCode3.Text, f.qlblCode4.Text, f.qlblCode5.Text}))
        Assert.Equal({True, True, False}, h.Ui(Function() {f.txtCode3.Enabled, f.txtCode1.Enabled, f.txtCode4.Enabled}))
        Close(f)
    End Sub

    ''' <summary>A location is put under an organisation level (the levels come from 11.04) and shows it again.</summary>
    <Fact>
    Public Sub J83_LocationUnderOrganizationLevel()
        AddRecord("LO", "01" & "8391".PadRight(20), ("01" & "8391".PadRight(20) & "J83 DIVISION".PadRight(30) & "J83DIV  ").PadRight(TELTANORSystem.Databases.PERPAY.M_ORG_LEVEL.GetSize("")))
        ' The levels are fetched once a run; this test starts from a run that has not fetched them yet.
        h.Ui(Sub()
                 modGlobal._OrgLevelFormats = New DataTable
                 modGlobal._OrgLevels = New DataTable
             End Sub)
        Click("LOC")
        Dim f As frmLOCMF = Open(Of frmLOCMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        Assert.Equal("DIVISION", h.Ui(Function() f.lblOrgLevel1.Text))
        h.Ui(Sub()
                 CodeAndName(f.txtCode, f.txtName, "8391", "J83 SITE")
                 f.qtxtAbbr.Text = "J83"
                 Pick(f.cmbOrglevel1, "8391")
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click("LOC")
        SelectRow("8391")
        f = Open(Of frmLOCMF)(m.tsmChange)
        Assert.Equal("8391", h.Ui(Function() CStr(f.cmbOrglevel1.SelectedValue)))
        Assert.Equal("J83 DIVISION ( J83DIV )", h.Ui(Function() f.lblOrgLevelDesc.Text))
        Close(f)
    End Sub

    ''' <summary>Types an item into the item box: typing leaves no list entry selected.</summary>
    Private Shared Sub TypeItem(f As frmPDMF, item As String)
        f.qcmbItem.SelectedIndex = -1
        f.qcmbItem.Text = item
    End Sub

    <Fact>
    Public Sub J87_DataDictionary()
        Job(Of frmPDMF)("PD", "P8701", "P8702",
            Sub(f, code, name)
                CodeAndName(f.txtCode, f.txtName, code, name)
                f.qcmbDataSet.SelectedValue = "LOCATION"
                ProgramHarness.Raise(f.qcmbDataSet, "OnValidated", EventArgs.Empty)
                f.qcmbItem.SelectedValue = "Name"
                f.qtxtStartingPosition.Text = "1" : f.qtxtCharacters.Text = "10" : f.qtxtDecimals.Text = "0"
                f.qcmbEditType.SelectedValue = "X" : f.qcmbRetrievalType.SelectedValue = "L"
            End Sub,
            Function(f) f.txtCode.Text, Function(f) f.txtName.Text, "Field Name is required.")
    End Sub

    ''' <summary>A user-dictionary (*SC) item typed in is verified by the server: one the database does not have is
    ''' refused, one it has is saved.</summary>
    <Fact>
    Public Sub J87_VerifyTypedItem()
        Click("PD")
        Dim f As frmPDMF = Open(Of frmPDMF)(m.tsmAddNewDownloadDefinitionNoPreload)
        ' The user-dictionary data set is picked (leaving the box sets up the item box), then an item is typed in.
        h.Ui(Sub()
                 CodeAndName(f.txtCode, f.txtName, "P8790", "J87 TYPED ITEM")
                 f.qcmbDataSet.SelectedValue = "*SC"
                 ProgramHarness.Raise(f.qcmbDataSet, "OnValidated", EventArgs.Empty)
             End Sub)
        h.Ui(Sub()
                 TypeItem(f, "NOSUCHITEM")
                 f.qcmbRetrievalType.SelectedValue = "L"
             End Sub)
        Assert.Equal("The entered Item doesn't exist.", Press(f, "tsbSave"))
        h.Ui(Sub() TypeItem(f, "MolName"))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
    End Sub

End Class
