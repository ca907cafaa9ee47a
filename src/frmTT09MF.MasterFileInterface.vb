' Implements the master-file interface for a partial form class that maintains a tax-rate table
' keyed by calculation date. A caller sets Mode, either directly or through the constructor, and
' MasterFile, then calls LoadSiblings. LoadSiblings reads the current row from the main form's
' grid, fills the sibling drop-down in date order, reselects and loads the current record, or
' starts an add. The Mode setter can refuse a change back to ambiguous while unsaved edits exist.
' DisplayMessage and Verify both report text through the status strip.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.GeneralConstants

Partial Public Class frmTT09MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Dim zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Dim nulldate As Date = System.DateTime.MinValue
    Dim Header As String = ""
    Dim _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - STRS California (TT09)"

    ''' <summary>
    ''' The form starts in ambiguous mode, so no add or edit behaviour is active until a caller sets
    ''' Mode.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        SetUpStatusStrips()

        'Add any initialization after the InitializeComponent() call.
        SetupIcons()
        _Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAmbiguous

    End Sub
    Public Sub New(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        ' Chaining to the default constructor builds the components before the Mode setter calls
        ' SetFormMode; the unsaved-changes check is skipped here because the starting mode is
        ' ambiguous.
        Me.New()
        Me.Mode = datamode
    End Sub
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        ' Messages are dropped silently when there is no status manager or the write fails, so
        ' callers never get an exception from this method.
        Try
            If _SSManager Is Nothing Then
                Exit Sub
            End If
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
    End Sub


    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim strDateCode As String = ""
        ' A reload that arrives after closing has begun does nothing.
        If _FormIsClosing Then Return
        Try
            ' In add-without-preload mode no grid row is read, so strDateCode stays empty and
            ' nothing is reselected below.
            If Not ModeAddNoPreload Then
                Dim strCalcDate As String
                Dim strName As String

                ' Column 0 of the row at InitialRow holds the calc date and column 1 the name; any
                ' failure while reading them is swallowed and leaves strDateCode empty.
                strCalcDate = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, Me.InitialRow).ToString.Trim
                strName = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, Me.InitialRow).ToString.Trim
                If IsDate(strCalcDate) Then
                    strCalcDate = FormatTELTANORDate(CDate(strCalcDate))
                End If
                ' Built in the same "date : description" shape as the drop-down items, so
                ' SelectItemByString can match it.
                strDateCode = strCalcDate & " : " & strName
            End If
        Catch ex As Exception

        End Try
        Dim sibs() As String = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
        With Me.qddSiblings
            ' Without pblnReload, the existing items stay and the new ones are added to them.
            If pblnReload Then
                .Clear()
            End If

            'now add the records:

            Dim sd As New SortedDictionary(Of Date, String)   'holds calcdate - description
            Dim itmBuilder As String

            'Do not assume the list is in proper order calc date-wise, load into sorted dictionary

            For idx As Integer = 0 To UBound(sibs)
                ' Each sibling is fixed-width: the first 30 characters hold a date and the rest a
                ' description. Entries whose first 30 characters are not a date are skipped, and a
                ' repeated date makes Add throw, which is not caught here.
                If IsDate(Trim(Mid(sibs(idx), 1, 30))) Then
                    sd.Add(CDate(Trim(Mid(sibs(idx), 1, 30))), Trim(Mid(sibs(idx), 31)))
                End If
            Next

            For Each key As Date In sd.Keys

                Dim val As String = sd.Item(key)
                itmBuilder = FormatTELTANORDate(key) & " : " & val.ToString
                Dim itmTmp As New TELTANORListItem(itmBuilder)

                ' Keys come out ascending and each is inserted at index 0, so the order is
                ' reversed and the newest date is first. For example, 2019, 2020 and 2021 end up
                ' listed as 2021, 2020, 2019.
                .Items.Insert(0, itmTmp)

            Next

            Call SetSiblingsLabel()
            If Not ModeAddNoPreload Then
                SelectItemByString(Me.qddSiblings, strDateCode, True, True, -1)

                ' LoadRecord runs only when the search above actually selected an item.
                If Me.qddSiblings.Items.Count > 0 AndAlso Me.qddSiblings.SelectedIndex >= 0 Then
                    Call LoadRecord()
                End If
            End If

            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.dfAdd
                    If ModeAddNoPreload Then
                        initTT09Structure(_txcastrs)
                    End If

                    ' The flag stays true across the add and the selection reset below, and is
                    ' cleared afterwards.
                    _IgnoreQddSiblingsChange = True
                    ' Every Mode assignment resets _AddedOnLoad, so AddTT09 runs once per entry
                    ' into add mode even if LoadSiblings is called again.
                    If Not _AddedOnLoad Then
                        _AddedOnLoad = True
                        ' Pumps the message loop until _GettingTT09Tables is false, so AddTT09
                        ' does not start while the tables are still being fetched.
                        Do Until Not _GettingTT09Tables
                            Application.DoEvents()
                        Loop
                        Call AddTT09()
                    End If

                    ' Mode is checked again because AddTT09, or events pumped while waiting, may
                    ' have changed it.
                    If Mode = TELTANOREnumerations.DATA_FORM_MODE.dfAdd Then
                        .SelectedIndex = -1
                    End If
                    _IgnoreQddSiblingsChange = False

                Case TELTANOREnumerations.DATA_FORM_MODE.dfDelete
                Case TELTANOREnumerations.DATA_FORM_MODE.dfAmbiguous

            End Select


        End With

    End Sub
    Private Sub SetSiblingsLabel()
        Dim strReport As String = "s"
        Dim intOffset As Integer
        ' A blank first item is treated as a placeholder and not counted. For example, blank, A, B
        ' gives "2 records", and blank, A gives "1 record".
        If Me.qddSiblings.Items.Count >= 1 AndAlso Me.qddSiblings.Items(0).ToString.Trim = "" Then
            intOffset = 1
        End If
        If (Me.qddSiblings.Items.Count - intOffset) = 1 Then
            strReport = ""
        End If

        Me.qlSiblings.Text = (Me.qddSiblings.Items.Count - intOffset).ToString & " record" & strReport

    End Sub

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal pvalue As CMasterfile)
            ' The form is cleared before the new master file is taken, and the value must not be
            ' Nothing. The caption comes from the name and security ID, so "Rates" and "TT09" give
            ' "Rates (TT09)".
            ClearForm()
            _MasterFile = pvalue
            Header = pvalue.Name.Trim & " (" & pvalue.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            Me.Title = Header
            SetSecurity()
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANOREnumerations.DATA_FORM_MODE)
            ' This reset happens even when the change is then refused.
            _AddedOnLoad = False
            ' Only leaving a non-ambiguous mode for ambiguous checks for unsaved changes.
            ' Answering Yes leaves the mode unchanged so the user can go back and save.
            If _Mode <> TELTANOREnumerations.DATA_FORM_MODE.dfAmbiguous AndAlso value = TELTANOREnumerations.DATA_FORM_MODE.dfAmbiguous Then
                CheckDirties()
                If Me.Dirty AndAlso Not _SaveSuceeded Then
                    If MessageBox.Show("The data on this form has been changed." & ControlChars.CrLf & "Do you wish to return and save your changes?", "Confirm Cancel Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Exit Property

                    End If

                End If
            End If
            _Mode = value
            SetFormMode(value)
        End Set
    End Property


    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal pvalue As Boolean)
            _ModeAddNoPreload = pvalue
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
        ' The result is VerifyTaxTable's. A failure also shows msg in a message box, and the
        ' status strip always gets msg with CRLFs replaced, so "Bad rate" CRLF "Bad date" becomes
        ' "Bad rate.  Bad date".
        Verify = VerifyTaxTable(msg)
        If Not Verify Then MessageBox.Show(msg)
        Call DisplayMessage(Replace(msg, vbCrLf, ".  "))
    End Function


End Class
