' Edits one record of a server-held master file: a code, name, abbreviation, lock flag and a
' free-text comment block that is stored as numbered lines of up to 60 characters. The caller sets
' the mode, the master file and the sibling codes. The main form's grid then decides which record
' GetComplicatedMasterFileRecord fetches, and the navigation buttons and the sibling combo move
' that grid before reloading. Setdata copies the parsed record into the controls, and edits set
' Dirty. SaveData verifies the input, rewraps the comments through LoadCommentsIntoArray and
' PopulateExpDescArray, serializes with GetData and sends an add, update or delete. _FormLoading
' is raised around changes made by code, so the combo handler does not start a second record load.
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmCAMF
    Implements _IComplicatedMasterFile

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Set only through Dirty, which also shows it as "*" in the status strip's DirtyPanel.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' Raised while code, not the user, changes the sibling combo or fills controls.
    ''' cboSiblings_SelectedIndexChanged exits early while it is True, so a selection made by code
    ''' does not trigger a second record load.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Read on Load. In add mode, False means the grid's current record is fetched first to prefill
    ''' the form, and True means the form starts empty.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Dim msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table built by LoadSiblings. It backs the combo, and SaveData searches it to
    ''' refuse a code that already exists when adding.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Parent record. It is filled from the server reply in GetComplicatedMasterFileRecord and
    ''' shown by Setdata, then overwritten from the controls and serialized by SaveData and GetData.
    ''' </summary>
    Dim mCredMasters As M_CRED_MASTERS = New M_CRED_MASTERS
    ''' <summary>
    ''' Comment lines of the record. After a load, slot i holds reply entry i. After
    ''' PopulateExpDescArray, slots 1 to 96 hold the wrapped text and slot 0 stays unfilled.
    ''' </summary>
    Dim mCredExpDesc() As D_CRED_EXP_DESC
    ''' <summary>
    ''' Output of LoadCommentsIntoArray: the comments box wrapped into lines of at most 60
    ''' characters, which PopulateExpDescArray reads afterwards.
    ''' </summary>
    Dim strHoldArray() As String
    ''' <summary>
    ''' True only while the delete button's SaveData call runs, turning that save into a delete
    ''' request.
    ''' </summary>
    Dim _boofromDelete As Boolean = False

#Region " Interface "

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            ' Any exception, for instance from a status strip without the panel, is swallowed, so
            ' setting the flag never fails for the caller.
            Try
                ' While the mode's underlying value is 0 the flag is forced off, so no change is
                ' ever reported in that mode.
                If Mode = 0 Then value = False
                _Dirty = value
                ' The manager exists only after SetUpStatusStrips has run in Load, so earlier sets
                ' just store the value.
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                        If _Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property

#End Region

#Region " Properties "

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            MasterFile = _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' Also derives the window title from the trimmed description followed by the trimmed
            ' ID in brackets, so "Pay codes " and "X1" give "Pay codes (X1)". The title is left
            ' unchanged when SecurityID is Nothing. This must be assigned before the form loads,
            ' because Load reads both the ID and the title.
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Mode = _Mode
        End Get
        Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Form Events "

    Private Sub frmCAMF_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        ' Prompts only when there are unsaved edits in add or update mode, and answering No
        ' cancels the close. Settings are saved whether or not the close goes ahead.
        If Dirty Then
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
               _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                              MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub
    Private Sub frmCAMF_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Order matters here: the status strips must exist before the record load sets Dirty.
        ' Mode, MasterFile and ModeAddNoPreload must already be set by the caller, because every
        ' step below reads them.
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD AndAlso _
            _ModeAddNoPreload = False Then
            ' In add mode with preload, the combo shows the record that serves as the template for
            ' the new one.
            lblSiblings.Text = "Using Code:"
        End If

        'ONLY GET MASTERFILE DATA IF UPDATE OR VIEW OR ADD WITH DATA LOAD.
        If _Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                    _ModeAddNoPreload = False Then
            ' Skipped only for an add without preload. In every other case the grid's current
            ' record is fetched and shown.
            GetComplicatedMasterFileRecord()
        End If

        ' Runs last so the enabled state reflects both the mode and the grid position after the
        ' load.
        EnableDisableFields()

    End Sub

