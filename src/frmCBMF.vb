' A Windows Forms screen for one credential master record (M_CRED_MASTERS) and its free-text
' description lines: it loads them from the server through GlobalServerCalls, lets the user edit,
' add, update or delete them, and sends them back through ComplexMasterFileData. On Load it
' restores settings, builds the status strips and icons, and fetches the record for the main
' grid's current row unless it opened in add mode without preload. GetComplicatedMasterFileRecord
' splits the server reply into mCredMasters and mCredExpDesc, and Setdata copies those into the
' controls. Saving runs VerifyData, copies the controls back, word-wraps the comments into
' 60-character lines and serializes everything with GetData. Navigation and the sibling combo move
' the shared grid row and refetch, _FormLoading mutes the combo while code changes it, and Dirty
' guards against losing unsaved edits.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORSocketProxy
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORProject
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures


Partial Public Class frmCBMF
    Implements _IComplicatedMasterFile
    '=========================================================================================
    ' frmCBMF - Standard Form template for maintenance of CBMF

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE 'Holds the Form's Mode
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private Shared _IsProcessing As Boolean     'determines if we are looking for again, is put to false in dfw
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code fills controls or moves rows, so that selection changes made by code do not
    ''' make cboSiblings_SelectedIndexChanged start a second fetch.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Only matters in add mode: True opens a blank form with no fetch; False loads the grid's
    ''' current record as a starting point and relabels the combo "Using Code:".
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""  'Returns last Verify error message
    ''' <summary>
    ''' Key/Description table built by LoadSiblings; it is bound to cboSiblings and searched by
    ''' SaveData to reject a code that already exists when adding.
    ''' </summary>
    Private _Siblings As System.Data.DataTable
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Header part of the current record; it is filled from the server reply and overwritten from
    ''' the controls just before saving.
    ''' </summary>
    Private mCredMasters As M_CRED_MASTERS = Nothing
    ''' <summary>
    ''' Description lines. After a fetch there is one element per 62-character chunk plus one extra
    ''' default element; after PopulateExpDescArray there are 97 slots, with index 0 empty and lines
    ''' in 1 to 96.
    ''' </summary>
    Private mCredExpDesc() As D_CRED_EXP_DESC
    ''' <summary>
    ''' Output of LoadCommentsIntoArray: one entry per wrapped line of at most 60 characters.
    ''' </summary>
    Private strHoldArray() As String  'The string holding array for the Lines
    ''' <summary>
    ''' Set only around the SaveData call in tsbDelete_Click, where it turns the add or update
    ''' request into a delete.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(value As Boolean)

            ' Display-only mode forces the flag to False, so a read-only form never shows the "*"
            ' marker or triggers the abandon-changes prompt.
            Try
                'if mode is display do not emit dirty flag
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_DISPLAY_ONLY Then
                    value = False
                End If
                _Dirty = value
                ' The flag is stored first. Before SetUpStatusStrips has run there is no strip, so
                ' the setter returns without touching the panel.
                If _SSManager Is Nothing OrElse _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Return

                If _Dirty = True Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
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
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' Title is only built when SecurityID is set, for example Description "Credentials  "
            ' and SecurityID "CB" give "Credentials (CB)". Title is used for message-box captions
            ' and for SetupFormCaption, so MasterFile must be assigned before the form loads.
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmCBMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved edits in add or update mode. Answering No
        ' cancels the close. Settings are saved either way, even when the close was cancelled.
        If Dirty = True Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Order matters: the status strips must exist before Setdata clears Dirty (so the marker
    ''' updates), and EnableDisableFields runs last, after the mode and row are known.
    ''' </summary>
    Private Sub frmCBMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY AndAlso ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:"
        End If

        ' A fetch happens in update and display modes, and in add mode only when preloading a
        ' template record.
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse ModeAddNoPreload = False Then
            GetComplicatedMasterFileRecord()
        End If

        EnableDisableFields()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor works as a busy flag: a click that arrives while another handler is
        ' running is ignored.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs Finally, so the cursor is restored. SaveData's
            ' result is not used here; success and failure show only through DisplayMessage.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_DISPLAY_ONLY Then Exit Sub
            DisplayMessage("")
            SaveData()
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Delete goes through the normal save path. VerifyData must therefore pass, and the
            ' delete request carries the record rebuilt from the current controls. SaveData
            ' catches its own exceptions, so the flag is always cleared afterwards.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Navigation asks before discarding edits only in add or update mode with Dirty set;
            ' answering No keeps the current record. In add mode these buttons are disabled anyway
            ' by EnableDisableFields.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If


            ' Set before assigning cboSiblings.SelectedValue, so the combo handler does not fetch
            ' too. The record is then fetched explicitly below.
            _FormLoading = True
            ' The main form moves its grid and returns the new row's key. A blank key means no
            ' move happened, so nothing is reloaded.
            Dim SiblingKey As String = _mainForm.GoToFirstRow(1)
            If Not SiblingKey.Trim = "" Then
                cboSiblings.SelectedValue = SiblingKey
                GetComplicatedMasterFileRecord()
            End If
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Same abandon-changes check as tsbFirst_Click.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' Same pattern as tsbFirst_Click: mute the combo, move the grid back one row, and
            ' reload only if a key came back.
            _FormLoading = True
            Dim SiblingKey As String = _mainForm.GoToPreviousRow(1)
            If Not SiblingKey.Trim = "" Then
                cboSiblings.SelectedValue = SiblingKey
                GetComplicatedMasterFileRecord()
            End If
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Same abandon-changes check as tsbFirst_Click.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' Same pattern as tsbFirst_Click, moving the grid forward one row.
            _FormLoading = True
            Dim SiblingKey As String = _mainForm.GoToNextRow(1)
            If Not SiblingKey.Trim = "" Then
                cboSiblings.SelectedValue = SiblingKey
                GetComplicatedMasterFileRecord()
            End If
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Same abandon-changes check as tsbFirst_Click.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If


            ' Same pattern as tsbFirst_Click, moving the grid to its last row.
            _FormLoading = True
            Dim SiblingKey As String = _mainForm.GoToLastRow(1)
            If Not SiblingKey.Trim = "" Then
                cboSiblings.SelectedValue = SiblingKey
                GetComplicatedMasterFileRecord()
            End If

            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            TELTANORFormPrinter.PrintForm(Me, True, True)
            Return
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            ' Ignores selection changes made by LoadSiblings, Setdata or the navigation buttons
            ' while _FormLoading is set.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            ' In add mode, picking a sibling does not load anything.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY Then Exit Sub

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            End If
            Dim intPhysicalRow As Integer = 0
            ' Moving the main grid to the chosen code matters because
            ' GetComplicatedMasterFileRecord reads its key from the grid's current row, not from
            ' the combo.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intPhysicalRow)
            GetComplicatedMasterFileRecord()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch
        End Try
    End Sub

    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_DISPLAY_ONLY Then Return False

            ' Receives Add or Update from the mode, unless _boofromDelete turns it into Delete.
            Dim mode_type As GlobalServerCalls.MFOption
            Dim verifyMsg As String = ""
            If VerifyData(verifyMsg) = False Then
                Return False
            End If
            Dim rowsArray() As DataRow
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY Then
                ' Duplicate check against the sibling keys. Single quotes are doubled for
                ' DataTable.Select filter syntax, so O'NEIL becomes 'O''NEIL'. The check only runs
                ' in add mode.
                rowsArray = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If Not rowsArray Is Nothing Then
                    If rowsArray.Length > 0 Then
                        DisplayMessage(txtCode.Text & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
            End If

            '*** Set record information
            With mCredMasters
                .CrmCode = txtCode.Text
                .CrmNameAbbr = qtxtAbbr.Text
                .CrmName = txtName.Text
                ' The checkbox is stored as "Y" or "N"; Setdata reads it back by comparing with
                ' "Y".
                .CrmLockNameFlag = IIf(qchkLock.Checked = True, "Y", "N").ToString

                ' Flags that are still Nothing become empty strings, so no field reaches AsString
                ' as Nothing.
                If .CrmAutoLoadFlag Is Nothing Then .CrmAutoLoadFlag = ""
                If .CrmLockNameFlag Is Nothing Then .CrmLockNameFlag = ""
                If .CrmRfuFlag Is Nothing Then .CrmRfuFlag = ""

                ' The record type is fixed at "SU", matching the "SU" prefix put on MFKey below.
                .CrmType = "SU"
            End With

            ' The argument is only tested for blankness; the wrapping itself reads txtComments
            ' directly. Note that VB Trim removes only spaces, so text made only of line breaks
            ' still goes through.
            PopulateExpDescArray(txtComments.Text)

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY Then
                mode_type = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                mode_type = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Delete overrides the add/update choice.
            If _boofromDelete Then
                mode_type = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If
            Dim msmfRecord As New ComplexMasterFileData

            ' The ID is padded with spaces to 4 characters; district and year are left-padded with
            ' zeros to 2, so "5" becomes "05".
            msmfRecord.mstrmasterfileID = MasterFile.SecurityID.PadRight(4, " ")
            msmfRecord.mstrDistrict = UserDiNo.PadLeft(2, "0")
            msmfRecord.mstrFY = UserYear.PadLeft(2, "0")
            msmfRecord.code = Me.txtCode.Text
            ' The key is the type plus the code, so code "ABC" gives "SUABC".
            msmfRecord.MFKey = "SU" & Me.txtCode.Text
            msmfRecord.mstrRecordToSave = GetData()

            ' A False result from SaveRecord ends the save without a success message, and Dirty
            ' stays set.
            If msmfRecord.SaveRecord(mode_type, MasterFile, Me) = False Then Return False

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If

            ' Clearing Dirty removes the "*" marker and stops the abandon prompt from appearing on
            ' close or navigation.
            Dirty = False

            'it's all ok if we got here
            Return True
        Catch ex As Exception
            DisplayMessage("Unable to save: " & ex.Message)
            Return False
        End Try
    End Function

    Private Function GetData() As String
        '*** Populata Master Record
        Dim strValidData As String

        strValidData = mCredMasters.AsString(_MySocketProxy.ServerDataType)

        For intCounter As Integer = 0 To UBound(mCredExpDesc)
            Try
                ' Elements whose CdedDesc is Nothing are skipped; after PopulateExpDescArray this
                ' includes slot 0 and every slot past the last wrapped line. An exception on one
                ' element only drops that element.
                If Not mCredExpDesc(intCounter).CdedDesc Is Nothing Then
                    strValidData = strValidData + mCredExpDesc(intCounter).CdedSeqNo.ToString.PadLeft(2, "0")
                    strValidData = strValidData + mCredExpDesc(intCounter).CdedDesc.ToString.PadRight(60, " ")
                End If
            Catch ex As Exception
            End Try
        Next intCounter

        Return strValidData
    End Function

    Private Sub PopulateExpDescArray(ByVal ipExpDesc As String)
        ' Always starts from 97 fresh slots, discarding the lines loaded from the server. With
        ' blank comments every slot stays empty, so GetData sends only the header.
        ReDim mCredExpDesc(0 To 96)
        If Trim(ipExpDesc) <> "" Then
            LoadCommentsIntoArray()
            For intCounter As Integer = LBound(strHoldArray) To UBound(strHoldArray)
                ' At most 96 lines are kept. Wrapped line i goes to slot i+1 with sequence number
                ' i+1, so sequences run 1 to 96 and anything after that is dropped.
                If intCounter > 95 Then
                    Exit For
                End If
                mCredExpDesc(intCounter + 1) = Nothing
                With mCredExpDesc(intCounter + 1)
                    .CdedSeqNo = (intCounter + 1).ToString
                    .CdedDesc = strHoldArray(intCounter)
                End With
            Next intCounter
        End If
    End Sub

    'This function grabs the contents of the long pv txtbox and loads them into an array for processing
    Private Function LoadCommentsIntoArray() As String
        ' Word-wraps txtComments into lines of at most 60 characters, stored in
        ' strHoldArray. The returned string is always empty.
        Dim strToken As String          'Temporary value holding Token
        Dim strAllData As String        'Temporary Data to be tokenized
        Dim intArrayCount As Integer    'The current and to be array position to put the new token into
        Dim lngStringCount As Long      'The current length of a process string
        Dim intPosition As Integer      'Position within "strAllData" String
        Dim lngSpcPosition As Integer   'Found position of the last space
        Dim strChar As String           'Temporary Character value
        Dim strTemp As String           'Temporary String Value
        Dim blnCrLf As Boolean = False  'Determines if CrLf is still in effect

        'Reset current array
        strTemp = ""
        ' Starts from a single empty element. Input with no printable text therefore leaves one
        ' empty line, and GetData sends it as "01" followed by 60 spaces.
        ReDim strHoldArray(0)

        'set variables
        strAllData = txtComments.Text
        intArrayCount = 0
        lngStringCount = 0

        For intPosition = 1 To Len(strAllData)
            'put character into variable and handle carriage returns
            strChar = Mid(strAllData, intPosition, 1)

            'check if we are at the end of a paragraph and there is more data after this one
            If strChar = Chr(13) Then
                ' A carriage return ends the current line only when more than one character
                ' follows it, so a final CR LF does not add an empty line. For "AB" CR LF "CD" the
                ' CR at position 3 has 3 characters after it, so "AB" is stored at once, the LF is
                ' skipped and "CD" becomes the last line.
                If (Len(strAllData) - intPosition > 1) Then
                    blnCrLf = True
                End If
            ElseIf strChar = Chr(10) Then     'do not display linefeed character
            Else
                strTemp = strTemp & strChar
                ' Only printable characters count toward the 60-character limit; CR and LF are not
                ' counted.
                lngStringCount = lngStringCount + 1
            End If

            'Reset the token
            strToken = ""

            'if string is getting too long then strip the last word off it
            If lngStringCount > 60 Then
                'find position of last space
                lngSpcPosition = InStrRev(strTemp, " ")

                'If not found then break the line at 60 characters
                If lngSpcPosition = 0 Then
                    ' With no space to break at, the line is cut hard: 61 X's give a 60-X line,
                    ' and the 61st X starts the next line.
                    strToken = Mid(strTemp, 61, 1)
                    strTemp = Mid(strTemp, 1, 60)
                    blnCrLf = True
                Else
                    'Otherwise take off last word
                    strToken = Mid(strTemp, lngSpcPosition + 1, 61 - lngSpcPosition)
                    ' The line keeps everything up to and including the last space, capped at 60,
                    ' and the word after it is carried to the next line. With a space at position
                    ' 56 the line keeps 56 characters and the 5 characters after it carry over.
                    ' With the space at position 61 the carried token is empty and the line keeps
                    ' the first 60 characters, so the space is dropped.
                    strTemp = Mid(strTemp, 1, Math.Min(lngSpcPosition, 60))

                    'set carriage return bit
                    blnCrLf = True
                End If
            End If

            'If carriage resturn bit is on then start a new line
            If blnCrLf = True Then
                'add next array
                'Redim Current array
                ReDim Preserve strHoldArray(0 To intArrayCount)

                'Insert remaining Temp string into current array position
                strHoldArray(intArrayCount) = strTemp

                'Increment CurrentArrayCount
                intArrayCount = intArrayCount + 1

                'reset counters
                lngStringCount = 0
                ' This flag is shared with the CR handling, so clearing it here ensures a
                ' paragraph break is used only once.
                blnCrLf = False

                'reset temp string
                strTemp = ""
            End If

            'if the token has any characters then this is the start of the next line, put it in the long pv string and put length in count
            If BlankStringValue(strToken) = False Then
                ' A carried word becomes the start of the next line, and the count starts from its
                ' length. A carried token made only of spaces is dropped.
                strTemp = strToken
                lngStringCount = Len(strToken)
            End If
        Next intPosition

        'put final line in Temporary (if it isn't blank)
        If BlankStringValue(strTemp) = False Then
            'Redim Array
            ReDim Preserve strHoldArray(0 To intArrayCount)
            'put remaining data into array
            'Insert remaining Temp string into current array position
            strHoldArray(intArrayCount) = strTemp
            intArrayCount = intArrayCount + 1
        End If
        strToken = ""
        Return strToken
    End Function

    ''' <summary>
    ''' VB Trim removes only spaces, so text made of tabs or line breaks counts as not blank.
    ''' Nothing counts as blank, because Trim of Nothing gives an empty string.
    ''' </summary>
    Function BlankStringValue(ByVal strValue As String) As Boolean
        Dim blnReturnVal As Boolean = False

        If Len(Trim(strValue)) < 1 Then      'Nope, it's blank
            blnReturnVal = True
        End If

        Return blnReturnVal
    End Function

    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            ' Only emptiness is checked, and code is checked before name. A value made only of
            ' spaces passes, because Length is not trimmed.
            If Me.txtCode.Text.Length = 0 Then
                Me.DisplayMessage("Code is required")
                Me.txtCode.Focus()
                Return False
            End If

            If Me.txtName.Text.Length = 0 Then
                Me.DisplayMessage("Name is required")
                Me.txtName.Focus()
                Return False
            End If
        Catch
            Return False
        End Try

        Return True
    End Function

    Private Sub ClearScreen()
        Dim tControl As Control
        Try
            ' Only top-level controls are visited. txtComments sits inside grpLongPV, so it and the
            ' lock box are cleared after the loop.
            For Each tControl In Me.Controls
                ' TypeName returns the runtime class name, so only controls whose class is exactly
                ' TELTANORTextBox or TELTANORComboBox are cleared.
                Select Case TypeName(tControl)
                    Case "TELTANORTextBox"
                        tControl.Text = ""
                    Case "TELTANORComboBox"
                        Dim cboControl As TELTANORComboBox = tControl
                        Try
                            ' A combo whose value list has no "" entry may throw here; that is
                            ' ignored, so the other controls still get cleared.
                            cboControl.SelectedValue = ""
                        Catch
                        End Try
                End Select
            Next
            ' Clearing fires the TextChanged and CheckedChanged handlers, so the form is marked
            ' dirty after a clear.
            txtComments.Text = ""
            qchkLock.Checked = False
        Catch
        End Try
    End Sub

    Private Sub EnableDisableFields()
        Try
            ' Each case only sets the controls it names; nothing set by one mode is reset by
            ' another.
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY
                    ' Add mode hides the audit label, disables delete and all navigation, allows
                    ' Clear and makes the code editable.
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
                    Me.txtCode.Enabled = True
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE_ONLY
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' First/Previous follow the main form's OnFirstRow and Next/Last follow
                    ' OnLastRow. This is refreshed after every fetch, so the buttons stay in step
                    ' with the grid position.
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
                    ' The code is locked in update mode because it forms the record key MFKey when
                    ' saving.
                    Me.txtCode.Enabled = False
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_DISPLAY_ONLY
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow

                    Dim chCtl As Control
                    ' Only direct children of the form are disabled, and tool and menu strips are
                    ' left alone, so navigation, print and exit still work in read-only mode.
                    For Each chCtl In Me.Controls
                        If Not TypeOf chCtl Is ToolStrip AndAlso Not TypeOf chCtl Is MenuStrip Then
                            chCtl.Enabled = False
                        End If
                    Next
            End Select
        Catch
        End Try
    End Sub

    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            ' The panel text comes from ModeString; a failure is ignored. Switching to
            ' display-only also clears Dirty.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_DISPLAY_ONLY Then Dirty = False
    End Sub

    Private Sub SetUpStatusStrips()
        ' Must run before anything that needs the status panels; the caption uses _MyTitle, which
        ' comes from the MasterFile setter.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, _
                                    , Mode)
        ssStatus.BringToFront()
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Each action's menu item and toolbar button get the same icon; the tooltips show the shortcut
    ''' keys.
    ''' </summary>
    Private Sub SetupIcons()
        Icon = GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap

        mnuDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

        mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap

        mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap

        mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap

        mnuPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    'This function returns a String that can go in the audit string of the status strip.
    'Parameter should be the masterfiles nameABBR through the AUdit time.
    'ie:   "1_-12_XXXXXXXX-01122007-04351123"
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Int32) As String

        Dim strTemp As String = ""

        Try
            ' Joins the trimmed ID, the date from getMMDDYYYYDateFromDate and the time zero-padded
            ' to 8 digits before formatting (4351123 becomes "04351123"). Any failure gives an
            ' empty string.
            strTemp = strID.Trim + "-" + getMMDDYYYYDateFromDate(strDate) + "-" + GetTimeFormatted(CStr(strTime).PadLeft(8, "0"))
        Catch
        End Try

        Return strTemp
    End Function

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages are dropped if the status label does not exist.
            If tslStatus Is Nothing Then Return
            tslStatus.Text = pstrMessage
        Catch
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        Dim strBack As String = ""

        ' The request is built from the user's district and year, the MasterFile ID, and the key
        ' in the last column of the main grid's current row. An empty cell sends an empty key.
        Dim udtRecallInfo As GlobalServerCalls.RecordCall

        Try
            udtRecallInfo = New GlobalServerCalls.RecordCall
            ' Cleared first, so the previous record's header does not survive a failed fetch.
            mCredMasters = Nothing
            With udtRecallInfo
                .District = UserDiNo
                .FY = UserYear

                If IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            strBack = GlobalServerCalls.CallForMasterfileRecord(udtRecallInfo, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            ' "03" is the only reply code treated as success; the record text is then read from
            ' _LastMFRecord.
            Select Case strBack
                Case "03"
                    Try
                        mCredMasters = Nothing
                        ' The first GetSize characters, which depend on the server data type, form
                        ' the header.
                        mCredMasters = mCredMasters.FromString(_LastMFRecord.Substring(0, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                        ' The rest is split into 62-character blocks. For example, a record whose
                        ' length is header size + 124 yields 2 lines. A length that is not a
                        ' multiple of 62 gives a fraction, which CInt rounds.
                        Dim intCount As Double = (_LastMFRecord.Length - M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)) / 62
                        Dim strData As String = ""

                        ' ReDim with the count creates count+1 elements, and the loop fills only 0
                        ' to count-1. The last element keeps its default value, and Setdata skips
                        ' it when its CdedDesc is Nothing.
                        ReDim mCredExpDesc(intCount)
                        For intNoOfLines As Integer = 0 To CInt(intCount) - 1
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                ' Each block is prefixed with 10 spaces, or 12 when ServerDataType
                                ' is "QDBI", before parsing. Mid stops at the string's end when
                                ' _LastMFRecordSize runs past it, so the chunk starts at block i
                                ' and may include the blocks after it.
                                strData = Space(10) + Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + 62 * intNoOfLines, _LastMFRecordSize)
                            Else
                                strData = Space(12) + Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + 62 * intNoOfLines, _LastMFRecordSize)
                            End If

                            mCredExpDesc(intNoOfLines) = mCredExpDesc(intNoOfLines).FromString(strData, _MySocketProxy.ServerDataType)
                        Next
                    Catch ex As Exception
                        DisplayMessage("Unable to read the credential master: " & ex.Message)
                    End Try

                ' A reply of "04" and any other non-"03" reply both show the same message.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' The controls are refreshed only when a header with a code was read.
            If Not IsNothing(mCredMasters.CrmCode) Then
                Setdata(Nothing)
            End If
        Catch
        End Try
        ' Runs after every fetch, whether it worked or not, so button states track the grid row.
        EnableDisableFields()
    End Sub

    Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            ' Mutes the combo handler while the data source is rebound and a value is preselected.
            _FormLoading = True
            _Siblings = New System.Data.DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
                Dim rowNew As DataRow
                ' Each entry is two 30-character fields, key then name. For example, "ABC" padded
                ' to 30 plus "Alpha" gives Key "ABC" and Description "ABC - Alpha". An empty array
                ' gives an empty table.
                For intCounter As Integer = 0 To UBound(pstrSibs)
                    Dim strR As String = pstrSibs(intCounter)
                    rowNew = .NewRow
                    rowNew.Item("Key") = RTrim(Mid(strR, 1, 30))
                    rowNew.Item("Description") = RTrim(Mid(strR, 1, 30)) & " - " & RTrim(Mid(strR, 31, 30))
                    .Rows.Add(rowNew)
                Next
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the code found in column 0 of the grid's current row; if that
                    ' fails, the combo keeps its default selection.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch
                End Try
            End With
        Catch
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With mCredMasters
                ' In add mode the code, name and abbreviation are not copied, so a preloaded
                ' record acts only as a template for the lock flag and comments.
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_ONLY Then
                    txtName.Text = .CrmName
                    txtCode.Text = .CrmCode
                    qtxtAbbr.Text = .CrmNameAbbr
                End If
                qchkLock.Checked = IIf(.CrmLockNameFlag = "Y", True, False)

                txtComments.Text = ""
                ' Each non-null line is appended with CR LF, so the text ends in a line break. On
                ' save, that trailing CR LF does not create an extra line.
                For intCounter As Integer = 0 To mCredExpDesc.Length - 1
                    If Not mCredExpDesc(intCounter).CdedDesc Is Nothing Then
                        txtComments.Text = txtComments.Text & mCredExpDesc(intCounter).CdedDesc & vbCrLf
                    End If
                Next

                ' The audit label shows the record's ID, date and time through CreateAuditInfo.
                tslAudit.Text = CreateAuditInfo(.CrmAuditId, .CrmAuditDate, .CrmAuditTime)
            End With
        Catch
        Finally
            ' Filling the controls fires the TextChanged handlers and sets Dirty. It is cleared
            ' here in Finally, so a freshly loaded record is never marked as changed.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    Private Sub txtCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, qtxtAbbr.TextChanged, _
                txtComments.TextChanged, qchkLock.CheckedChanged
        ' Fires for changes made by code as well as by the user. Only Setdata, SaveData and
        ' display-only mode clear the flag again.
        Dirty = True
    End Sub

    Private Sub txtCode_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        ' Upper-casing on leaving the field changes the text, which also raises TextChanged and
        ' marks the form dirty.
        txtCode.Text = txtCode.Text.ToUpper
    End Sub
End Class
