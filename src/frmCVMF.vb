' Shows, adds, updates and deletes one master-file record: a header with code, abbreviation, name
' and lock flag, plus up to 96 comment lines of 60 characters, fetched from and saved to the
' server through the master-file record calls. A fetch runs GetComplicatedMasterFileRecord, which
' parses the reply into mCredMasters and mCredExpDesc; Setdata then copies those into the
' controls. Save runs the other way: Verify, copy the controls into mCredMasters, wrap txtComments
' into lines with LoadCommentsIntoArray and PopulateExpDescArray, serialize with GetData and send
' through ComplexMasterFileData.SaveRecord. Record navigation is driven by the main form's grid,
' and _FormLoading stops the combo's change handler from starting a second fetch while the code
' itself fills controls. The wait cursor doubles as a guard against re-entering any toolbar
' handler, and Dirty tracks unsaved edits for the abandon-changes prompts.
Imports QSSSystem.QSSNetBase
Imports QSSSystem.Databases.PERPAY
Imports QSSSystem.ConstantsAndStructures.QSSEnumerations
Imports QSSSystem.GUI.Controls

Partial Public Class frmCVMF
    Implements _IComplicatedMasterFile
    Private _MasterFile As CMasterfile
    Private _SSManager As QSSStatusStripManager
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As QSSSocketProxy
    Private _FormLoading As Boolean = False

    ''' <summary>
    ''' When True in Add mode, Load skips fetching the current grid record, so the form starts empty
    ''' instead of being seeded from an existing code.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Dim msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table built by LoadSiblings; it binds cboSiblings and is searched by Save to
    ''' reject a duplicate code on add.
    ''' </summary>
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Header of the record being shown or edited; replaced on each fetch and filled from the
    ''' controls on save.
    ''' </summary>
    Dim mCredMasters As M_CRED_MASTERS = Nothing
    ''' <summary>
    ''' Comment-line entries; after a fetch it holds one entry per 62-character block in the reply,
    ''' and before a save PopulateExpDescArray resizes it to 97 slots.
    ''' </summary>
    Dim mCredExpDesc() As D_CRED_EXP_DESC
    ''' <summary>
    ''' Working buffer filled by LoadCommentsIntoArray with the wrapped comment lines, read by
    ''' PopulateExpDescArray.
    ''' </summary>
    Dim strHoldArray() As String

    ''' <summary>
    ''' Set only around the Save call in the Delete handler so Save sends a delete request and
    ''' reports "Delete complete."
    ''' </summary>
    Dim _boofromDelete As Boolean = False

    ''' <summary>
    ''' Setting this is forced to False while in ModeNoMode; otherwise the value is stored and
    ''' mirrored as "*" or blank in the status strip's DirtyPanel, once SetUpStatusStrips has
    ''' created the manager.
    ''' </summary>
    Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            ' Any failure while updating the status strip is swallowed, so the flag is stored even
            ' if the panel cannot be shown.
            Try
                If Mode = DATA_FORM_MODE.ModeNoMode Then value = False
                _Dirty = value
                If _SSManager IsNot Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then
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
    Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property
    Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
    Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the master file also builds the window title from it, for example description
    ''' "Licenses " and ID "CV01" give "Licenses (CV01)".
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If Not value.SecurityID Is Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

    ''' <summary>
    ''' Asks before closing only when the form is dirty in Edit or Add mode; answering No cancels
    ''' the close.
    ''' </summary>
    Private Sub frmCVMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then        'CHECK TO SEE IF THE DATA HAS BEEN CHANGED - IF SO GIVE THE USER A CHANCE TO SAVE IT.
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Window settings are saved whether or not the close was cancelled.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Order matters: settings and status strips come first so the title and dirty panel exist
    ''' before a fetch fills the controls and resets Dirty.
    ''' </summary>
    Private Sub frmCVMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' In Add mode with preloading, the selected record is used only as a template, so the
        ' label reads "Using Code:".
        If Mode = DATA_FORM_MODE.ModeAdd And Not ModeAddNoPreload Then
            lblSiblings.Text = "Using Code:"
        End If
        ' The fetch is skipped only when the mode is Add and preloading is off; every other
        ' combination loads the grid's current record.
        If Mode <> DATA_FORM_MODE.ModeAdd Or Not ModeAddNoPreload Then
            GetComplicatedMasterFileRecord()
        End If

        ' Runs after the fetch so the navigation buttons reflect the grid row that is now current.
        EnableDisableFields()

    End Sub
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor marks an operation in progress; a second click while it is showing is
        ' ignored.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode <> DATA_FORM_MODE.ModeNoMode Then     'SAVE DATA FOR AN EDIT OR AN ADD
                DisplayMessage("")
                Save()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        'THIS FUNCTION CANCELS WHATEVER OPERATION IS CURRENTLY IN PROGRESS
        Try
            Me.Cursor = Cursors.WaitCursor
            Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Delete reuses Save, so Verify runs first and the code and name fields must still be filled.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            ' Save traps its own exceptions and returns False, so the flag is cleared on the next
            ' line after both success and failure.
            Save()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the main grid to its first row after an optional abandon-changes prompt, then points
    ''' the combo at the returned code and fetches that record.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strResult As String
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' Raised before the combo is changed so cboSiblings_SelectedIndexChanged exits instead
            ' of moving the grid and fetching a second time; Finally clears it even on the early
            ' Exit Sub.
            _FormLoading = True
            strResult = _mainForm.GoToFirstRow(1)
            ' A blank result leaves the form on the record already shown.
            If strResult.Trim <> "" Then
                cboSiblings.SelectedValue = strResult
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, stepping the grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strResult As String
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            strResult = _mainForm.GoToPreviousRow(1)
            If strResult.Trim <> "" Then
                cboSiblings.SelectedValue = strResult
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, stepping the grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strResult As String
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            strResult = _mainForm.GoToNextRow(1)
            If strResult.Trim <> "" Then
                cboSiblings.SelectedValue = strResult
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, jumping to the grid's last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strResult As String
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True
            strResult = _mainForm.GoToLastRow(1)

            If strResult.Trim <> "" Then
                cboSiblings.SelectedValue = strResult
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            QSSFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles a code picked by the user: it moves the main grid to that code and fetches the
    ''' record, unless the code itself is setting the combo or the form is adding.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Checked before the cursor changes, so programmatic selections during loading or
            ' navigation do nothing here.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            'IF ADDING THERE CAN BE ONLY ONE.  "TAB" IS ALLOWED BUT NOT USED.
            If Mode = DATA_FORM_MODE.ModeAdd Then
                Exit Sub
            End If
            If Mode = DATA_FORM_MODE.ModeEdit Or Mode = DATA_FORM_MODE.ModeAdd Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' The grid must be moved first, because GetComplicatedMasterFileRecord reads the
            ' record key from the grid's current row.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveSettings()
        Try
            SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False on no mode, failed validation, a duplicate code on add, a failed server save
    ''' or any exception, whose message is shown; True only after SaveRecord succeeds.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            Dim penFunc As MFOption
            Dim strError As String = ""
