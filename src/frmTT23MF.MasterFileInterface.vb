' Connects this form to the complicated master-file interface. The constructors set up the status
' strips, icons and security, then fill the qddSiblings dropdown. LoadSiblings takes the sibling
' rows from the main form, sorts them by date with the newest first, selects the row picked in the
' main grid, and in add mode starts an add once. The Mode setter asks about unsaved changes before
' the form goes back to no mode. GetCASTRHTables fetches a record for the on-screen effective date
' and raises _GettingTT23Tables while it works; LoadSiblings waits on that flag.
#Region "imports"

Imports TELTANORSystem.Databases.PERPAY
#End Region

Partial Public Class frmTT23MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region "Form Variables"
    'these next two need to be declared here because they are referenced from other parts of this partial class
    'which have no knowledge of this part
    'end of 2 that need declaration here

    Private WithEvents _frmAddTT23 As frmAddTT23
    Private WithEvents _frmDeleteCASTRHTable As frmDeleteTT23
    Private zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' -1 means no grid row was picked; LoadSiblings preselects and loads a record only when this
    ''' is 0 or more.
    ''' </summary>
    Private _InitialRow As Integer = -1
    ''' <summary>
    ''' Header and DistStr are built in the MasterFile setter and passed to the caption setup.
    ''' </summary>
    Private Header As String = ""
    Private DistStr As String = ""
    ''' <summary>
    ''' The Title getter falls back to this when _MyTitle is Nothing or blank.
    ''' </summary>
    Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - Cal. STRS Historical Rates (TT23)"

#End Region

