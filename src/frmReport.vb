' Collects report parameters (fiscal year, up to two custom list choices, a sort choice and a
' title) and submits them to the server through GlobalServerCalls.SendReport. The caller sets MFID
' and MasterFileName and may set FY, UseSortOption, CustomList1, CustomList2 and LinkCustom1to2
' before the form is shown. Those setters reveal the matching controls and raise the _Use flags
' that decide which pieces go into the parameter string. The toolbar buttons and menu items all
' route to RespondToToolBar, which builds and sends that string and reports result codes "03" and
' "04". The window position is restored from settings on load, clamped to the working area, and
' saved on close.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Partial Friend Class frmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Action codes passed to RespondToToolBar by the toolbar and menu handlers.
    ''' </summary>
    Private Const COOL_PROCESS As Short = 0
    Private Const COOL_CANCEL As Short = 1

    ''' <summary>
    ''' Passed as the first argument of SendReport; _MasterFileName is used only in the window
    ''' caption.
    ''' </summary>
    Private _MFID As String
    Private _MasterFileName As String

    Private _FY As String

    ''' <summary>
    ''' Set only by the property setters; each flag decides whether its field is appended to the
    ''' string sent to the server.
    ''' </summary>
    Private _UseSortOption As Boolean
    Private _UseFY As Boolean
    Private _UseCustomOption1 As Boolean
    Private _UseCustomOption2 As Boolean

    ''' <summary>
    ''' When set, choosing an entry in list 1 selects the list 2 entry matched by the substring of
    ''' list 1's text that starts at _KeyStart1to2 (1-based, as Mid uses) and runs for _KeyLen1to2
    ''' characters.
    ''' </summary>
    Private _LinkCustom1to2 As Boolean
    Private _KeyStart1to2 As Integer
    Private _KeyLen1to2 As Integer


    ''' <summary>
    ''' Created in Load; DisplayStatus quietly does nothing until then.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    Public Sub DisplayStatus(msg As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(msg)
        End If
    End Sub

    ''' <summary>
    ''' Enables the status strips in navigating mode, then hides the data-access-mode panel, which
    ''' means nothing on a report dialog.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True,
                                     TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.AllForms, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Navigating)
        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Public Property MFID As String
        Get
            Return _MFID
        End Get
        Set(value As String)
            _MFID = value
        End Set
    End Property

    Public Property MasterFileName As String
        Get
            Return _MasterFileName
        End Get
        Set(value As String)
            _MasterFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Also stores the fallback value that RespondToToolBar uses when the text box content formats
    ''' to blank.
    ''' </summary>
    Public WriteOnly Property FY As String
        Set(value As String)
            _UseFY = True
            _FY = value
            qtbFY.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the sort label and dropdown together with the flag.
    ''' </summary>
    Public Property UseSortOption As Boolean
        Get
            Return _UseSortOption
        End Get
        Set(value As Boolean)
            _UseSortOption = value
            qlSortOption.Visible = value
            qddSortOption.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Each string is a fixed-layout record. With Section2Start = 6, "AB   Widget  " displays as
    ''' "AB Widget" (the first five columns are end-trimmed, then one space, then the trimmed rest).
    ''' With KeyStart = 1 and KeyLen = 2, its tag is "AB".
    ''' </summary>
    Default Friend WriteOnly Property CustomList1(Caption As String, KeyStart As Integer, KeyLen As Integer, Optional Section2Start As Int32 = 0) As String()
        Set(value As String())
            _UseCustomOption1 = True
            qddCustomList1.Visible = True
            qlCustomList1.Text = Caption
            qlCustomList1.Visible = True
            qddCustomList1.Clear()
            ' Blank first entry whose text and tag are KeyLen spaces, so "no choice" still has a
            ' key of the right width.
            Dim li As New TELTANORListItem(Space(KeyLen), Space(KeyLen))
            qddCustomList1.AddItem(li)
            Dim x, y As String
            x = "" : y = ""
            For i As Int32 = 0 To value.Length - 1
                If Section2Start > 0 Then
                    x = Mid(value(i), 1, Section2Start - 1).TrimEnd & " "
                    y = Mid(value(i), Section2Start).Trim
                Else
                    x = value(i).TrimEnd
                End If
                'takes advantage of .net trimming
                li = New TELTANORListItem((x & y).TrimEnd, Mid(value(i), KeyStart, KeyLen))
                qddCustomList1.AddItem(li)
            Next
            ' The dropdown is widened to the longest entry plus 20 pixels; it is left unchanged
            ' when the measured length is 0.
            Dim l As Int32 = GetLongestItem(qddCustomList1)
            If l > 0 Then
                qddCustomList1.Width = l + 20
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same as CustomList1, except that the combined text is not end-trimmed, so a record with an
    ''' empty second section keeps its trailing space.
    ''' </summary>
    Friend WriteOnly Property CustomList2(Caption As String, KeyStart As Integer, KeyLen As Integer, Optional Section2Start As Int32 = 0) As String()
        Set(value As String())
            _UseCustomOption2 = True
            qddCustomList2.Visible = True
            qlCustomList2.Text = Caption
            qlCustomList2.Visible = True
            qddCustomList2.Clear()
            Dim li As New TELTANORListItem(Space(KeyLen), Space(KeyLen))
            qddCustomList2.AddItem(li)
            Dim x, y As String
            x = "" : y = ""
            For i As Int32 = 0 To value.Length - 1
                If Section2Start > 0 Then
                    x = Mid(value(i), 1, Section2Start - 1).TrimEnd & " "
                    y = Mid(value(i), Section2Start).Trim
                Else
                    x = value(i).TrimEnd
                End If
                li = New TELTANORListItem(x & y, Mid(value(i), KeyStart, KeyLen))
                qddCustomList2.AddItem(li)
            Next
            Dim l As Int32 = GetLongestItem(qddCustomList2)
            If l > 0 Then
                qddCustomList2.Width = l + 20
            End If
        End Set
    End Property

    ''' <summary>
    ''' KeyStart must be 1 or more before linking is used, because Mid rejects a start of 0.
    ''' </summary>
    Friend WriteOnly Property LinkCustom1to2(Optional KeyStart As Int32 = 0, Optional KeyLen As Int32 = 0) As Boolean
        Set(value As Boolean)
            _LinkCustom1to2 = value
            _KeyStart1to2 = KeyStart
            _KeyLen1to2 = KeyLen
        End Set
    End Property

    Private Sub frmReport_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the caption reflects the current MasterFileName.
        Call SetupFormCaption(Me, "Report for " & Trim(_MasterFileName), "", "")
    End Sub

    Private Sub frmReport_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()

        LoadIcons()
        ' Sort tags are "1" for Code and "2" for Name; Code is preselected, and the blank entry
        ' gives a tag of " ".
        With qddSortOption
            .Clear()
            Dim li As New TELTANORListItem(" ", " ")
            .AddItem(li)
            li = New TELTANORListItem("Code", "1")
            .AddItem(li)
            li = New TELTANORListItem("Name", "2")
            .AddItem(li)
            .SelectedIndex = 1
        End With

        Dim intTop As Integer = SettingValue("GENERAL", "frmReport.TOP", "0")
        Dim intLeft As Integer = SettingValue("GENERAL", "frmReport.LEFT", "0")
        ' Limits come from the working area of the screen containing point (0,0). For example, a
        ' saved top of 5000 with a bottom of 1040 and a form height of 400 is clamped to 640.
        Dim intMaxTop As Integer = Screen.GetWorkingArea(New Point(0, 0)).Bottom - Me.Height
        Dim intMaxLeft As Integer = Screen.GetWorkingArea(New Point(0, 0)).Right - Me.Width
        Dim intMinTop As Integer = Screen.GetWorkingArea(New Point(0, 0)).Top
        Dim intMinLeft As Integer = Screen.GetWorkingArea(New Point(0, 0)).Left
        If intTop < intMinTop Then
            intTop = intMinTop
        ElseIf intTop > intMaxTop Then
            intTop = intMaxTop
        End If
        If intLeft < intMinLeft Then
            intLeft = intMinLeft
        ElseIf intLeft > intMaxLeft Then
            intLeft = intMaxLeft
        End If
        Me.Left = intLeft
        Me.Top = intTop
    End Sub

    ''' <summary>
    ''' Button names must match the strings tested in Toolbar1_ButtonClick, and image keys must
    ''' match the keys added to imgMain.
    ''' </summary>
    Private Sub LoadIcons()
        Me.Icon = GetTELTANORIcon("icoWRITE24")
        With Me.imgMain.Images
            .Add("process", GetTELTANORIcon("icoEXECUTE24").ToBitmap)
            .Add("cancel", GetTELTANORIcon("icoCANCEL24").ToBitmap)
        End With
        Toolbar1.ImageList = Me.imgMain

        With Toolbar1.Items
            'process
            Dim btn As ToolStripButton = .Add("")
            btn.DisplayStyle = ToolStripItemDisplayStyle.Image
            btn.Name = "process"
            btn.ImageKey = "process"
            btn.ToolTipText = "Submit [Ctrl+S]"
            .Add(btn)

            'cancel
            btn = .Add("")
            btn.DisplayStyle = ToolStripItemDisplayStyle.Image
            btn.Name = "cancel"
            btn.ImageKey = "cancel"
            btn.ToolTipText = "Cancel/Close [F12]"
            .Add(btn)
        End With
    End Sub

    Private Sub frmReport_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Position is saved only in the Normal state, so maximized or minimized coordinates are
        ' never stored.
        If WindowState = FormWindowState.Normal Then
            AddSettingsUpdate("GENERAL", "frmReport.TOP", CStr(Me.Top), "Simple Form - Top", True)
            AddSettingsUpdate("GENERAL", "frmReport.LEFT", CStr(Me.Left), "Simple Form - left", False)
            UpdateSettings()
        End If
    End Sub
#Region "Toolbar"

    Public Sub mnuOptionsCancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click
        RespondToToolBar(COOL_CANCEL)
    End Sub

    Public Sub mnuOptionsSendReport_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click
        RespondToToolBar(COOL_PROCESS)
    End Sub

    ''' <summary>
    ''' Dispatches on the item's Name set in LoadIcons; any other item is ignored.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(eventSender As System.Object, eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        Dim btn As ToolStripItem = eventArgs.ClickedItem
        If btn.Name = "process" Then
            Call RespondToToolBar(COOL_PROCESS)
        ElseIf btn.Name = "cancel" Then
            Call RespondToToolBar(COOL_CANCEL)
        End If
    End Sub

    Private Sub RespondToToolBar(pintIndex As Short)

        Dim strRetval As String = ""
        Select Case pintIndex
            Case COOL_PROCESS
                ' A non-numeric entry formats to two spaces and is then replaced by the FY value
                ' the caller supplied.
                qtbFY.Text = FormatFY(qtbFY.Text)
                If qtbFY.Text = "  " Then qtbFY.Text = _FY

                ' The flag is cleared before sending so that the DidServerRespond check below
                ' reflects this request.
                EntryPoint._MySocketProxy.ResetServerRespondFlag(False)
                Try
                    Dim strSent As String = ""
                    ' Pieces are joined without separators in the order FY, list 1 key, list 2
                    ' key, so the receiver must split them by position.
                    If _UseFY Then
                        strSent &= qtbFY.Text
                    End If
                    If _UseCustomOption1 Then
                        Dim li As TELTANORListItem
                        li = qddCustomList1.SelectedItem
                        ' With no selection, list 1 adds two spaces whatever its KeyLen, while
                        ' list 2 falls back to the tag of its blank first entry, which is KeyLen
                        ' spaces.
                        If li Is Nothing Then
                            strSent &= "  "
                        Else
                            strSent &= li.ListItemTag.ToString
                        End If
                    End If
                    If _UseCustomOption2 Then
                        Dim li As TELTANORListItem
                        li = qddCustomList2.SelectedItem
                        If li Is Nothing Then
                            strSent &= qddCustomList2.ListItemTag(0).ToString
                        Else
                            strSent &= li.ListItemTag.ToString
                        End If
                    End If
                    If _UseSortOption Then
                        ' Sends the selected sort tag; with sorting off, an empty string is sent
                        ' instead.
                        strRetval = GlobalServerCalls.SendReport(_MFID, qtbReportTitle.Text, qddSortOption.ListItemTag(qddSortOption.SelectedIndex), strSent)
                    Else
                        strRetval = GlobalServerCalls.SendReport(_MFID, qtbReportTitle.Text, "", strSent)
                    End If

                Catch ex As Exception
                    ' Any exception from building or sending the request is shown in both the
                    ' status strip and a message box, and nothing further is checked.
                    Call DisplayStatus(ex.Message)
                    MessageBox.Show(ex.Message,
                                    "Report Failed",
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
                ' Without a server response, only the status strip is updated.
                If EntryPoint._mainForm.DidServerRespond() = False Then
                    Call DisplayStatus("Server did not respond")
                    Exit Sub
                End If
                ' "03" shows the success info and "04" shows the error info, each with NUL
                ' characters removed and then trimmed. Any other code produces no message.
                If strRetval = "03" Then
                    Call DisplayStatus("Report created: " & Replace(GlobalServerCalls._LastSuccessInfo, Chr(0), "").Trim)
                    MessageBox.Show("Report created: " & Replace(GlobalServerCalls._LastSuccessInfo, Chr(0), "").Trim,
                                    "Report Created",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf strRetval = "04" Then
                    Call DisplayStatus(Replace(GlobalServerCalls._LastErrorInfo, Chr(0), "").Trim)
                    MessageBox.Show(Replace(GlobalServerCalls._LastErrorInfo, Chr(0), "").Trim,
                                    "Report Failed",
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Case COOL_CANCEL
                ' Closing raises FormClosed, which saves the window position.
                Call Me.Close()
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Index 0 is the blank entry, so clearing list 1 (or choosing the blank) deselects list 2. The
    ''' match is taken from list 1's displayed text, not its tag, so link positions refer to the
    ''' collapsed display form.
    ''' </summary>
    Private Sub qddCustomList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qddCustomList1.SelectedIndexChanged
        If _LinkCustom1to2 Then
            If qddCustomList1.SelectedIndex < 1 Then
                qddCustomList2.SelectedIndex = -1
            Else
                Call SelectItemByString(qddCustomList2, Mid(qddCustomList1.Text, _KeyStart1to2, _KeyLen1to2), True, True, -1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing or non-numeric input gives two spaces, the value RespondToToolBar treats as blank.
    ''' Otherwise the trimmed text is fixed to two characters using '0' as the fill character.
    ''' </summary>
    Private Function FormatFY(ByVal fy As String) As String
        If fy Is Nothing OrElse IsNumeric(fy) = False Then
            FormatFY = "  "
        Else
            FormatFY = GetFixedLengthString(fy.Trim, 2, "0"c, False)
        End If
    End Function

    Private Sub qtbFY_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbFY.Validating
        ' Normalizes the entry whenever focus leaves the box.
        qtbFY.Text = FormatFY(qtbFY.Text)
    End Sub

    ''' <summary>
    ''' Alt and Ctrl combinations pass untouched. Of the other keys, only top-row and numpad digits,
    ''' Backspace, Delete and the four arrow keys are allowed through.
    ''' </summary>
    Private Sub qtbFY_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles qtbFY.KeyDown
        If e.Alt = True Or e.Control = True Then : Exit Sub : End If
        If (e.KeyCode = Keys.NumPad0 Or
            e.KeyCode = Keys.NumPad1 Or
            e.KeyCode = Keys.NumPad2 Or
            e.KeyCode = Keys.NumPad3 Or
            e.KeyCode = Keys.NumPad4 Or
            e.KeyCode = Keys.NumPad5 Or
            e.KeyCode = Keys.NumPad6 Or
            e.KeyCode = Keys.NumPad7 Or
            e.KeyCode = Keys.NumPad8 Or
            e.KeyCode = Keys.NumPad9) = False Then
            If (e.KeyCode = Keys.D0 Or
                e.KeyCode = Keys.D1 Or
                e.KeyCode = Keys.D2 Or
                e.KeyCode = Keys.D3 Or
                e.KeyCode = Keys.D4 Or
                e.KeyCode = Keys.D5 Or
                e.KeyCode = Keys.D6 Or
                e.KeyCode = Keys.D7 Or
                e.KeyCode = Keys.D8 Or
                e.KeyCode = Keys.D9) = False Then

                If (e.KeyCode = Keys.Back Or
                    e.KeyCode = Keys.Delete) = False Then

                    If (e.KeyCode = Keys.Left Or
                        e.KeyCode = Keys.Right) = False Then
                        If (e.KeyCode = Keys.Down Or
                            e.KeyCode = Keys.Up) = False Then
                            ' Stops the KeyPress that would otherwise insert the character.
                            e.SuppressKeyPress = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