#Region "VALIDATE"
            If Mode = DATA_FORM_MODE.ModeNoMode Then Return False
            If Not Verify(strError) Then Return False

            'SET LOOKUP SENTINEL
            If Mode = DATA_FORM_MODE.ModeAdd Then
                Dim MyRows() As DataRow
                ' Single quotes are doubled for the DataTable filter, so code O'NEIL is searched
                ' as 'O''NEIL'.
                MyRows = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If (Not MyRows Is Nothing) AndAlso MyRows.Length > 0 Then
                    DisplayMessage(txtCode.Text & " already exists")
                    txtCode.Focus()
                    Return False
                End If
            End If
#End Region 'VALIDATE
            ' Copies the controls into the header structure that GetData serializes; the lock
            ' check box becomes "Y" or "N".
            mCredMasters.CrmCode = txtCode.Text
            mCredMasters.CrmNameAbbr = qtxtAbbr.Text
            mCredMasters.CrmName = txtName.Text
            mCredMasters.CrmLockNameFlag = IIf(qchkLock.Checked = True, "Y", "N").ToString
            ' Flags still Nothing are set to empty strings before the header is serialized.
            If mCredMasters.CrmAutoLoadFlag Is Nothing Then mCredMasters.CrmAutoLoadFlag = ""
            If mCredMasters.CrmLockNameFlag Is Nothing Then mCredMasters.CrmLockNameFlag = ""
            If mCredMasters.CrmRfuFlag Is Nothing Then mCredMasters.CrmRfuFlag = ""
            ' The record type is fixed at "LE", and the same prefix forms MFKey below.
            mCredMasters.CrmType = "LE"

            ' Rebuilds mCredExpDesc from the comment box so GetData sends the text as currently
            ' typed.
            PopulateExpDescArray(txtComments.Text)
            'SET FUNCTION CODE
            If Mode = DATA_FORM_MODE.ModeAdd Then
                penFunc = MFOption.MF_OPTION_ADD
            Else
                penFunc = MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the add or update choice made above.
            If _boofromDelete Then
                penFunc = MFOption.MF_OPTION_DELETE
            End If

            Dim myComplexMasterFileData As New ComplexMasterFileData
            ' Fixed-width request fields: the master-file ID is padded right to 4 characters, and
            ' district and fiscal year are padded left with zeros, so district "5" becomes "05".
            myComplexMasterFileData.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            myComplexMasterFileData.mstrDistrict = UserDiNo.PadLeft(2, "0"c)
            myComplexMasterFileData.mstrFY = UserYear.PadLeft(2, "0"c)
            myComplexMasterFileData.code = txtCode.Text
            myComplexMasterFileData.MFKey = "LE" & txtCode.Text
            myComplexMasterFileData.mstrRecordToSave = GetData()

            ' SaveRecord receives this form as well; a False result stops here without a
            ' completion message or clearing Dirty.
            If Not myComplexMasterFileData.SaveRecord(penFunc, MasterFile, Me) Then Return False

            If Mode = DATA_FORM_MODE.ModeAdd Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            ' Cleared only after a successful save, so a failed save still prompts on close or
            ' navigation.
            Dirty = False
            Return True
        Catch Ex As Exception
            DisplayMessage(Ex.Message)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Serialized record: the header string followed by 62 characters per filled comment slot,
    ''' 2-digit sequence number then text padded to 60; for example sequence 1 with "ABC" adds
    ''' "01ABC" and 57 spaces.
    ''' </summary>
    Private Function GetData() As String
        GetData = mCredMasters.AsString(_MySocketProxy.ServerDataType)
        ' Walks slots 0 to 96; slots whose text is Nothing add nothing, and an exception on any
        ' slot is swallowed so the loop continues.
        For loopCount = 0 To 96
            Try
                If Not mCredExpDesc(loopCount).CdedDesc Is Nothing Then
                    GetData = GetData & mCredExpDesc(loopCount).CdedSeqNo.ToString.PadLeft(2, "0"c)
                    GetData = GetData & mCredExpDesc(loopCount).CdedDesc.ToString.PadRight(60, " "c)
                End If
            Catch ex As Exception
            End Try
        Next
    End Function

    ''' <summary>
    ''' Resets all 97 slots, then stores wrapped lines in slots 1 to 96 with sequence numbers "1" to
    ''' "96"; slot 0 stays empty.
    ''' </summary>
    Private Sub PopulateExpDescArray(ByVal ipExpDesc As String)
        ' On blank comments every slot is left empty, so GetData sends the header alone.
        ReDim mCredExpDesc(96)
        If Trim(ipExpDesc) = "" Then Exit Sub

        Dim intIndex As Integer
        Call LoadCommentsIntoArray()

        For intIndex = LBound(strHoldArray) To UBound(strHoldArray)
            ' Stops after the 96th line; any further wrapped lines are not saved.
            If intIndex > 95 Then Exit For
            mCredExpDesc(intIndex + 1) = Nothing
            With mCredExpDesc(intIndex + 1)
                .CdedSeqNo = (intIndex + 1).ToString
                .CdedDesc = strHoldArray(intIndex)
            End With
        Next intIndex

    End Sub

    ''' <summary>
    ''' Splits txtComments into strHoldArray lines of at most 60 characters, breaking at carriage
    ''' returns and word-wrapping long runs at the last space; line feeds are dropped, and the
    ''' returned string is always empty.
    ''' </summary>
    Private Function LoadCommentsIntoArray() As String
        Dim strReturn As String
        Dim strTextString As String
        Dim intIDX As Integer
        Dim lngCharCount As Long
        Dim lngSpacePosition As Integer
        Dim strChr As String
        Dim strAA As String = ""
        ReDim strHoldArray(0)
        '
        'EACH LINE IS 60 CHARACTERS
        '
        strTextString = txtComments.Text
        Dim intArraySub As Integer = 0
        lngCharCount = 0
        Dim strExtension As String
        Dim blnFlag As Boolean = False
        For intIDX = 1 To Len(strTextString)
            '
            'LOOP THROUGH THE COMMENTS LOOKING FOR CR'S
            '
            strChr = Mid$(strTextString, intIDX, 1)
            ' A carriage return ends the current line only when at least two more characters
            ' follow it, so the trailing CR LF that Setdata writes after the last line never
            ' creates an empty line.
            If strChr = vbCr Then
                '
                'IF FOUND SET UP HOLD AND BUMP SUBSCRIPT
                '
                If (Len(strTextString) - intIDX) > 1 Then blnFlag = True
            ElseIf strChr <> vbLf Then
                strAA = strAA & strChr
                lngCharCount = lngCharCount + 1      'MAX OF 60 IN A ROW
            End If

            strExtension = ""
            ' Reached on the 61st character of a line; the excess is moved to strExtension to
            ' start the next line.
            If lngCharCount > 60 Then
                lngSpacePosition = InStrRev(strAA, " ")
                ' No space anywhere: the line is cut hard at 60 and the 61st character carries
                ' over, leaving a count of 1.
                If lngSpacePosition = 0 Then
                    strExtension = Mid$(strAA, 61, 1)
                    strAA = Mid$(strAA, 1, 60)
                    blnFlag = True
                Else
                    ' With the last space at position 50, the line keeps characters 1 to 50
                    ' including that space and characters 51 to 61 (11 of them) carry over; a
                    ' space at position 61 carries nothing over.
                    strExtension = Mid$(strAA, lngSpacePosition + 1, 61 - lngSpacePosition)
                    strAA = Mid$(strAA, 1, Math.Min(lngSpacePosition, 60))
                    blnFlag = True
                End If
            End If

            ' Stores the finished line and resets the counter and buffer for the next one.
            If blnFlag Then
                ReDim Preserve strHoldArray(intArraySub)
                strHoldArray(intArraySub) = strAA
                intArraySub = intArraySub + 1
                lngCharCount = 0
                blnFlag = False
                strAA = ""
            End If

            ' Carried-over text becomes the start of the new line, and its length seeds the
            ' 60-character count.
            If BlankStringValue(strExtension) = False Then
                strAA = strExtension
                lngCharCount = Len(strExtension)
            End If

        Next 'INTIDX
        ' Flushes the last line, which has no carriage return after it; a final line of only
        ' spaces is dropped.
        If BlankStringValue(strAA) = False Then
            ReDim Preserve strHoldArray(intArraySub)
            strHoldArray(intArraySub) = strAA
            intArraySub = intArraySub + 1
        End If
        strReturn = ""
        LoadCommentsIntoArray = strReturn
    End Function

    ''' <summary>
    ''' True when the value is empty or only spaces once trimmed.
    ''' </summary>
    Function BlankStringValue(ByVal strValue As String) As Boolean
        BlankStringValue = False
        If Len(Trim(strValue)) < 1 Then BlankStringValue = True
    End Function

    ''' <summary>
    ''' Only emptiness is checked: code first, then name, each showing a message and taking focus; a
    ''' value of spaces passes.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try
            If txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
        Catch Ex As Exception
            Return False
        End Try
        Return True
    End Function

    Private Sub ClearScreen()
        Try
            Dim cntrl As Control
            ' Only direct children of the form are visited. txtComments sits inside grpLongPV, so
            ' it and the lock check box are cleared after the loop.
            For Each cntrl In Me.Controls
                ' Matches on the exact runtime type name, so only controls whose type is named
                ' QSSTextBox or QSSComboBox are cleared here.
                Select Case TypeName(cntrl)
                    Case "QSSTextBox" : cntrl.Text = ""
                    Case "QSSComboBox"
                        Dim cbo As QSSComboBox
                        cbo = CType(cntrl, QSSComboBox)
                        Try
                            cbo.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                End Select
            Next
            cntrl = Nothing
            txtComments.Text = ""
            qchkLock.Checked = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each mode sets only the items listed in its branch; items a branch does not mention keep
    ''' whatever state they already had.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' While adding there is no saved record to delete or move from, and the code box
                ' stays editable for the new key.
                Case DATA_FORM_MODE.ModeAdd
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
                ' In Edit mode the code is the record key and is locked; navigation follows the
                ' main grid's position, so First and Previous are off on the first row and Next
                ' and Last on the last.
                Case DATA_FORM_MODE.ModeEdit
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = (Not _mainForm.OnFirstRow)
                    tsbFirst.Enabled = (Not _mainForm.OnFirstRow)
                    mnuPrevious.Enabled = (Not _mainForm.OnFirstRow)
                    tsbPrevious.Enabled = (Not _mainForm.OnFirstRow)
                    mnuNext.Enabled = (Not _mainForm.OnLastRow)
                    tsbNext.Enabled = (Not _mainForm.OnLastRow)
                    mnuLast.Enabled = (Not _mainForm.OnLastRow)
                    tsbLast.Enabled = (Not _mainForm.OnLastRow)
                    txtCode.Enabled = False
                ' Browse-only mode: saving, deleting and clearing are off, and every direct child
                ' except tool and menu strips is disabled.
                Case DATA_FORM_MODE.ModeNoMode
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = (Not _mainForm.OnFirstRow)
                    tsbFirst.Enabled = (Not _mainForm.OnFirstRow)
                    mnuPrevious.Enabled = (Not _mainForm.OnFirstRow)
                    tsbPrevious.Enabled = (Not _mainForm.OnFirstRow)
                    mnuNext.Enabled = (Not _mainForm.OnLastRow)
                    tsbNext.Enabled = (Not _mainForm.OnLastRow)
                    mnuLast.Enabled = (Not _mainForm.OnLastRow)
                    tsbLast.Enabled = (Not _mainForm.OnLastRow)
                    Dim cntrl As Control
                    For Each cntrl In Me.Controls
                        If Not TypeOf (cntrl) Is ToolStrip AndAlso Not TypeOf (cntrl) Is MenuStrip Then
                            cntrl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode text in the status strip, ignoring a missing manager, and clears Dirty when
    ''' switching to no mode.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch
        End Try
        If datamode = DATA_FORM_MODE.ModeNoMode Then Dirty = False
    End Sub

    Private Sub SetUpStatusStrips()

        ' Must run before Dirty can show its marker, because the Dirty setter reads this manager's
        ' DirtyPanel.
        _SSManager = New QSSStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSStatusStripMode.QSSMainFormStatusStrip, Mode)
        ssStatus.BringToFront()
        'GLOBAL SETUP FUNCTION
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "SCHOOLSYS/PORTAL")

    End Sub

    Private Sub SetupIcons()
        Me.Icon = GetQSSIcon("icoQSSPERSONNEL24")
        mnuSave.Image = GetQSSIcon("icoDISJ24").ToBitmap
        tsbSave.Image = GetQSSIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = GetQSSIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = GetQSSIcon("icoEXITS24").ToBitmap

        mnuClear.Image = GetQSSIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = GetQSSIcon("icoERASE24").ToBitmap
        mnuDelete.Image = GetQSSIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = GetQSSIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = GetQSSIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = GetQSSIcon("icoSTART24").ToBitmap
        mnuNext.Image = GetQSSIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = GetQSSIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = GetQSSIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = GetQSSIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = GetQSSIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = GetQSSIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetQSSIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    ''' <summary>
    ''' Builds "ID-date-time", for example ID "AB1" with time 93015 gives "AB1-", the date from
    ''' getMMDDYYYYDateFromDate, "-", and the formatting of "00093015"; any failure returns an empty
    ''' string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strAudit
    End Function