#Region "Initialization"

    Public Sub New()

        ' This call is required by the  Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetUpStatusStrips()
        SetupIcons()
        SetSecurity()
        Dim arr() As String
        arr = EntryPoint._mainForm.GetAllSiblings(1, 2, -1)
        LoadSiblings(arr, False)
        ' Sets the field directly instead of going through Mode, so neither the dirty-data prompt
        ' nor SetFormMode runs during construction.
        _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_NONE
    End Sub

    Public Sub New(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        ' Chains to the parameterless constructor first. _Mode is MODE_NONE at that point, so the
        ' Mode setter skips the prompt and goes straight to SetFormMode.
        Me.New()
        Me.Mode = datamode
    End Sub
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        ' Any exception from the status strip is caught and dropped, so showing a message does not
        ' interrupt the caller.
        Try
            If _SSManager Is Nothing Then Exit Sub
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
        ' Skips all work once the form has started closing.
        If Me._FormIsClosing Then Exit Sub
        Dim code As String, strKEY As String = ""
        Dim arr() As String, qli As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem
        Dim tmpEffdate As String, tmpCode As String
        Try
            If ModeAddNoPreload Then
            ElseIf Me.InitialRow >= 0 Then
                ' Column 0 holds the effective date and column 1 holds the code. The date is
                ' reformatted with FormatTELTANORDate so the key matches the dropdown text built
                ' below, in the form "<date> : <code>".
                tmpEffdate = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, Me.InitialRow).ToString.Trim
                tmpCode = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, Me.InitialRow).ToString.Trim
                If IsDate(tmpEffdate) Then tmpEffdate = FormatTELTANORDate(CDate(tmpEffdate))
                strKEY = tmpEffdate & " : " & tmpCode
            End If
        Catch ex As Exception
        End Try
        ' Each entry carries a date in its first 30 characters and the code from character 31
        ' onward. Entries whose first 30 characters are not a date are skipped.
        arr = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
        With qddSiblings
            ' Without a reload, the new items are added to the items already in the list.
            If pblnReload Then .Clear()
            ' The keys are dates held in ascending order. Two entries with the same date make Add
            ' throw, and this part is outside the Try.
            Dim sortedDt As New SortedDictionary(Of Date, String)

            For i As Integer = 0 To UBound(arr)
                If IsDate(Trim(Mid(arr(i), 1, 30))) Then
                    sortedDt.Add(CDate(Trim(Mid(arr(i), 1, 30))), Trim(Mid(arr(i), 31)))
                End If
            Next
            For Each dt As Date In sortedDt.Keys
                code = sortedDt(dt)

                qli = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(dt) & " : " & code.ToString)
                ' Inserting each item at index 0 reverses the ascending order. For example, dates
                ' D1 < D2 < D3 end up listed as D3, D2, D1.
                .Items.Insert(0, qli)
            Next
            SetSiblingsLabel()
            If Not ModeAddNoPreload AndAlso InitialRow >= 0 Then
                ' LoadRecord runs only if an item matching strKEY was actually selected.
                SelectItemByString(qddSiblings, strKEY, True, True, -1)
                If qddSiblings.Items.Count > 0 AndAlso qddSiblings.SelectedIndex >= 0 Then
                    LoadRecord()
                End If
            End If
            Select Case Mode
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
                    If ModeAddNoPreload Then
                        initTT23Structure(_TXCASTRH)
                    End If
                    ' The flag stays True while the add starts and the selection is cleared, and
                    ' it is reset after.
                    _IgnoreQddSiblingsChange = True
                    ' _AddedOnLoad makes AddTT23 run once per mode assignment, because the Mode
                    ' setter resets it to False.
                    If Not Me._AddedOnLoad Then
                        Me._AddedOnLoad = True
                        ' Pumps messages until GetCASTRHTables finishes. That method clears the
                        ' flag in Finally, so this loop also ends when the fetch fails.
                        While _GettingTT23Tables
                            Application.DoEvents()
                        End While
                        AddTT23()
                    End If

                    ' Mode is checked again after AddTT23, and the selection is cleared only if
                    ' the form is still in add mode.
                    If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                        .SelectedIndex = -1
                    End If
                    _IgnoreQddSiblingsChange = False
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.OPEN_MODE
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Leaves a blank first item out of the count. Three items with a blank first one give "2
    ''' records", and two such items give "1 record".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim strSuffix As String = "s", blanks As Integer
        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items(0).ToString.Trim = "" Then
            blanks = 1
        End If
        If qddSiblings.Items.Count - blanks = 1 Then strSuffix = ""
        qlSiblings.Text = (qddSiblings.Items.Count - blanks).ToString & " record" & strSuffix
    End Sub

#Region "property MasterFile"
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            ' Clears the form before the new master file is stored. Header becomes "Name
            ' (SecurityID)" with both parts trimmed, and Title then sets Me.Text to Header.
            Me.ClearForm()
            _MasterFile = value
            Header = value.Name.Trim & " (" & value.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            Me.Title = Header
            Me.SetSecurity()
        End Set
    End Property

#End Region

#Region "property Mode"

    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            Me._AddedOnLoad = False
            ' The prompt appears only when moving from a real mode to MODE_NONE. If the data is
            ' dirty, the save did not succeed and the user answers Yes, the mode stays unchanged,
            ' but _AddedOnLoad has already been reset.
            If (_Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_NONE) AndAlso (value = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_NONE) Then
                CheckDirties()
                If Me.Dirty AndAlso Not _SaveSuceeded AndAlso System.Windows.Forms.MessageBox.Show("The data on this form has been changed." & ChrW(13) & ChrW(10) & "Do you wish to return and save your changes?", "Confirm Cancel Changes", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Exit Property
                End If
            End If
            _Mode = value
            SetFormMode(value)
        End Set
    End Property

#End Region

#Region "property ModeAddNoPreload"

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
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
        ' A message box appears only on failure, but the message always goes to the status strip,
        ' with each line break replaced by ".  ".
        Dim ok As Boolean = VerifyTaxTable(msg)
        If Not ok Then MessageBox.Show(msg)
        DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return ok
    End Function
#End Region
#End Region

#Region "properties"

#Region "property Dirty"

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get

        Set(ByVal Value As Boolean)
            ' While _MySetup is True, assignments are ignored completely, including the field
            ' itself.
            If _MySetup Then Exit Property
            _Dirty = Value
            If _SSManager Is Nothing Then Exit Property
            If _Dirty Then
                _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
            Else
                _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
            End If
        End Set
    End Property

#End Region


#Region "property Title"
    Public Property Title() As String
        Get
            ' An empty or missing title is replaced by the default on first read.
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
            Me.Text = _MyTitle
        End Set
    End Property
#End Region


#Region "property TXCASTRH"
    Private Property TXCASTRH() As TXCASTRH
        Get
            Return _TXCASTRH
        End Get
        Set(ByVal value As TXCASTRH)
            _TXCASTRH = value
            ' A record with a zero effective date clears the form instead of loading tables.
            If isZeroDate(_TXCASTRH.TxcastrhEffDate) Then
                ClearForm()
                Return
            End If
            LoadCASTRHTables()
        End Set
    End Property
#End Region
#End Region

#Region "Methods"
    ''' <summary>
    ''' Uses the date shown in the picker and returns without fetching when it is zero. The date is
    ''' sent to the server as a CCYYMMDD string.
    ''' </summary>
    Private Sub GetCASTRHTables()
        Dim castrhRecs As New TXCASTRH
        Dim ed As String
        Dim eDate As Date = qdpTxcastrhEffDate.DateOnScreen
        If Not IsDate(eDate) OrElse isZeroDate(eDate) Then Return
        ed = getCCYYMMDDStringFromDate(eDate)
        TextBox1.Text = "GetCASTRHTables()"
        _GettingTT23Tables = True
        Try
            ' Goes through the property setter, so the previous record is replaced before the
            ' server call. If the call fails, this empty record stays in place.
            Me.TXCASTRH = New TXCASTRH

            castrhRecs = GlobalServerCalls.CallForTXCASTRHTable("00", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, ed)
            ' Assigning the result through the setter loads the tables, or clears the form if the
            ' returned effective date is zero.
            TXCASTRH = castrhRecs
        Catch ex As Exception
            ' Server errors are shown to the user rather than passed up.
            MessageBox.Show(ex.Message)
        Finally
            _GettingTT23Tables = False
        End Try
    End Sub

#End Region

End Class