#End Region

#Region " Toolstrip Events "

    Private Sub tsbSave_Click(sender As System.Object, e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor doubles as a busy flag: a second click while a handler runs is ignored,
        ' and Finally always restores the default cursor.
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                If Me.Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_VIEW Then
                    ' Clears any old status text, so the message shown afterwards comes from this
                    ' save.
                    DisplayMessage("")
                    SaveData()
                End If
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through frmCAMF_FormClosing, which may prompt and cancel the close.
    ''' </summary>
    Private Sub tsbExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Me.Close()
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' EnableDisableFields turns Clear on only in add mode. Emptying the fields fires the change
    ''' handler, so the form becomes dirty.
    ''' </summary>
    Private Sub tsbClear_Click(sender As System.Object, e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ClearScreen()
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Delete reuses the save path. The flag makes SaveData send a delete option
                ' instead of add or update. SaveData catches its own exceptions, so the reset on
                ' the next line still runs.
                _boofromDelete = True
                SaveData()
                _boofromDelete = False
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    Private Sub tsbFirst_Click(sender As System.Object, e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Same abandon-changes prompt as on close, and answering No keeps the current
                ' record. Exit Sub still runs Finally, so the cursor and _FormLoading are reset.
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                   _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                                  MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Suppresses the combo's change handler while the selection is moved below,
                ' because the record is reloaded explicitly here.
                _FormLoading = True
                ' The main form moves its grid and returns the code of the new row. A blank result
                ' means nothing moved, so nothing is reloaded.
                Dim ltempstring As String = _mainForm.GoToFirstRow(1)
                If Not ltempstring.Trim() = "" Then
                    cboSiblings.SelectedValue = ltempstring
                    GetComplicatedMasterFileRecord()
                End If

            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same steps as tsbFirst_Click, asking the main form for the previous row instead.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                   _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                                  MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim ltempstring As String = _mainForm.GoToPreviousRow(1)
                If Not ltempstring.Trim() = "" Then
                    cboSiblings.SelectedValue = ltempstring
                    GetComplicatedMasterFileRecord()
                End If
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same steps as tsbFirst_Click, asking the main form for the next row instead.
    ''' </summary>
    Private Sub tsbNext_Click(sender As System.Object, e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                   _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                                  MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim ltempstring As String = _mainForm.GoToNextRow(1)
                If Not ltempstring.Trim() = "" Then
                    cboSiblings.SelectedValue = ltempstring
                    GetComplicatedMasterFileRecord()
                End If
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same steps as tsbFirst_Click, asking the main form for the last row instead.
    ''' </summary>
    Private Sub tsbLast_Click(sender As System.Object, e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                   _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                                  MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim ltempstring As String = _mainForm.GoToLastRow(1)
                If Not ltempstring.Trim() = "" Then
                    cboSiblings.SelectedValue = ltempstring
                    GetComplicatedMasterFileRecord()
                End If
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
    Private Sub tsbPrintScreen_Click(sender As System.Object, e As System.EventArgs) _
        Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                TELTANORFormPrinter.PrintForm(Me, True, True)
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

#End Region

#Region " Control Events "

    ''' <summary>
    ''' Reacts only to user selections: changes made while _FormLoading is set are ignored.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                If _FormLoading Then
                    Exit Sub
                End If
                Me.Cursor = Cursors.WaitCursor
                ' In add mode the combo only marks the preload source, so picking a sibling loads
                ' nothing.
                If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then
                    Exit Sub
                End If
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD OrElse _
                         _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", _
                                  MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' The grid must be moved first, because GetComplicatedMasterFileRecord reads the
                ' key from the grid's current row, not from the combo.
                _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, Nothing)
                GetComplicatedMasterFileRecord()
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Persists the form layout. Failures are ignored, so closing never fails here.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            Dim tempForm As Form = Me
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(tempForm, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the layout stored by SaveSettings. Failures are ignored, so the form still opens.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            Dim tempForm As Form = Me
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(tempForm, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the server accepts the request. It returns False in view mode, on
    ''' failed verification, on a duplicate code when adding, on a refused save, or on any
    ''' exception, whose message is shown in the status strip. The steps run in a fixed order:
    ''' verify, check for a duplicate, copy the controls into mCredMasters, wrap the comments, pick
    ''' the option, then build and send the request.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save

        Try
            Dim lMfOption As GlobalServerCalls.MFOption
            Dim strError As String = ""

            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_VIEW Then
                Return False
            End If
            'VERIFY THE DATA
            If Not VerifyData(strError) Then
                Return False
            End If
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then 'Technically the Primary key is not editable
                'Check if primary key already exists
                Dim drChk() As DataRow
                ' The code is trimmed and single quotes are doubled for the filter expression, so
                ' O'NEIL becomes Key = 'O''NEIL'. Any match among the siblings stops the add.
                drChk = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If Not drChk Is Nothing AndAlso drChk.Length > 0 Then
                    DisplayMessage(txtCode.Text & " already exists")
                    txtCode.Focus()
                    Return False
                End If
            End If

            'SAVE THE DATA
            With mCredMasters
                .CrmCode = txtCode.Text
                .CrmNameAbbr = qtxtAbbr.Text
                .CrmName = txtName.Text
                ' The lock box is stored as "Y" or "N", and Setdata reverses this by treating only
                ' "Y" as checked.
                .CrmLockNameFlag = IIf(qchkLock.Checked = True, "Y", "N").ToString
                ' Flags that are Nothing are replaced by empty strings before serialization. Flags
                ' already loaded from the server are kept.
                If .CrmAutoLoadFlag Is Nothing Then .CrmAutoLoadFlag = ""
                If .CrmLockNameFlag Is Nothing Then .CrmLockNameFlag = ""
                If .CrmRfuFlag Is Nothing Then .CrmRfuFlag = ""
                ' The type is fixed to "AU", the same prefix that starts the master file key
                ' below.
                .CrmType = "AU"
            End With

            'FIELD LEVEL 1- ARRAY  INCL. ASSIGNMENT
            PopulateExpDescArray(txtComments.Text)

            'CREATE THE MF OPTION
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then
                lMfOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                lMfOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Checked after the add/update choice, so a delete always overrides it.
            If _boofromDelete = True Then
                lMfOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim mCurrentMFData As New ComplexMasterFileData

            'REQUIRED PARAMETERS FOR SAVING A MF RECORD
            mCurrentMFData.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            mCurrentMFData.mstrDistrict = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            mCurrentMFData.mstrFY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c)

            ' The key sent alongside is "AU" followed by the code as typed, so code "R12" gives
            ' "AUR12".
            mCurrentMFData.code = txtCode.Text
            'MASTERFILE KEY
            mCurrentMFData.MFKey = "AU" & txtCode.Text

            ' The parent record followed by one 62-character entry per comment line (see GetData).
            mCurrentMFData.mstrRecordToSave = GetData()

            ' A False result leaves Dirty set, so the user can retry without losing the prompt
            ' protection.
            If mCurrentMFData.SaveRecord(lMfOption, MasterFile, Me) = False Then
                Return False
            Else
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then
                    DisplayMessage("Add complete.")
                Else
                    If _boofromDelete = True Then
                        DisplayMessage("Delete complete.")
                    Else
                        DisplayMessage("Update complete.")
                    End If
                End If
                ' Cleared only after a successful request, so the close and navigation prompts
                ' stop asking.
                Dirty = False
            End If
            Return True
        Catch ex As Exception
            DisplayMessage("Unable to save: " & ex.Message)
            Return False
        End Try
    End Function

    Private Function GetData() As String
        Dim strRec As String = ""

        strRec = mCredMasters.AsString(_MySocketProxy.ServerDataType)

        For i As Integer = 0 To UBound(mCredExpDesc)
            Try
                ' Unfilled slots, slot 0 among them, are skipped. An error on one slot is
                ' swallowed without stopping the rest.
                If Not mCredExpDesc(i).CdedDesc Is Nothing Then
                    strRec = strRec & mCredExpDesc(i).CdedSeqNo.ToString.PadLeft(2, "0"c) & _
                             mCredExpDesc(i).CdedDesc.ToString.PadRight(60, " "c)
                End If
            Catch ex As Exception
            End Try
        Next
        Return strRec
    End Function

    Private Sub PopulateExpDescArray(ByVal ipExpDesc As String)
        Dim strExpDesc As String
        Dim i As Integer

        ' Always resets to 97 empty slots first, so lines from an earlier save never linger. Blank
        ' text therefore sends no comment entries.
        ReDim mCredExpDesc(96)

        'Fill array if the expanded description is not spaces
        If Trim(ipExpDesc) <> "" Then
            ' Only the argument's blankness is tested here. LoadCommentsIntoArray reads the
            ' comments box itself and leaves its lines in strHoldArray.
            strExpDesc = LoadCommentsIntoArray()

            For i = LBound(strHoldArray) To UBound(strHoldArray)
                ' Wrapped line i goes to slot i+1 with sequence number i+1, so numbers run 1 to 96
                ' and any lines beyond the 96th are dropped.
                If i < 96 Then
                    mCredExpDesc(i + 1) = New D_CRED_EXP_DESC
                    With mCredExpDesc(i + 1)
                        .CdedSeqNo = CStr(i + 1)
                        .CdedDesc = strHoldArray(i)
                    End With
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Wraps the comments box into strHoldArray, one entry per line. A CR marks a hard break, LF is
    ''' dropped, and every other character is appended and counted. Once a line reaches 61
    ''' characters it is cut at its last space. Blank lines between hard breaks are kept as empty
    ''' entries.
    ''' </summary>
    Private Function LoadCommentsIntoArray() As String
        Dim ComLine As String
        Dim NewString As String
        Dim intCounter As Integer
        Dim CharPos As Integer
        Dim Breaker As Long
        Dim tchkChar As Integer
        Dim tstrChar As String
        Dim tstrHoldTail As String
        Dim BreakForced As Boolean

        NewString = ""
        ReDim strHoldArray(0)
        ComLine = txtComments.Text

        intCounter = 0
        Breaker = 0
        BreakForced = False
        For tchkChar = 1 To Len(ComLine)
            tstrChar = Mid(ComLine, tchkChar, 1)
            If tstrChar = vbCr Then
                ' A CR forces a break only if at least two characters follow it, so a final line
                ' ending adds no empty entry. In "ab"+CR+LF+"cd", the CR at position 3 has three
                ' characters after it and closes "ab".
                If Len(ComLine) - tchkChar > 1 Then
                    BreakForced = True
                End If
            ElseIf tstrChar = vbLf Then
            Else
                NewString = NewString & tstrChar
                Breaker = Breaker + 1
            End If

            tstrHoldTail = ""
            ' For example, 61 characters with the last space at 55 keep the first 55 (space
            ' included) as the line and carry characters 56 to 61 forward, with Breaker restarting
            ' at 6. With no space, the first 60 are kept and character 61 is carried. A space at
            ' position 61 keeps 60 and carries nothing.
            If Breaker > 60 Then
                CharPos = InStrRev(NewString, " ")
                If CharPos = 0 Then
                    tstrHoldTail = Mid(NewString, 61, 1)
                    NewString = Mid(NewString, 1, 60)
                    BreakForced = True
                Else
                    tstrHoldTail = Mid(NewString, CharPos + 1, 61 - CharPos)
                    NewString = Mid(NewString, 1, Math.Min(CharPos, 60))
                    BreakForced = True
                End If
            End If

            If BreakForced Then
                ' Grows the array one slot at a time; the first line reuses slot 0 from the
                ' initial ReDim.
                ReDim Preserve strHoldArray(intCounter)
                strHoldArray(intCounter) = NewString
                intCounter = intCounter + 1
                Breaker = 0
                BreakForced = False
                NewString = ""
            End If

            ' A carry that is all blanks is dropped instead of starting the next line.
            If BlankStringValue(tstrHoldTail) Then
            Else
                NewString = tstrHoldTail
                Breaker = Len(tstrHoldTail)
            End If
        Next

        ' Whatever remains after the last character becomes the final line, unless it is blank.
        If BlankStringValue(NewString) Then
        Else
            ReDim Preserve strHoldArray(intCounter)
            strHoldArray(intCounter) = NewString
            intCounter = intCounter + 1
        End If

        ' The result is an empty string; callers read the wrapped lines from strHoldArray.
        LoadCommentsIntoArray = ""
    End Function

    ''' <summary>
    ''' True for Nothing, empty or all-space input, since Trim gives an empty string in each case.
    ''' </summary>
    Function BlankStringValue(ByVal strValue As String) As Boolean
        BlankStringValue = False
        If Len(Trim(strValue)) < 1 Then
            'textbox is blank
            BlankStringValue = True
        End If
    End Function

    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        'ALL SCREEN CONTROLS ARE VERIFIED IN EACH FORM AND A SPECIFIC ERROR MESSAGE IS DISPLAYED
        'WHEN A VALUE FAILS THE TEST. SHORT CIRCUIT EVAL  RETURNS FALSE ON THE FIRST ERROR.
        Try
            ' Only an empty box fails. The checks run code first, then name, and focus moves to
            ' the first failing control.
            If Me.txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If Me.txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub ClearScreen()
        Dim ctl As Control
        Try
            ' Only the form's direct children are visited. txtComments sits inside grpLongPV and
            ' is not reached, and the lock check box is not one of the cases below, so both are
            ' cleared after the loop.
            For Each ctl In Controls
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        ctl.Text = ""
                    Case "TELTANORComboBox"
                        Try
                            Dim cbo As TELTANORComboBox = CType(ctl, TELTANORComboBox)
                            cbo.SelectedValue = ""
                        Catch ex As Exception
                            'No selected item so combo never flagged it's content as dirty
                        End Try
                End Select
            Next ctl
            ctl = Nothing
            txtComments.Text = ""
            qchkLock.Checked = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EnableDisableFields()
        Dim ctl As Control
        Try
            Select Case Mode
                ' A new record has no audit info, and delete and navigation are off. Clear is on
                ' and the code box is editable.
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    txtCode.Enabled = True
                ' The code is the key of an existing record, so it is locked in update mode. Each
                ' navigation pair is off when the grid sits at the matching end: First and
                ' Previous on the first row, Next and Last on the last.
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_UPDATE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()
                    txtCode.Enabled = False
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_VIEW
                    ' View mode also blocks save, delete and clear, and uses the same row-based
                    ' navigation rule as update.
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()
                    ' Disables every direct child control except tool and menu strips, so
                    ' navigation stays usable while the data is read-only.
                    For Each ctl In Controls
                        If Not TypeOf ctl Is ToolStrip AndAlso Not TypeOf ctl Is MenuStrip Then
                            ctl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetFormMode(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        Try
            ' A failure writing the mode name does not stop the Dirty reset below for mode value
            ' 0.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = 0 Then
            Dirty = False
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        ' Dirty and SetFormMode write to the manager created here. The caption combines the title
        ' with the user's district number and the district name.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, , Mode)
        ssStatus.BringToFront()
        SetupFormCaption(Me, _MyTitle, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Each action's menu item and toolbar button get the same icon.
    ''' </summary>
    Private Sub SetupIcons()
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        'Set Menu Strip Icons
        'Save
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.ToolTipText = "Save - [F9]"
        'Exit
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        'Clear
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        'Delete
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        'First
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        'Next
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        'Previous
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        'Last
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        'Tools Print Screen
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        'Set Toolstrip Item Icons
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
    End Sub

    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        'This function creates the displayed string that 
        'contains the AUDIT ID, AUDIT Date and AUDIT Time.
        Dim strAuditString As String = ""
        Try
            ' The time is zero-padded to 8 digits before formatting, so 93000 becomes "00093000".
            ' On any error the empty string is returned and the audit label goes blank.
            strAuditString = strID.Trim() & "-" & _
                    getMMDDYYYYDateFromDate(strDate) & _
                    "-" & (GetTimeFormatted(CType(strTime, String).PadLeft(8, CChar("0"))))
        Catch ex As Exception
        End Try
        Return strAuditString
    End Function

#End Region

#Region " Public Methods "

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Does nothing when the status label does not exist, and never throws.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
            'no default error message, methods should track errors
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record for the grid's current row and shows it, then refreshes the enabled
    ''' state.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        'The primary database access is the master file. Characteristically most records have multiple child records with
        'the last record having the sort key of 99 in the case of addtl or the key fields of the parent record in the case
        'of Ver/Amend. The int. ones are the children of the previous fac/addtl. Which, if any, of these records should be read
        'at once and cached, is dependant upon: 1> they are manageable in size, <=20 K, 2> they represent a logical set of related data
        'that will be subject to the same type of activity

        Dim lstrResult As String

        Try


            Dim rcdCall As New RecordCall

            'GET THE RECORD THAT WAS CLICKED IN THE MASTERFILE GRID
            mCredMasters = Nothing
            ' The previous parent record and comment lines are discarded before the server call.
            mCredExpDesc = New D_CRED_EXP_DESC() {}

            'INITIALIZE CRITICAL ELEMENTS BEFORE READING FROM SERVER SETS THE LAST MF RECORD PROPERTY
            'BUILD THE RECORD CALL DATA
            With rcdCall
                .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                ' The key comes from the last column of the main form's grid at its current row,
                ' so callers must position the grid first. An empty cell gives an empty key.
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' Only the "03" reply is parsed. "04" and any other result show the same no-response
            ' message.
            lstrResult = GlobalServerCalls.CallForMasterfileRecord(rcdCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case lstrResult
                Case "03"
                    Try
                        'THE BUFFERS ARE LOADED DIRECTLY FROM THE GLOBAL 
                        'STRING _LastMFRecord 
                        mCredMasters = Nothing

                        'READ DATA FROM THE SERVER AND FORMAT IT FOR VIEWING
                        'THE PARENT RECORD
                        mCredMasters = mCredMasters.FromString(_LastMFRecord.Substring(0, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                        ' The reply in _LastMFRecord starts with the parent record, whose length
                        ' depends on the server data type, and continues with comment entries
                        ' spaced 62 characters apart.
                        Dim strNextExpDesc As String
                        Dim RunLength As Double

                        'FIND OUT HOW MANY ADDT' RECORDS ARE RETURNED
                        RunLength = (_LastMFRecord.Length - M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)) / 62
                        ' For example, a reply 186 characters longer than the parent record gives
                        ' RunLength 3, so four slots are made and slots 0 to 2 are filled. CInt
                        ' rounds a quotient that is not whole.
                        ReDim mCredExpDesc(CInt(RunLength))

                        For i As Integer = 0 To CInt(RunLength) - 1
                            ' Each slice starts 62 characters after the previous one, is taken
                            ' with length _LastMFRecordSize, and gets space padding in front
                            ' before FromString parses it. Any parse error is swallowed, keeping
                            ' the entries read so far.
                            If _MySocketProxy.ServerDataType = "QDBI" Then
                                strNextExpDesc = Space(12) & Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + (62 * i), CInt(_LastMFRecordSize))
                            Else
                                strNextExpDesc = Space(10) & Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + (62 * i), CInt(_LastMFRecordSize))
                            End If
                            'LOAD EACH ADDTL INTO ITS OWN OBJECT.
                            mCredExpDesc(i) = mCredExpDesc(i).FromString(strNextExpDesc, _MySocketProxy.ServerDataType)
                        Next
                    Catch ex As Exception
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' Controls are filled only when a parent record exists. EnableDisableFields runs
            ' afterwards either way.
            If Not IsNothing(mCredMasters) Then
                'SET UP SCREEN FOR DISPLAYING DATA
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try

        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Each sibling string holds the key in characters 1 to 30 and a description in 31 to 60, both
    ''' right-trimmed, so "A1" padded to 30 followed by "Annual" shows as "A1 - Annual". The table
    ''' is rebuilt on every call. _FormLoading stays raised while the combo is rebound, so the
    ''' rebinding does not load a record.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            Dim strSibling As String
            Dim tRow As DataRow
            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                For lintCounter As Integer = 0 To UBound(pstrSibs)
                    strSibling = pstrSibs(lintCounter)
                    tRow = .NewRow
                    tRow.Item("Key") = RTrim(Mid(strSibling, 1, 30))
                    tRow.Item("Description") = RTrim(Mid(strSibling, 1, 30)) & " - " & RTrim(Mid(strSibling, 31, 30))
                    .Rows.Add(tRow)
                Next
            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the code from the grid's first column at the current row. If that
                    ' fails, the error is swallowed and the selection stays as the binding set it.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Copies mCredMasters and the comment lines into the controls. In add mode the code, name and
    ''' abbreviation stay as typed, but the lock flag and comments are still copied, so a preloaded
    ''' record seeds them.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            'SET DATA FROM MASTERFILE DATA READ TO SCREEN CONTROL VALUES 
            With mCredMasters
                If _Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then
                    txtName.Text = .CrmName
                    txtCode.Text = .CrmCode
                    qtxtAbbr.Text = .CrmNameAbbr
                End If
                qchkLock.Checked = IIf(.CrmLockNameFlag = "Y", True, False)
                txtComments.Text = ""
                ' Comment lines are joined with line breaks, and unfilled slots are skipped.
                For i As Integer = 0 To mCredExpDesc.Length - 1
                    If Not mCredExpDesc(i).CdedDesc Is Nothing Then txtComments.Text &= mCredExpDesc(i).CdedDesc & vbNewLine
                Next
                tslAudit.Text = CreateAuditInfo(.CrmAuditId, .CrmAuditDate, .CrmAuditTime)
            End With
        Catch ex As Exception
        Finally
            ' Cleared in Finally because the assignments above fire the change handlers, which
            ' would otherwise leave the form marked dirty.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

#End Region

#Region " Control Events "

    ''' <summary>
    ''' One handler serves every editable field. Any text or check change marks the form dirty,
    ''' including changes made by code, which is why Setdata clears the flag afterwards.
    ''' </summary>
    Private Sub txtName_TextChanged(sender As Object, e As System.EventArgs) _
        Handles txtName.TextChanged, txtCode.TextChanged, qtxtAbbr.TextChanged, _
                txtComments.TextChanged, qchkLock.CheckedChanged
        Dirty = True
    End Sub

    Private Sub txtCode_Validated(sender As Object, e As System.EventArgs) _
        Handles txtCode.Validated
        ' Upper-cases the code when focus leaves the box, so "ab1" becomes "AB1" before it is
        ' saved or checked for duplicates.
        txtCode.Text = txtCode.Text.ToUpper
    End Sub
#End Region


End Class