#Region "REQUIRED ROUTINES FOR COMPLICATED MASTER FILES"

    ''' <summary>
    ''' All user messages from validation, saving and fetching go to the tslStatus label; nothing is
    ''' shown if that label does not exist.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record whose key sits in the last column of the main grid's current row, parses
    ''' the reply and fills the controls; EnableDisableFields runs at the end even if the fetch
    ''' failed.
    ''' </summary>
    Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try

            Dim objCustomSocketRequest As New RecordCall
            mCredMasters = Nothing
            mCredExpDesc = New D_CRED_EXP_DESC() {}
            With objCustomSocketRequest
                .District = UserDiNo
                .FY = UserYear
                ' A missing cell value sends an empty key instead of failing on ToString.
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With
            ' Only a "03" reply carries a record; "04" and every other code show the same
            ' no-response message.
            Dim RecordReturnValue As String = CallForMasterfileRecord(objCustomSocketRequest, MFOption.MF_OPTION_GET, 0, 0)

            Select Case RecordReturnValue
                ' Only "03" carries a record in _LastMFRecord. A parse failure is shown here.
                Case "03"
                    Try
                        mCredMasters = Nothing 'Clear out the variable
                        mCredMasters = mCredMasters.FromString(_LastMFRecord.Substring(0, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                        ' The reply past the header is split into 62-character comment blocks; a
                        ' header plus 124 characters gives 2, read from 1-based offsets header+1
                        ' and header+63.
                        Dim dblTemp As Double = (_LastMFRecord.Length - M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType)) / 62
                        'Redim to the number of records coming back.
                        ReDim mCredExpDesc(CInt(dblTemp))

                        Dim strHold As String = ""
                        ' Each block is prefixed with 10 spaces, or 12 when the server data type
                        ' is "QDBI", before FromString parses it.
                        For localindex = 0 To CInt(dblTemp) - 1
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                strHold = Space(10) & Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + (62 * localindex), CInt(_LastMFRecordSize))
                            Else
                                strHold = Space(12) & Mid(_LastMFRecord, M_CRED_MASTERS.GetSize(_MySocketProxy.ServerDataType) + 1 + (62 * localindex), CInt(_LastMFRecordSize))
                            End If
                            mCredExpDesc(localindex) = mCredExpDesc(localindex).FromString(strHold, _MySocketProxy.ServerDataType)
                        Next

                    Catch ex As Exception
                        DisplayMessage("Unable to read the credential master: " & ex.Message)
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Controls are filled only when a header with a code was parsed; otherwise they keep
            ' their previous contents.
            If Not IsNothing(mCredMasters.CrmCode) Then Setdata(Nothing)
        Catch ex As Exception
        End Try
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Each input string is fixed width: characters 1 to 30 are the code and 31 to 60 the
    ''' description, so "ABC" padded to 30 plus "Teacher" gives Key "ABC" and Description "ABC -
    ''' Teacher".
    ''' </summary>
    Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            Dim newRow As DataRow
            Dim idx As Integer
            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                Dim s As String
                ' Expects a non-empty array; an empty or missing one raises an exception that the
                ' outer Catch swallows, leaving the combo unbound.
                For idx = 0 To UBound(pstrSibs)
                    s = pstrSibs(idx)
                    newRow = .NewRow
                    newRow("Key") = RTrim(Mid$(s, 1, 30))
                    newRow("Description") = RTrim(Mid$(s, 1, 30)) & " - " & RTrim(Mid$(s, 31, 30))
                    .Rows.Add(newRow)
                Next
            End With
            With cboSiblings
                .Clear()
                .DataSource = (_Siblings)
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the code in column 0 of the main grid's current row; a failure
                    ' leaves the combo's default selection.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            ' Cleared in Finally so the selection handler works again even if binding failed.
            _FormLoading = False
        End Try
    End Sub

    Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        'NOT IMPLEMENTED AS THE DELETE OPTION IS NOT AVAILABLE FROM CHANGE OPTION.
    End Sub

    ''' <summary>
    ''' Copies mCredMasters and mCredExpDesc into the controls; the parameter is not read.
    ''' </summary>
    Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True

            With mCredMasters
                ' In Add mode code, name and abbreviation are left as typed, so a preloaded record
                ' supplies only the lock flag and comments.
                If Mode <> DATA_FORM_MODE.ModeAdd Then
                    txtName.Text = .CrmName
                    txtCode.Text = .CrmCode
                    qtxtAbbr.Text = .CrmNameAbbr
                End If
                ' Only "Y" checks the box; any other flag value, including blank, leaves it clear.
                qchkLock.Checked = CBool(IIf(.CrmLockNameFlag = "Y", True, False))

                txtComments.Text = ""
                ' Each comment line is followed by CR LF, which LoadCommentsIntoArray splits back
                ' into the same lines on save.
                For i As Integer = 0 To mCredExpDesc.Length - 1
                    If Not mCredExpDesc(i).CdedDesc Is Nothing Then
                        txtComments.Text = String.Concat(txtComments.Text, mCredExpDesc(i).CdedDesc, vbCrLf)
                    End If
                Next
                tslAudit.Text = CreateAuditInfo(.CrmAuditId, .CrmAuditDate, .CrmAuditTime)
            End With
        Catch ex As Exception
        Finally
            ' Filling the controls raises their change events, which set Dirty, so it is reset
            ' here once loading ends.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

#End Region 'REQUIRED ROUTINES FOR COMPLICATED MASTER FILES

    ''' <summary>
    ''' Any edit to the code, name, abbreviation, comments or lock box marks the form as having
    ''' unsaved changes.
    ''' </summary>
    Private Sub qtxtAbbr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qtxtAbbr.TextChanged, txtCode.TextChanged, txtName.TextChanged, _
                txtComments.TextChanged, qchkLock.CheckedChanged
        Dirty = True
    End Sub

    ''' <summary>
    ''' Stores codes in upper case when the field is left; a change of case also raises TextChanged
    ''' and so marks the form dirty.
    ''' </summary>
    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        txtCode.Text = txtCode.Text.ToUpper
    End Sub

End Class
