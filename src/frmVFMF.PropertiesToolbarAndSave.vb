' This partial form class runs the toolbar and menu actions, the properties and the saving for an
' edit screen whose records hold a code, a name, an abbreviation and 52 Y/N period flags.
' Navigation handlers get a code from the main form's grid and pass it to SetDropDowns, which
' selects that code in cboSiblings and reloads the record through GetComplicatedMasterFileRecord.
' Save verifies the fields unless a delete is running, rejects duplicate codes in add mode,
' serializes _VolDedFreq and sends it through ComplexMasterFileData.SaveRecord with an add, update
' or delete option. All handlers use the wait cursor as a guard against reentry, and Dirty drives
' both the status-strip marker and the prompts that ask whether to abandon changes.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmVFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Set to True around navigation so that cboSiblings_SelectedIndexChanged, which fires when
    ''' SetDropDowns assigns SelectedValue, exits early instead of navigating a second time.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, the Load handler skips reading the grid's current row, so the form
    ''' opens without a record loaded.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _LastVerifyError As String = ""
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click is running Save. It makes Save skip verification and send
    ''' the delete option.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In mode 0 the flag is forced off, so the form never shows the marker and never
                ' raises the abandon prompts in that mode.
                If Mode = 0 Then Value = False
                _Dirty = Value
                ' _Dirty is already stored at this point, so a missing status strip manager or
                ' DirtyPanel item affects only the display and not the flag.
                If _SSManager Is Nothing Then Return
                If (_SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing) Then Return
                If _Dirty Then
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
    Public Property InitialRow() As Int32 Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Int32)
            _InitialRow = Value
        End Set
    End Property
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value

            ' A Nothing SecurityID leaves the title unchanged. Otherwise, a description "Freq  "
            ' and an ID "VF" give the title "Freq (VF)" once both are trimmed.
            If Value.SecurityID Is Nothing Then

            Else
                Title = Trim(Value.Description) & " " & "(" & Trim(Value.SecurityID) & ")"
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


    ''' <summary>
    ''' the constructor for the form, just calls initializeComponent
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' sets the form on close, does a check for dirty, and denies the close if it is AND the user does not want to abandon
    ''' </summary>
    Private Sub frmVFMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The prompt appears only for a dirty form in add or update mode. Answering No sets
        ' e.Cancel and keeps the form open.
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Settings are saved on every close attempt, including one that was just cancelled.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' loads the form
    ''' </summary>
    Private Sub frmVFMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        ' fire it only not init this screen coming from reason screen
        If Not Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse _ModeAddNoPreload = False Then
            Dim valueReturned As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
            SetDropDowns(valueReturned)
        End If
        ' Runs after the record is loaded, so the enabled state of the fields matches the mode of
        ' the loaded form.
        EnableDisableFields()

    End Sub
    ''' <summary>
    ''' called when the save button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' A click that arrives while another handler holds the wait cursor is ignored. This is the
        ' guard that every handler here uses against reentry.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exit Sub still passes through Finally, so the cursor is restored even in inquiry
            ' mode.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.InquiryMode Then Exit Sub

            ' Clears any earlier message so that only the result of this save is shown.
            _IComplicatedMasterFile_DisplayMessage("")

            _IComplicatedMasterFile_Save()


        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' called when the exit button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Close raises FormClosing, where an unsaved change can still cancel the close.
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub



    ''' <summary>
    ''' called when the clear button is clicked on the menu or the toolbar
    ''' </summary>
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
    ''' called when the delete button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Confirmation comes before the cursor or the delete flag changes, so Cancel leaves no
            ' state behind.
            If Windows.Forms.MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Save reads this flag to skip Verify and to choose MF_OPTION_DELETE. It is cleared
            ' afterwards so that later saves verify again and use add or update.
            _boofromDelete = True
            _IComplicatedMasterFile_Save()

            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' called when the first row button is clicked on the menu 
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        ' Exit Try jumps to Finally, so the current record and the grid position
                        ' stay as they were.
                        Exit Try
                    End If
                End If
            End If

            ' Must be set before the grid moves, because SetDropDowns changes the combo and would
            ' otherwise start a second navigation.
            _FormLoading = True
            ' A blank returned code leaves the form unchanged. A non-blank code is selected in the
            ' combo and its record is loaded.
            Dim valueReturned As String = EntryPoint._mainForm.GoToFirstRow(0)
            If valueReturned.Trim <> "" Then
                SetDropDowns(valueReturned)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub


    ''' <summary>
    ''' called when the previous row button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Try
                    End If
                End If
            End If

            _FormLoading = True

            ' Same flow as the first-row handler, but the grid steps back one row.
            Dim valueReturned As String = EntryPoint._mainForm.GoToPreviousRow(0)
            If valueReturned.Trim <> "" Then
                SetDropDowns(valueReturned)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' called when the next row button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Try
                    End If
                End If
            End If

            _FormLoading = True
            ' Same flow as the first-row handler, but the grid steps forward one row.
            Dim valueReturned As String = EntryPoint._mainForm.GoToNextRow(0)
            If valueReturned.Trim <> "" Then
                SetDropDowns(valueReturned)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' called when the last row button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Try
                    End If
                End If
            End If

            _FormLoading = True
            ' Same flow as the first-row handler, but the grid jumps to its final row.
            Dim valueReturned As String = EntryPoint._mainForm.GoToLastRow(0)
            If valueReturned.Trim <> "" Then
                SetDropDowns(valueReturned)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' called when the print screen button is clicked on the menu or the toolbar
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Prints the form as it is shown, so the output reflects any unsaved edits on screen.
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' called when a different code is selected in the code combobox
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Changes made by code during navigation are ignored here. Only a selection by the
            ' user reaches the code below.
            If _FormLoading = True Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor

            ' In add mode, picking a code does not replace the entry in progress with an existing
            ' record.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode Then Exit Sub
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.UpdateMode Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Try
                    End If
                End If
            End If
            ' Moves the main grid to the chosen code first, so that later navigation by row starts
            ' from the record that is now displayed.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sets the drop downs with the selected etffp
    ''' </summary>
    ''' <param name="holdValue"></param>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        ' Assigning SelectedValue can raise SelectedIndexChanged. Callers that navigate set
        ' _FormLoading first so that the event does nothing.
        cboSiblings.SelectedValue = holdValue
        GetComplicatedMasterFileRecord()
        ' The return value is always an empty string, and no caller shown uses it.
        Return ""
    End Function

    ''' <summary>
    ''' saves the form settings 
    ''' </summary>
    Private Sub SaveSettings()
        Try
            ' Any failure while saving settings is swallowed, so it never blocks the form from
            ' closing.
            Call SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' loads the form settings 
    ''' </summary>
    Private Sub LoadSettings()
        Try
            ' Failures are swallowed here as well, so a missing or unreadable settings store never
            ' stops the form from loading.
            Call SaveCustomSettings.LoadFormSettings(Me, 750, 421, "")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' builds the record from the screen and calls the save in the datalayer with the add, update or delete option.
    ''' returns true if it worked, false if not
    ''' </summary>
    Private Function _IComplicatedMasterFile_Save() As Object Implements _IComplicatedMasterFile.Save
        ' do nothing in inquiry mode
        If Mode = 0 Then Return False

        Try
            Dim strRecord As String
            Dim mfOp As GlobalServerCalls.MFOption
            Dim errorMessage As String
            Dim primaryKey As String

            ' verify data
            If Not _boofromDelete Then
                errorMessage = ""
                ' Verify shows its own message and focuses the field that failed, so Save only
                ' needs to return False.
                If Not _IComplicatedMasterFile_Verify(errorMessage) Then
                    Return False
                End If
            End If
            ' just check to make sure the record doesnt exist
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode Then
                ' The duplicate check is made only for adds and uses the code text as the key, so
                ' an update never collides with its own record.
                primaryKey = txtCode.Text
                If DoesRecordExist(primaryKey) Then
                    _IComplicatedMasterFile_DisplayMessage("This record already exists")
                    ' The cursor is reset here as well as in the caller, so it is restored on
                    ' every early return.
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            ' fill a structure with the screen data (a blank record when none was read: an add on an empty form)
            If _VolDedFreq Is Nothing Then _VolDedFreq = VOLDED_FREQ.FromString(Space(VOLDED_FREQ.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
            With _VolDedFreq

                ' Overwrites the key fields of the record that was read (or of the blank record)
                ' with the current screen values.
                .Freq = txtCode.Text
                .Name = qtxtName.Text
                .Abbr = qtxtAbbr.Text

                ' Maps the checkboxes qchkPayroll1 to qchkPayroll52 onto PeriodFlags indexes 0 to
                ' 51. For example, i = 0 reads qchkPayroll1 into PeriodFlags(0). A missing control
                ' gives Nothing, throws, and ends up in the Catch below.
                For i As Int32 = 0 To 51
                    Dim qt As TELTANORCheckBox = GroupBox1.Controls.Item("qchkPayroll" + (i + 1).ToString)
                    ' IIf returns Object, so ToString produces the one-character "Y" or "N"
                    ' string.
                    .PeriodFlags(i) = IIf(qt.Checked, "Y", "N").ToString
                Next
            End With

            strRecord = ""

            ' The record is serialized in the server's data type format, the same format used to
            ' build the blank record above.
            strRecord = strRecord & _VolDedFreq.AsString(EntryPoint._MySocketProxy.ServerDataType)

            ' The delete flag overrides the choice by mode. For example, a delete made in update
            ' mode sends MF_OPTION_DELETE and not MF_OPTION_UPDATE.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode Then
                mfOp = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                mfOp = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            If _boofromDelete Then
                mfOp = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim cmfd As New ComplexMasterFileData


            ' IDs are padded to fixed widths. A security ID "VF" becomes "VF  " (four characters),
            ' and a district "5" becomes "05". Values already at or above the width are left
            ' unchanged.
            cmfd.mstrmasterfileID = MasterFile.SecurityID.PadRight(4, " "c)
            cmfd.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            cmfd.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
            cmfd.code = txtCode.Text
            cmfd.MFKey = txtCode.Text
            cmfd.mstrRecordToSave = strRecord

            ' A False result returns without a message of its own. SaveRecord receives the form
            ' itself as an argument.
            If Not cmfd.SaveRecord(mfOp, MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False
            End If


            ' Add mode is tested before the delete flag, so the message follows the mode first and
            ' the delete second.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode Then
                _IComplicatedMasterFile_DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                _IComplicatedMasterFile_DisplayMessage("Delete complete.")
            Else
                _IComplicatedMasterFile_DisplayMessage("Update complete.")
            End If

            ' Clearing Dirty stops the next close or navigation from asking whether to abandon
            ' changes. Mode itself is left unchanged.
            Dirty = False

            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Any exception during the build or the save is shown as its own message and reported
            ' as a failed save.
            _IComplicatedMasterFile_DisplayMessage(ex.Message)
            Return False
        End Try
    End Function

    
    ''' <summary>
    ''' Checks the fields in this order: code, name, abbreviation, then the numeric code. The first
    ''' failure shows a message, focuses that field and returns False. The msg argument is never
    ''' assigned.
    ''' </summary>
    Private Function _IComplicatedMasterFile_Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Runs the Validating handlers of the child controls before their Text values are read
        ' below.
        Me.ValidateChildren()
        Try
            If txtCode.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If

            If qtxtName.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Name is required")
                qtxtName.Focus()
                Return False
            End If

            If qtxtAbbr.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Abbr is required")
                qtxtAbbr.Focus()
                Return False
            End If

            ' CInt throws on non-numeric text such as "1A"; the Catch below then shows the range
            ' message and returns False. A numeric value under 10, e.g. "5", gets the same message.
            If CInt(txtCode.Text) < 10 Then
                ' A code that passes the range check, such as "25", continues to Return True.
                _IComplicatedMasterFile_DisplayMessage("Code value should be from 10 to 99")
                txtCode.Focus()
                Return False
            End If

            Return True
        Catch
            ' Any exception in the checks above, most often CInt failing on non-numeric code text,
            ' is reported as the range message.
            _IComplicatedMasterFile_DisplayMessage("Code value should be from 10 to 99")
            txtCode.Focus()
            Return False
        End Try
    End Function
 
End Class
