' Backs the tax-rate maintenance form's side of the complicated master file interface.
' Construction fixes the starting mode, and assigning MasterFile clears the form and sets its
' caption and security. LoadSiblings fills the sibling dropdown from the main form's grid, newest
' date first, then either loads the record matching the grid row or starts an add. The Mode setter
' asks for confirmation before leaving an edit mode with unsaved changes. Verify runs
' VerifyTaxTable and reports the outcome. Several interface members are empty.
Imports QSSNETDB
Imports QSSNETShared
Imports QSSNETShared.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls.SharedClasses


Partial Public Class frmTT08MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Private zerodate As DateTime = TELTANORDateTimePicker2.ZERO_DATE
    Private Header As String = ""
    Public DistStr As String = ""
    Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - PERS California (TT08)"
    Private WithEvents _frmAddTT08 As frmAddTT08

    Public Sub New()
        InitializeComponent()
        SetUpStatusStrips()
        SetupIcons()
        ' The field is set directly rather than through Mode, so neither the dirty check nor
        ' SetFormMode runs during construction.
        _Mode = DATA_FORM_MODE.SELECT_MODE
    End Sub

    Public Sub New(ByVal datamode As DATA_FORM_MODE)
        ' _Mode is already SELECT_MODE here, so passing SELECT_MODE skips the dirty check and only
        ' calls SetFormMode.
        Me.New()
        Mode = datamode
    End Sub

#Region "EventHandler Implementations"

    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        ' Any failure while posting the status message is swallowed. If the status strip manager
        ' is not set yet, the message is dropped.
        Try
            If _SSManager Is Nothing Then
                Exit Sub
            End If

            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
            'Nothing to do here  - Handling a vary rare semi-controlled crash
        End Try

    End Sub

#End Region
#Region "Unused Interface Functions"

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' NOTHING TO DO HERE
    End Sub

