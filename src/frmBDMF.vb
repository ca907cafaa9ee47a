' Windows Forms editor for one board-dates master file record, keyed by district and a code that
' VerifyData treats as a two-digit fiscal year. Its dates are shown as a ten-row, five-column
' grid. On load the form either shows a blank grid (add without preload) or asks the server for
' the record selected in the main form's grid, parses the reply into an M_BOARD_DATES and copies
' its flat date array into the grid, slot row*5+column. Cell edits are normalized and compared
' against the loaded record to set Dirty, which the closing prompt and the status strip read. Save
' verifies the grid, flattens it back in the same slot order, serializes the record and sends it
' as an add, update or delete; the delete button chooses delete through a flag. The form mode
' decides which commands and fields are enabled.
Imports System.Windows
Imports QSSSystem.ConstantsAndStructures
Imports QSSSystem.Databases.PERPAY
Imports QSSSystem.GUI.Controls
Imports QSSSystem.QSSNetBase


Partial Public Class frmBDMF : Inherits System.Windows.Forms.Form : Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Record descriptor handed in through MasterFile; its SecurityID becomes the MFID of every
    ''' server call and, padded to four characters, the ID sent with each save.
    ''' </summary>
    Private _MasterFile As CMasterfile

    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; until then it is Nothing, which the Dirty setter
    ''' checks before touching the DirtyPanel item.
    ''' </summary>
    Private _SSManager As QSSSystem.QSSNetBase.QSSStatusStripManager
    Private _Mode As QSSEnumerations.DATA_FORM_MODE

    ''' <summary>
    ''' Shared by every instance of the form; in this class only HandleTimeout writes it, clearing
    ''' it when a server timeout is signalled.
    ''' </summary>
    Private Shared _IsProcessing As Boolean

    Private Shared _SearchSocket As QSSSystem.QSSNetBase.QSSSocketProxy

    ''' <summary>
    ''' Raised while LoadSiblings and Setdata fill controls and lowered in their Finally blocks.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load shows ten empty grid rows instead of fetching the record
    ''' selected in the main form.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer 'Initial Selected Row from the main window
    ''' <summary>
    ''' The record on screen. Its MbdBoardDate array is flat: grid row r, column c lives at index
    ''' r*5+c, so row 2, column 3 is slot 13. Fetches and add-mode saves replace it with a new
    ''' instance; an update save writes into the instance loaded by GetComplicatedMasterFileRecord,
    ''' so fields the form never edits keep their loaded values.
    ''' </summary>
    Private _BoardDates As M_BOARD_DATES = New M_BOARD_DATES
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Backs cboSiblings; rebuilt on each LoadSiblings call.
    ''' </summary>
    Private _Siblings As DataTable

    ''' <summary>
    ''' Backs qgDates. BuildDT gives it the five columns Col1 to Col5 that LoadBlankGrid, Setdata
    ''' and the cell handlers refer to by name.
    ''' </summary>
    Private _Dates As DataTable = New DataTable("_Dates")

    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Raised only for the span of a delete click, so that SaveData sends a delete instead of an
    ''' add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Unsaved-change flag. Setting it in mode NONE always stores False, so a read-only form never
    ''' prompts on close; each set also shows or clears an asterisk in the DirtyPanel of the upper
    ''' status strip once that strip exists. Errors while updating the panel are swallowed.
    ''' </summary>
    Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                If Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                    value = False
                End If

                _Dirty = value
                If _SSManager IsNot Nothing AndAlso _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Private _Dirty As Boolean
    ''' <summary>
    ''' Caption text: MasterFile builds it, SetUpStatusStrips puts it in the form caption, and the
    ''' close prompt uses it as the message-box title.
    ''' </summary>
    Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    Private _MyTitle As String


    ''' <summary>
    ''' Setting the descriptor also builds Title as the trimmed description followed by the trimmed
    ''' SecurityID in parentheses, e.g. "Dates (AB12)"; when SecurityID is Nothing the title is left
    ''' unchanged.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value

            If value.SecurityID IsNot Nothing Then
                Me.Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decides load behaviour, which commands EnableDisableFields enables, whether Dirty can be set
    ''' and whether SaveData adds or updates. Load reads it, so the caller sets it before the form
    ''' is shown.
    ''' </summary>
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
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

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Asks before discarding changes only when the form is dirty in add or update mode; answering
    ''' No cancels the close. Settings are saved on every closing attempt, including one that was
    ''' just cancelled.
    ''' </summary>
    Private Sub frmBDMF_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.Dirty Then
            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD OrElse Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", vbYesNo, Me._MyTitle) = vbNo Then
                    e.Cancel = True
                End If
            End If
        End If
        Me.SaveSettings()
    End Sub


    ''' <summary>
    ''' Order matters: status strips exist before anything sets Dirty, and BuildDT must add the grid
    ''' columns before LoadBlankGrid or the record fetch add rows. EnableDisableFields runs last so
    ''' the current mode decides command states; the fetch path also calls it itself.
    ''' </summary>
    Private Sub frmBDMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadSettings()
        Me.SetUpStatusStrips()
        Me.SetupIcons()

        BuildDT()

        If Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD AndAlso Me.ModeAddNoPreload Then
            LoadBlankGrid()
        Else
            Me.GetComplicatedMasterFileRecord()
        End If

        Me.EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Ten rows of five blank strings give the fifty cells that SaveData flattens into slots 0 to
    ''' 49; blank cells read as empty in VerifyData, so untouched rows count as finished.
    ''' </summary>
    Private Sub LoadBlankGrid()

        For i As Integer = 0 To 9
            Dim r As DataRow = Me._Dates.NewRow
            r("Col1") = ""
            r("Col2") = ""
            r("Col3") = ""
            r("Col4") = ""
            r("Col5") = ""
            Me._Dates.Rows.Add(r)
        Next
        Me.qgDates.DataSource = Me._Dates

    End Sub

    ''' <summary>
    ''' Columns added by name alone hold strings. A second call would throw on duplicate column
    ''' names, so it runs once per form, from Load. The returned string is always empty.
    ''' </summary>
    Private Function BuildDT() As String

        With Me._Dates
            .Columns.Add("Col1")
            .Columns.Add("Col2")
            .Columns.Add("Col3")
            .Columns.Add("Col4")
            .Columns.Add("Col5")
        End With

        Return ""

    End Function

    ''' <summary>
    ''' A wait cursor doubles as a busy flag: a second click while a save is running returns at
    ''' once. The status message is cleared first so only this save's result shows, and Finally
    ''' restores the cursor on every path.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If

        Try

            Me.Cursor = Cursors.WaitCursor
            If Mode <> QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                Me.DisplayMessage("")
                Me.SaveData()
            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Same busy-cursor guard as Save; Close raises FormClosing, which may prompt and cancel.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            Me.Close()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Same busy-cursor guard; ClearScreen decides which controls are emptied.
    ''' </summary>
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, tsbClear.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            Me.ClearScreen()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Deletion reuses SaveData with _boofromDelete raised, so the record must still pass
    ''' VerifyData and is rebuilt from the screen before the delete option is sent. SaveData catches
    ''' its own exceptions, so the flag is lowered again on every path through it.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click, tsbDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True

            Me.SaveData()

            _boofromDelete = False
        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click

    End Sub

    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click

    End Sub

    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click

    End Sub

    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click

    End Sub

    ''' <summary>
    ''' Prints an image of the form through the shared form printer, behind the same busy-cursor
    ''' guard.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            QSSSystem.QSSNetBase.QSSFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Failures to store form settings are ignored so closing is never blocked by them.
    ''' </summary>
    Private Sub SaveSettings()

        Try

            QSSSystem.QSSNetBase.SaveCustomSettings.SaveFormSettings(Me, "")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Failures to restore settings are ignored so the form still opens.
    ''' </summary>
    Private Sub LoadSettings()

        Try
            QSSSystem.QSSNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns boxed True only after the server accepts the record; False when the mode is NONE,
    ''' verification fails, an add hits an existing code, SaveRecord refuses, or anything throws
    ''' (then the exception text is shown). The steps run in order: verify, duplicate check, fill
    ''' _BoardDates from the grid, choose the server option, serialize and send.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save

        Dim eOption As GlobalServerCalls.MFOption

        Try

            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                Return False
            End If

            Dim strVerifyError As String = ""
            If Not VerifyData(strVerifyError) Then
                Return False
            End If

            ' Only adds check for duplicates, using the code typed in txtCode.
            If Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD AndAlso Me.DoesRecordExist Then
                Me.DisplayMessage(Trim(txtCode.Text) & " already exists")
                Me.txtCode.Focus()
                Return False
            ElseIf Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                ' Force a new record if we are adding - we want everything blank
                _BoardDates = Nothing
                _BoardDates = New M_BOARD_DATES
                ' Allocates 51 slots (0 to 50); the ten-by-five grid fills 0 to 49.
                _BoardDates.MbdBoardDate = New Date(50) {}
            End If

            With _BoardDates

                ' District always comes from the logged-in user and the code from txtCode,
                ' whatever was loaded.
                .MbdDiNo = QSSClass.UserDiNo
                .MbdYrNo = Me.txtCode.Text

                ' Each cell that IsDate accepts is stored; blank or unparsable cells become
                ' Date.MinValue, which Setdata and the dirty check later read as empty. For row 3,
                ' column 4 the slot is 3*5+4 = 19.
                For i As Integer = 0 To qgDates.RowCount - 1

                    If IsDate(qgDates(0, i).Value.ToString()) Then
                        .MbdBoardDate(i * 5 + 0) = CDate(qgDates(0, i).Value.ToString())
                    Else
                        .MbdBoardDate(i * 5 + 0) = Date.MinValue
                    End If


                    If IsDate(qgDates(1, i).Value.ToString()) Then
                        .MbdBoardDate(i * 5 + 1) = CDate(qgDates(1, i).Value.ToString())
                    Else
                        .MbdBoardDate(i * 5 + 1) = Date.MinValue
                    End If

                    If IsDate(qgDates(2, i).Value.ToString()) Then
                        .MbdBoardDate(i * 5 + 2) = CDate(qgDates(2, i).Value.ToString())
                    Else
                        .MbdBoardDate(i * 5 + 2) = Date.MinValue
                    End If

                    If IsDate(qgDates(3, i).Value.ToString()) Then
                        .MbdBoardDate(i * 5 + 3) = CDate(qgDates(3, i).Value.ToString())
                    Else
                        .MbdBoardDate(i * 5 + 3) = Date.MinValue
                    End If

                    If IsDate(qgDates(4, i).Value.ToString()) Then
                        .MbdBoardDate(i * 5 + 4) = CDate(qgDates(4, i).Value.ToString())
                    Else
                        .MbdBoardDate(i * 5 + 4) = Date.MinValue
                    End If
                Next
            End With

            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                eOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                eOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' The delete flag overrides the mode-based choice.
            If _boofromDelete Then
                eOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            ' Keys are normalised: district "5" becomes "05", fiscal year "4" becomes "04", a
            ' three-character SecurityID gains one trailing space. MFKey is the padded district
            ' plus the trimmed code, e.g. "05" & "24" = "0524", the same shape
            ' GetComplicatedMasterFileRecord and DoesRecordExist build.
            Dim oComplexMasterFileData As New ComplexMasterFileData With {.mstrmasterfileID = Me._MasterFile.SecurityID.PadRight(4, " "c), _
                                                                          .mstrDistrict = QSSClass.UserDiNo.PadLeft(2, "0"c), _
                                                                          .mstrFY = QSSClass.UserYear.PadLeft(2, "0"c), _
                                                                          .code = Trim(Me.txtCode.Text) _
                                                                         }

            oComplexMasterFileData.MFKey = oComplexMasterFileData.mstrDistrict & Trim(Me.txtCode.Text)
            ' Serialized for the server data type reported by the socket proxy, the same type used
            ' to size and parse replies.
            oComplexMasterFileData.mstrRecordToSave = Me._BoardDates.AsString(_MySocketProxy.ServerDataType)

            ' SaveRecord also receives this form; on refusal nothing is shown here and Dirty stays
            ' set.
            If oComplexMasterFileData.SaveRecord(eOption, MasterFile, Me) = False Then
                Return False
            End If

            ' Mode is tested before the delete flag; EnableDisableFields disables the delete
            ' commands in add mode.
            If Mode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' Cleared only on success, so a failed save still prompts on close.
            Dirty = False

            Return True
        Catch ex As Exception
            Me.DisplayMessage("Save failed: " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' ValidateChildren first makes the child controls run their validation so pending input is in
    ''' place before the checks. Rules: code non-empty and at least two characters, first cell a
    ''' date, every filled cell inside the fiscal year given by the code, and filled cells
    ''' contiguous in reading order. Problems are shown on the status strip and focus moves to the
    ''' offending control.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        Me.ValidateChildren()

        Try

            If txtCode.Text.Length = 0 Then
                Me.DisplayMessage("Code is required")
                Me.txtCode.Focus()
                Return False
            End If

            If Me.txtCode.TextLength < 2 Then
                Me.DisplayMessage("Please enter a 2-digit Fiscal Year")
                Me.txtCode.Focus()
                Return False
            End If

            With Me.qgDates

                ' Item(0,0) is the top-left cell, so a blank first date fails before the loop.
                If Not IsDate(.Item(0, 0).Value.ToString()) Then
                    Me.DisplayMessage("The first Board date is required")
                    .Focus()
                    Return False
                End If

                ' Once any blank cell is seen the flag stays True for the rest of the scan, across
                ' rows. With row 0 filled in columns 0 to 2 and blank at 3, a date at row 0 column
                ' 4 or at row 1 column 0 fails with the serial-order message; trailing blanks
                ' pass.
                Dim bRowFinished As Boolean = False

                For iRow As Integer = 0 To .RowCount - 1

                    For iCol As Integer = 0 To 4
                        ' The fiscal-year test runs before the serial test, and CDate on a
                        ' non-date cell throws into the outer Catch, which returns False with no
                        ' message; the cell-end-edit handler normally blanks such text first.
                        If .Item(iCol, iRow).Value.ToString() = "" Then
                            bRowFinished = True
                        Else

                            ' Make Date Check
                            If Not IsDateInFiscalYear(Me.txtCode.Text, CDate(.Item(iCol, iRow).Value.ToString())) Then
                                Me.DisplayMessage("Date must be in the Fiscal Year")
                                .CurrentCell = qgDates(iCol, iRow)
                                .Focus()
                                Return False
                            End If

                            If bRowFinished Then
                                Me.DisplayMessage("Please select the dates serially")
                                .Focus()
                                Return False
                            End If
                        End If
                    Next
                Next
            End With

        Catch ex As Exception
            Return False
        End Try


        Return True

    End Function


    ''' <summary>
    ''' Walks only the form's direct child controls, matching by runtime type name, so controls
    ''' inside containers are untouched. Text boxes are emptied except txtFY; combos try "", then "
    ''' ", then "0" until SelectedValue is no longer Nothing, each attempt in its own Try so a
    ''' rejected value does not stop the rest; check boxes are unchecked.
    ''' </summary>
    Private Sub ClearScreen()

        Try
            For Each ControlName As Control In Me.Controls

                Select Case TypeName(ControlName)
                    Case "QSSTextBox"
                        If ControlName.Name = "txtFY" Then
                            ' Do not clear Fiscal Year Textbox 
                        Else
                            ControlName.Text = ""
                        End If
                    Case "QSSComboBox"
                        With DirectCast(ControlName, QSSComboBox)
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception

                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception

                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End With
                    Case "QSSCheckBox"
                        DirectCast(ControlName, QSSCheckBox).Checked = False
                End Select
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets commands from Mode. Add hides the audit label, disables delete and navigation and
    ''' unlocks the code; update locks the code, which is part of the record key, disables Clear and
    ''' enables navigation unless the main form's current row is first or last. NONE disables Save,
    ''' Delete and Clear and then every direct child control except tool and menu strips. Other
    ''' modes change nothing.
    ''' </summary>
    Private Sub EnableDisableFields()

        Try
            Select Case Mode
                Case QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD
                    Me.tslAudit.Visible = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False
                    Me.mnuFirst.Enabled = False
                    Me.tsbFirst.Enabled = False
                    Me.mnuPrevious.Enabled = False
                    Me.tsbPrevious.Enabled = False
                    Me.mnuNext.Enabled = False
                    Me.tsbNext.Enabled = False
                    Me.mnuLast.Enabled = False
                    Me.tsbLast.Enabled = False
                    Me.mnuClear.Enabled = True
                    Me.tsbClear.Enabled = True
                    Me.txtCode.Enabled = True
                Case QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_UPDATE

                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False

                    Me.mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not _mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not _mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not _mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not _mainForm.OnLastRow()

                    Me.txtCode.Enabled = False

                Case QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE

                    Me.mnuSave.Enabled = False
                    Me.tsbSave.Enabled = False

                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False

                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False

                    Me.mnuFirst.Enabled = Not _mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not _mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not _mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not _mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not _mainForm.OnLastRow()

                    ' ToolStrip and MenuStrip are kept so navigation and Exit remain usable;
                    ' StatusStrip derives from ToolStrip and is kept too. The menu and toolbar
                    ' items set above are strip items, not controls, so this loop does not reach
                    ' them.
                    For Each scontrol As Control In Me.Controls
                        If TypeOf scontrol Is ToolStrip OrElse TypeOf scontrol Is MenuStrip Then
                        Else
                            scontrol.Enabled = False
                        End If
                    Next
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode text on the status strip, swallowing errors if the strip is missing, and
    ''' clears Dirty when switching to NONE; it does not change Mode itself.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As QSSEnumerations.DATA_FORM_MODE)

        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try



        If datamode = QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
            Me.Dirty = False
        End If
    End Sub

    ''' <summary>
    ''' Creates _SSManager, so it runs before any Dirty change can be shown. The caption combines
    ''' the title with the user's district number and the district name.
    ''' </summary>
    Private Sub SetUpStatusStrips()

        _SSManager = New QSSSystem.QSSNetBase.QSSStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSStatusStripMode.SSS_MODE_GLOBAL, Me.Mode)
        Me.ssStatus.BringToFront()
        QSSSystem.QSSNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, QSSClass.UserDiNo & " - " & CurrentDistRecord.Name, "QSS/OASIS")

    End Sub

    ''' <summary>
    ''' Menu items and toolbar buttons share the same icon names; the tooltips advertise the
    ''' keyboard shortcuts.
    ''' </summary>
    Private Sub SetupIcons()

        Me.Icon = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoQSSPERSONNEL24")
        Me.mnuSave.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"
        Me.mnuExit.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.mnuClear.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.mnuDelete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.mnuFirst.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.mnuNext.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.mnuPrevious.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.mnuLast.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.mnuPrintScreen.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    ''' <summary>
    ''' Builds "id-date-time": the trimmed ID, the date through getMMDDYYYYDateFromDate, and the
    ''' time left-padded with zeros to eight digits before formatting, so 93015 becomes "00093015".
    ''' Any failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String

        Dim AuditInfo As String = ""

        Try

            AuditInfo = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try

        Return AuditInfo

    End Function

    ''' <summary>
    ''' Status messages go to tslStatus; calls made before it exists are ignored.
    ''' </summary>
    Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

        Try
            If Me.tslStatus Is Nothing Then
                Return
            End If

            Me.tslStatus.Text = pstrMessage

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Discards the current record and grid rows, asks the server for the record selected in the
    ''' main form, and on reply "03" parses it into a new _BoardDates before Setdata refills the
    ''' grid. Any other reply shows a message and leaves the grid with no rows. It ends by
    ''' re-applying command states.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        Dim strReply As String
        Dim oRecCall As GlobalServerCalls.RecordCall

        Try
            oRecCall = New GlobalServerCalls.RecordCall

            _BoardDates = Nothing
            _BoardDates = New M_BOARD_DATES

            Try
                Me._Dates.Rows.Clear()
            Catch ex As Exception

            End Try

            With oRecCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear

                ' The key comes from the last column of the main grid's current row; only when
                ' that cell is Nothing is it rebuilt from the padded district and txtCode, e.g.
                ' "05" & "24".
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = QSSClass.UserDiNo.PadLeft(2, "0"c) & Trim(txtCode.Text)
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' The reply is a status code; the record text itself is read afterwards from
            ' GlobalServerCalls._LastMFRecord.
            strReply = GlobalServerCalls.CallForMasterfileRecord(oRecCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case strReply
                Case "03"

                    Try
                        ' There is a value received.
                        _BoardDates = Nothing
                        _BoardDates = New M_BOARD_DATES

                        ' Only the first GetSize characters of the reply are parsed as the record.
                        ' If parsing fails, _BoardDates keeps the fresh empty instance made just
                        ' above, whose MbdDiNo is Nothing, so Setdata is skipped.
                        _BoardDates = _BoardDates.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_BOARD_DATES.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        Me.DisplayMessage("Unable to read the board dates: " & ex.Message)
                    End Try

                ' Both non-"03" branches show the same text.
                Case "04"  ' Can not find record
                    Me.DisplayMessage("Server did not respond")
                Case Else
                    Me.DisplayMessage("Server did not respond")

            End Select

            If Not IsNothing(_BoardDates.MbdDiNo) Then
                Me.Setdata(Nothing)
            End If

        Catch ex As Exception


        End Try

        ' Runs on every path, including after a swallowed exception.
        Me.EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Looks up the padded district plus txtCode for the user's fiscal year and returns True only
    ''' when a reply of "03" parses into a record whose MbdYrNo is set. Other replies, parse errors
    ''' and exceptions all yield False, so an add then goes on to SaveRecord.
    ''' </summary>
    Public Function DoesRecordExist() As Boolean
        Dim strReply As String
        Dim oRecCall As GlobalServerCalls.RecordCall

        Dim rec As M_BOARD_DATES

        Try
            oRecCall = New GlobalServerCalls.RecordCall

            rec = New M_BOARD_DATES

            With oRecCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear
                .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo.PadLeft(2, "0"c) & Trim(txtCode.Text)
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            strReply = GlobalServerCalls.CallForMasterfileRecord(oRecCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strReply
                Case "03"
                    Try
                        ' There is a value received.

                        rec = New M_BOARD_DATES

                        rec = rec.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_BOARD_DATES.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception

                    End Try
            End Select

            If Not IsNothing(rec.MbdYrNo) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Fills cboSiblings with eleven two-digit years, five before to five after the user's fiscal
    ''' year expanded by getFullYear: if that gives 2024, the keys run "19" to "29", Mid taking the
    ''' third and fourth digits. It then selects the value in the main grid's first column for the
    ''' current row, ignoring failure when that value is missing or not listed.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Try

            _FormLoading = True
            Me._Siblings = New DataTable
            Dim dt As DataTable = _Siblings

            With dt
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For i As Integer = (CInt(modGlobal.getFullYear(QSSClass.UserYear)) - 5) To (CInt(modGlobal.getFullYear(QSSClass.UserYear)) + 5)
                    Dim dr As DataRow
                    dr = .NewRow
                    dr.Item("Key") = Mid(i.ToString, 3, 2) ' Since Opening Fiscal Year screen does not show 
                    dr.Item("Description") = Mid(i.ToString, 3, 2) ' century in that screen, the drop does not 
                    .Rows.Add(dr)                                  ' too in this screen
                Next
            End With

            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception

                End Try
            End With

        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord


    End Sub

    ''' <summary>
    ''' Rebuilds the grid from _BoardDates. Rows are appended, so _Dates must already be empty, as
    ''' GetComplicatedMasterFileRecord leaves it. In add mode txtCode keeps what the user typed.
    ''' Each of slots 0 to 49 is turned into text by ConvertValueToDate; a Date.MinValue slot gives
    ''' "1/1/0001" under an M/d/yyyy short-date culture and shows as blank. Dirty is reset in
    ''' Finally because assigning txtCode.Text fires TextChanged, which sets it.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata

        Try

            _FormLoading = True

            With _BoardDates

                If Me.Mode <> QSSEnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                    txtCode.Text = .MbdYrNo
                End If

                For a As Integer = 0 To 9

                    Dim r As DataRow = Me._Dates.NewRow
                    Dim sDateTemp As String

                    ' Example: slot (2*5)+0 = 10 feeds Col1 of the third row.
                    sDateTemp = ConvertValueToDate(.MbdBoardDate((a * 5) + 0).ToString)
                    If sDateTemp <> "1/1/0001" Then
                        r("Col1") = getMMDDYYYYDateFromDate(CDate(sDateTemp))
                    Else
                        r("Col1") = ""
                    End If


                    sDateTemp = ConvertValueToDate(.MbdBoardDate((a * 5) + 1).ToString)
                    If sDateTemp <> "1/1/0001" Then
                        r("Col2") = getMMDDYYYYDateFromDate(CDate(sDateTemp))
                    Else
                        r("Col2") = ""
                    End If


                    sDateTemp = ConvertValueToDate(.MbdBoardDate((a * 5) + 2).ToString)
                    If sDateTemp <> "1/1/0001" Then
                        r("Col3") = getMMDDYYYYDateFromDate(CDate(sDateTemp))
                    Else
                        r("Col3") = ""
                    End If

                    sDateTemp = ConvertValueToDate(.MbdBoardDate((a * 5) + 3).ToString)
                    If sDateTemp <> "1/1/0001" Then
                        r("Col4") = getMMDDYYYYDateFromDate(CDate(sDateTemp))
                    Else
                        r("Col4") = ""
                    End If

                    sDateTemp = ConvertValueToDate(.MbdBoardDate((a * 5) + 4).ToString)
                    If sDateTemp <> "1/1/0001" Then
                        r("Col5") = getMMDDYYYYDateFromDate(CDate(sDateTemp))
                    Else
                        r("Col5") = ""
                    End If

                    Me._Dates.Rows.Add(r)
                Next

                Me.qgDates.DataSource = Me._Dates

                ' The audit label shows the record's audit ID, date and time.
                Me.tslAudit.Text = CreateAuditInfo(.MbdAuditId, .MbdAuditDate, .MbdAuditTime)
            End With

        Catch ex As Exception

        Finally

            Me.Dirty = False
            _FormLoading = False
        End Try


    End Sub

    ''' <summary>
    ''' Timeout callback: unhooks itself from _SCB.NotifyServerTimeout, ignoring any failure, then
    ''' clears the shared _IsProcessing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try

            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Catch ex As Exception

        End Try

        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Any text change marks the form dirty, including programmatic ones from Setdata (reset there
    ''' afterwards) and ClearScreen.
    ''' </summary>
    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged

        Me.Dirty = True

    End Sub


    ''' <summary>
    ''' Joins the text of those controls txtCode1 to txtCode5 present among the form's direct
    ''' children, each right-padded with spaces to four characters: "AB" and "C" give "AB  C   ".
    ''' Missing controls add nothing, and text longer than four characters is kept whole.
    ''' </summary>
    Private Function GetCurrentCode() As String

        Dim strTempCode As String = ""
        Dim strC As String

        For i As Integer = 1 To 5
            strC = "txtCode" & i.ToString
            If Me.Controls.ContainsKey(strC) Then
                With CType(Me.Controls(strC), QSSTextBox)
                    strTempCode = strTempCode & .Text.PadRight(4, CChar(" "))
                End With
            End If
        Next

        Return strTempCode

    End Function


    ''' <summary>
    ''' Normalizes a just-edited date cell; the five column cases are identical. A non-empty value
    ''' goes through ConvertValueToDate and is rewritten by getMMDDYYYYDateFromDate, or blanked when
    ''' it converts to "" or any step throws. "031524" becomes March 15 of the year getFullYear
    ''' gives for "24"; "0315" (four characters) is blanked. An empty cell is left alone because VB
    ''' compares a string with Nothing as with "".
    ''' </summary>
    Private Sub qgDates_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles qgDates.CellEndEdit

        Dim rowIndex As Integer = e.RowIndex
        Dim colIndex As Integer = e.ColumnIndex
        Dim cell As DataGridViewCell = qgDates.Rows(rowIndex).Cells(colIndex)

        Try

            Select Case cell.OwningColumn.Name
                Case "Col1"
                    Try
                        Dim strDate As String = CStr(Me.qgDates.Rows(e.RowIndex).Cells(Me.qgDates.Columns(e.ColumnIndex).Index).Value)
                        If strDate <> Nothing Then
                            strDate = ConvertValueToDate(strDate)
                            If strDate.Trim <> "" Then
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, getMMDDYYYYDateFromDate(CDate(strDate)))
                            Else
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End If
                        End If
                    Catch ex As Exception
                        Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Case "Col2"
                    Try
                        Dim strDate As String = CStr(Me.qgDates.Rows(e.RowIndex).Cells(Me.qgDates.Columns(e.ColumnIndex).Index).Value)
                        If strDate <> Nothing Then
                            strDate = ConvertValueToDate(strDate)
                            If strDate.Trim <> "" Then
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, getMMDDYYYYDateFromDate(CDate(strDate)))
                            Else
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End If
                        End If
                    Catch ex As Exception
                        Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Case "Col3"
                    Try
                        Dim strDate As String = CStr(Me.qgDates.Rows(e.RowIndex).Cells(Me.qgDates.Columns(e.ColumnIndex).Index).Value)
                        If strDate <> Nothing Then
                            strDate = ConvertValueToDate(strDate)
                            If strDate.Trim <> "" Then
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, getMMDDYYYYDateFromDate(CDate(strDate)))
                            Else
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End If
                        End If
                    Catch ex As Exception
                        Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Case "Col4"
                    Try
                        Dim strDate As String = CStr(Me.qgDates.Rows(e.RowIndex).Cells(Me.qgDates.Columns(e.ColumnIndex).Index).Value)
                        If strDate <> Nothing Then
                            strDate = ConvertValueToDate(strDate)
                            If strDate.Trim <> "" Then
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, getMMDDYYYYDateFromDate(CDate(strDate)))
                            Else
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End If
                        End If
                    Catch ex As Exception
                        Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Case "Col5"
                    Try
                        Dim strDate As String = CStr(Me.qgDates.Rows(e.RowIndex).Cells(Me.qgDates.Columns(e.ColumnIndex).Index).Value)
                        If strDate <> Nothing Then
                            strDate = ConvertValueToDate(strDate)
                            If strDate.Trim <> "" Then
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, getMMDDYYYYDateFromDate(CDate(strDate)))
                            Else
                                Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End If
                        End If
                    Catch ex As Exception
                        Me.qgDates.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try
                Case Else

            End Select

            ' Commits the rewritten value; errors here are ignored.
            Me.qgDates.EndEdit()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Marks the form dirty when the current cell's value differs, after trimming, from the stored
    ''' date at slot 5*row+col; row 1, column 2 compares with slot 7. It exits early once the form
    ''' is already dirty or the cell has no value.
    ''' </summary>
    Private Sub qgDates_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles qgDates.CurrentCellDirtyStateChanged

        With Me.qgDates

            If .CurrentCell.Value Is Nothing OrElse Me.Dirty Then
                Exit Sub
            End If

            Dim cell As DataGridViewCell = .CurrentCell
            Dim row As Integer = .CurrentCell.RowIndex
            Dim col As Integer = .CurrentCell.ColumnIndex
            Dim strCellValue As String = .CurrentCell.Value.ToString

            Dim strOldValue As String = ""
            Dim iIndex As Integer

            iIndex = (5 * row) + col

            ' A new year (no record read) holds no dates yet: its old value stays blank.
            If Me._BoardDates.MbdBoardDate IsNot Nothing Then strOldValue = ConvertValueToDate(Me._BoardDates.MbdBoardDate(iIndex).ToString)

            ' ConvertValueToDate turns a Date.MinValue slot into "1/1/0001" under an M/d/yyyy
            ' culture, so it is compared as blank.
            If strOldValue = "1/1/0001" Then
                strOldValue = ""
            End If

            If Trim(strOldValue) <> Trim(strCellValue) Then
                Me.Dirty = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Accepts three shapes and returns the current culture's short date text, or "" for anything
    ''' else or any invalid value. Text with "/" is parsed by IsDate and CDate; six characters are
    ''' read as MMDDYY with the year expanded by getFullYear; eight as MMDDYYYY, so "12252023" gives
    ''' December 25, 2023 while "02302024" fails on day 30 and returns "".
    ''' </summary>
    Private Function ConvertValueToDate(ByVal pString As String) As String

        ' A slash takes priority over length, so "3/5/24" is parsed as text rather than by
        ' position, and "2024-03-15" (no slash, ten characters) returns "".
        If InStr(pString, "/") > 0 Then
            Try
                If IsDate(pString) Then
                    Return CDate(pString).ToString("d")
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return ""
            End Try
        ElseIf pString.Length = 6 Then
            Dim dDate As Date = Date.MinValue
            Try
                ' Substrings are month (0-1), day (2-3) and two-digit year (4-5); non-digits make
                ' CInt throw, which returns "".
                dDate = New Date(CInt(modGlobal.getFullYear(pString.Substring(4, 2))), CInt(pString.Substring(0, 2)), CInt(pString.Substring(2, 2)))
            Catch ex As Exception
                Return ""
            End Try
            Return dDate.ToString("d")
        ElseIf pString.Length = 8 Then
            Dim dDate As Date = Date.MinValue
            Try
                dDate = New Date(CInt(pString.Substring(4, 4)), CInt(pString.Substring(0, 2)), CInt(pString.Substring(2, 2)))
            Catch ex As Exception
                Return ""
            End Try
            Return dDate.ToString("d")
        End If
        Return ""
    End Function

End Class
