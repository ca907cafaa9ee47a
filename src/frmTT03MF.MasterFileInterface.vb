' Fills a date-keyed record form from the main form's grid and carries out its master-file
' interface. LoadSiblings reads every sibling string, sorts them by date, lists them newest first
' in qddSiblings, selects the one matching the grid row at InitialRow and loads it. In add mode it
' waits for _GettingTT03Tables to clear and then calls AddTT03. The Mode setter, Dirty,
' DisplayMessage and Title share the form's state and the status-strip manager. The constructor
' must finish its setup before the Mode setter runs.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Public Sub New()
        InitializeComponent()
        ' Reading Title here falls back to _MyDefaultTitle, so the caption starts as the default
        ' title.
        Me.Text = Me.Title
        Me.SetUpStatusStrips()
        Me.SetupIcons()
        ' The field is set directly, which skips the Mode setter's dirty prompt and SetFormMode.
        Me._Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_READONLY
    End Sub

    Public Sub New(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Me.New()
        ' Calling Me.New() first means the form is built and set up before the setter calls
        ' SetFormMode.
        Me.Mode = datamode
    End Sub

#Region "Implementation of _IComplicatedMasterFile"

    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Status messages are best effort: a missing manager or any exception is silently
            ' ignored, so callers are never interrupted.
            If Me._SSManager Is Nothing Then Exit Sub

            Me._SSManager.setStatusMessage(pstrMessage)
        Catch excp As Exception
            ' Do Nothing - but don't raise error.
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return Me._InitialRow
        End Get
        Set(ByVal value As Integer)
            Me._InitialRow = value
        End Set
    End Property

    Public Sub LoadSiblings(ByRef pstrSibs() As String, _
                            Optional ByVal pblnReload As Boolean = False) _
                    Implements _IComplicatedMasterFile.LoadSiblings

        If Me._FormIsClosing Then Exit Sub

        Dim strSibToSelect As String = ""

        If Not Me.ModeAddNoPreload Then
            Try
                ' Columns 0 and 1 of the grid row are the effective and expiry dates. The string
                ' is built in the same "date : text" form as the list items, so SelectItemByString
                ' can match it. If any read fails, strSibToSelect stays empty.
                Dim strEffDate As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, Me.InitialRow).ToString.Trim
                Dim strExpDate As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, Me.InitialRow).ToString.Trim

                If IsDate(strEffDate) Then
                    strEffDate = FormatTELTANORDate(CDate(strEffDate))
                End If
                strSibToSelect = strEffDate & " : " & strExpDate
            Catch excp As Exception
                'Do nothing
            End Try
        End If

        ' Each entry holds a date in its first 30 characters and the description from character 31
        ' on.
        Dim strSibData() As String = VelriLia.EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
        With Me.qddSiblings
            ' Without a reload, the new items are inserted ahead of the ones already in the list.
            If pblnReload Then .Clear()

            Dim sorttable As New SortedDictionary(Of Date, String)

            For counter As Integer = 0 To UBound(strSibData)
                ' Entries whose first 30 characters do not parse as a date are skipped.
                If IsDate(Trim(Mid(strSibData(counter), 1, 30))) Then
                    ' The dates must be unique, because SortedDictionary.Add throws on a repeated
                    ' key.
                    sorttable.Add(CDate(Trim(Mid(strSibData(counter), 1, 30))), Trim(Mid(strSibData(counter), 31)))
                End If
            Next

            For Each Insdate As Date In sorttable.Keys
                Dim ItemText As String = sorttable(Insdate)
                Dim sibDesc As New TELTANORListItem(FormatTELTANORDate(Insdate) & " : " & ItemText.ToString)
                ' The keys come out in ascending order, and each one is inserted at index 0, which
                ' reverses them. For example, 2019, 2020 and 2021 are listed as 2021, 2020, 2019.
                .Items.Insert(0, sibDesc)
            Next

            Me.SetSiblingsLabel()

            If Not Me.ModeAddNoPreload Then
                modGlobal.SelectItemByString(Me.qddSiblings, strSibToSelect, True, True, -1)

                ' A record is loaded only if the selection above actually matched an item.
                If Me.qddSiblings.Items.Count > 0 Then
                    If Me.qddSiblings.SelectedIndex >= 0 Then
                        Me.LoadRecord()
                    End If
                End If
            End If

            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD
                    ' Change events on the list are suppressed while the add runs and the
                    ' selection is cleared.
                    Me._IgnoreQddSiblingsChange = True
                    ' _AddedOnLoad makes AddTT03 run only once per Mode assignment, because the
                    ' Mode setter resets it.
                    If Not Me._AddedOnLoad Then
                        Me._AddedOnLoad = True
                        ' This loop pumps window messages until table loading finishes, so that
                        ' AddTT03 sees loaded tables.
                        While _GettingTT03Tables = True
                            Application.DoEvents()
                        End While
                        Call Me.AddTT03()
                    End If
                    ' Mode is checked again here because AddTT03 may have changed it.
                    If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD Then
                        'this is a data entry screen, not a master file screen, so force it to have no sib selected.
                        .SelectedIndex = -1
                    End If
                    Me._IgnoreQddSiblingsChange = False
                Case TELTANOREnumerations.DATA_FORM_MODE.MODE_READONLY

                Case TELTANOREnumerations.DATA_FORM_MODE.MODE_COPY

            End Select
        End With

    End Sub

    Private Sub SetSiblingsLabel()
        Dim pluralized As String = "s"
        Dim deduct As Integer
        ' A blank first item is not counted. For example, three items with a blank first one give
        ' "2 records", and two such items give "1 record".
        If Me.qddSiblings.Items.Count >= 1 _
                AndAlso _
            Me.qddSiblings.Items.Item(0).ToString.Trim = "" Then
            deduct = 1
        End If
        If Me.qddSiblings.Items.Count - deduct = 1 Then
            pluralized = ""
        End If
        Me.qlSiblings.Text = (Me.qddSiblings.Items.Count - deduct).ToString & " record" & pluralized
    End Sub

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return Me._MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            ' The form is cleared before the master file is swapped. Value must not be Nothing,
            ' because its Name and SecurityID are read to build the header "Name (SecurityID)".
            Me.ClearForm()
            Me._MasterFile = Value
            Me.Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"
            Me.DistStr = modGlobal.GetDistrictName
            CoreRoutines.SetupFormCaption(Me, Me.Header, Me.DistStr, "Contoso/OASIS")
            Me.Title = Me.Header
            Me.SetSecurity()
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return Me._Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            Me._AddedOnLoad = False
            ' The prompt only applies when moving from an editable mode to read-only. CheckDirties
            ' refreshes Dirty before it is tested.
            If Me._Mode <> TELTANOREnumerations.DATA_FORM_MODE.MODE_READONLY _
                    AndAlso Value = TELTANOREnumerations.DATA_FORM_MODE.MODE_READONLY Then
                'we are about to return from a mode we can change data from to a mode we can't....
                Me.CheckDirties()
                If Me.Dirty Then
                    'then the user wants to cancel changed data.....
                    If Not Me._SaveSuceeded Then
                        If MessageBox.Show("The data on this form has been changed." & vbNewLine & _
                        "Do you wish to return and save your changes?", _
                        "Confirm Cancel Changes", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question) = DialogResult.Yes Then
                            ' Returning here leaves _Mode and the form mode unchanged, so the user
                            ' stays in the editable mode.
                            Return
                        End If
                    End If
                Else  'not dirty, return to readonly quietly.

                End If
            End If

            Me._Mode = Value

            Me.SetFormMode(Value)
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return Me._ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            Me._ModeAddNoPreload = Value
        End Set
    End Property

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function


    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata


    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' VerifyTaxTable fills msg through ByRef. A failure also shows a message box. The status
        ' strip always gets the message, with line breaks turned into ".  " so it fits on one
        ' line.
        Dim success As Boolean = VerifyTaxTable(msg)
        If success = False Then MessageBox.Show(msg)
        DisplayMessage(Replace(msg, vbNewLine, ".  "))

        Return success

    End Function

    Private WithEvents _frmAddTT03 As frmAddTT03
    Private WithEvents _frmDeleteFICATable As frmDeleteTT03
    Public Property Dirty() As Boolean
        Get
            Return Me._Dirty
        End Get
        Set(ByVal Value As Boolean)
            ' While _MySetup is set, assignments are ignored entirely, including the status panel.
            If Me._MySetup Then Exit Property
            Me._Dirty = Value
            If Me._SSManager IsNot Nothing Then
                If Me._Dirty Then
                    ' The "DirtyPanel" status item shows "*" while there are unsaved changes.
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            ' An unset or blank title falls back to _MyDefaultTitle. The setter also updates the
            ' window caption.
            If _MyTitle Is Nothing OrElse _
                _MyTitle.Trim = "" Then
                _MyTitle = Me._MyDefaultTitle
            End If
            Return Me._MyTitle
        End Get
        Set(ByVal Value As String)
            Me._MyTitle = Value
            Me.Text = Me._MyTitle
        End Set
    End Property


#End Region

End Class