#End Region

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        ' Once the form is closing, the dropdown is not refilled and no record is loaded.
        If _FormIsClosing Then
            Exit Sub
        End If
        Dim lstrNewSibString As String = ""
        Try
            If Not ModeAddNoPreload Then
                ' Columns 0 and 1 of the current grid row are joined as "date : value", the same
                ' form the dropdown items take, so the row can be found among the siblings. Any
                ' failure leaves the string empty, and then nothing matches.
                Dim lstrYear As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString.Trim
                Dim lstrEffDate As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString.Trim
                If IsDate(lstrYear) Then lstrYear = FormatTELTANORDate(CDate(lstrYear))
                lstrNewSibString = lstrYear & " : " & lstrEffDate
            End If
        Catch ex As Exception
        End Try

        Dim lstrSib() As String
        lstrSib = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)

        With qddSiblings
            ' Without a reload, the new items are added above whatever the dropdown already holds.
            If pblnReload Then .Clear()
            ' The dictionary sorts the entries by ascending date. Add throws on a duplicate date.
            Dim dictSibs As SortedDictionary(Of DateTime, String) = New SortedDictionary(Of DateTime, String)
            Dim lintCounter As Integer
            For lintCounter = 0 To UBound(lstrSib)
                ' Each sibling keeps its date in the first 30 characters and its value from
                ' position 31 on. Entries whose first part is not a date are skipped.
                If IsDate(Trim(Mid(lstrSib(lintCounter), 1, 30))) Then
                    dictSibs.Add(CDate(Trim(Mid(lstrSib(lintCounter), 1, 30))), Trim(Mid(lstrSib(lintCounter), 31)))
                End If
            Next lintCounter
            For Each ldatKey As DateTime In dictSibs.Keys
                Dim lstrValue As String = dictSibs(ldatKey)
                ' Inserting each item at index 0 reverses the ascending order. With an earlier and
                ' a later date, the later one ends up first.
                .Items.Insert(0, New TELTANORListItem(FormatTELTANORDate(ldatKey) & " : " & lstrValue.ToString))
            Next

            ' Setup the label with the number of siblings found.
            SetSiblingsLabel()
            If Not ModeAddNoPreload Then
                SelectItemByString(qddSiblings, lstrNewSibString, True, True, -1)
                ' A record is loaded only when the row's string was found and selected.
                If qddSiblings.Items.Count > 0 AndAlso qddSiblings.SelectedIndex >= 0 Then LoadRecord()
            End If
            Select Case _Mode
                Case DATA_FORM_MODE.ADD_MODE
                    If ModeAddNoPreload Then initTT08Structure(_txcapers)
                    ' While this flag is set, the dropdown's selection-change handling is
                    ' suppressed, so clearing the selection below does not trigger a load.
                    _IgnoreQddSiblingsChange = True
                    ' _AddedOnLoad is reset in the Mode setter, so AddTT08 runs once per switch
                    ' into add mode. Events are pumped until the tables have finished loading.
                    If Not _AddedOnLoad Then
                        _AddedOnLoad = True
                        While _GettingTT08Tables
                            Application.DoEvents()
                        End While
                        AddTT08()
                    End If
                    ' _Mode is checked again after AddTT08, so the selection is cleared only if
                    ' the form is still in add mode.
                    If _Mode = DATA_FORM_MODE.ADD_MODE Then
                        .SelectedIndex = -1
                    End If
                    _IgnoreQddSiblingsChange = False
                Case DATA_FORM_MODE.SELECT_MODE
                Case DATA_FORM_MODE.MAINT_MODE
                    ' For now, do nothing.
            End Select
        End With

    End Sub

    Private Sub SetSiblingsLabel()
        Dim lstrS As String = "s"
        Dim hiddenrows As Integer
        If qddSiblings.Items.Count >= 1 Then
            ' A blank first item counts as a hidden row. With three items and a blank first one,
            ' the label reads "2 records"; with two, it reads "1 record".
            If qddSiblings.Items(0).ToString.Trim = "" Then hiddenrows = 1
        End If
        If qddSiblings.Items.Count - hiddenrows = 1 Then lstrS = ""
        qlSiblings.Text = (qddSiblings.Items.Count - hiddenrows).ToString + " record" + lstrS
    End Sub

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            ClearForm()
            _MasterFile = value
            ' The caption reads as "Name (SecurityID)", each part trimmed.
            Header = value.Name.Trim + " (" + value.SecurityID.Trim + ")"
            DistStr = GetDistrictName()
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            Title = Header
            SetSecurity()
        End Set
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            ' Resetting this flag lets the next LoadSiblings in add mode start a new add.
            _AddedOnLoad = False
            ' The check runs only when going from another mode back to select mode. Answering Yes
            ' leaves the property without changing the mode, so the user stays on the form to
            ' save.
            If _Mode <> DATA_FORM_MODE.SELECT_MODE AndAlso value = DATA_FORM_MODE.SELECT_MODE Then
                ' if there is change then return to select mode is made check dirty level 
                ' to prevent unncessary updates and dialog message every time
                CheckDirties()
                If Dirty AndAlso Not _SaveSuceeded Then
                    Dim result As DialogResult = MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Cancel Changes",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = Windows.Forms.DialogResult.Yes Then Exit Property
                End If
            End If
            _Mode = value
            SetFormMode(value)
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            'tells the _frmMainComplicatedMF to add on preload
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        ' Allow for the removal of a record from the siblings.
        ' Some complicated master file screens will override this.

    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        ' Nothing to do here
        Return Nothing
    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        ' Nothing to do here 
    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' The message box appears only when verification fails, but the message always goes to the
        ' status strip, with each line break turned into ".  ".
        Dim blnRtn As Boolean = VerifyTaxTable(msg)
        If Not blnRtn Then MessageBox.Show(msg)
        DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return blnRtn
    End Function
End Class
