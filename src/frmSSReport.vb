' Lets the user choose a fiscal year, a schedule and a model number, then sends a report request
' to the server under a composite ID. On Load, the form sets up the status strip, icons and
' toolbar, fills the sort list and loads the fiscal years. Loading the years selects the current
' one, which fetches that year's schedules into qddSiblings. The saved window position is then
' restored and clamped to the screen. Picking a schedule fills the model box, and the toolbar,
' menu and Ctrl+S/F12 all submit or close through RespondToToolBar. The window position is saved
' again when the form closes.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports System.ComponentModel
Imports System.Drawing
Imports TELTANORSystem.GUI.Controls

Partial Friend Class frmSSReport

    ''' <summary>
    ''' Action codes passed to RespondToToolBar: process builds the ID and submits, cancel closes
    ''' the form.
    ''' </summary>
    Private Const COOL_PROCESS As Short = 0
    Private Const COOL_CANCEL As Short = 1

    Private _MFID As String
    Private _MasterFileName As String
    Private _FY2 As String
    Private _FY4 As String

    ''' <summary>
    ''' Set through UseSortOption, and decides whether the selected sort tag is sent with the
    ''' report.
    ''' </summary>
    Private _UseSortOption As Boolean
    ''' <summary>
    ''' Becomes True only when FY4 is assigned; from then on the submitted ID starts with the last
    ''' two characters of the selected year.
    ''' </summary>
    Private _UseFY As Boolean

    'Customization fields
    Private _UseCustomOption1 As Boolean
    Private _UseCustomOption2 As Boolean

    'custom 1 is displayed, but linked to custom 2
    'KeyStart & KeyLen1 refers to custom 2
    Private _LinkCustom1to2 As Boolean
    Private _KeyStart1to2 As Integer
    Private _KeyLen1to2 As Integer

    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; DisplayStatus uses ?. so calls made before Load do
    ''' nothing.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    Public Sub DisplayStatus(ByVal msg As String)
        Me._SSManager?.setStatusMessage(msg)
    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.teltanor_DATAFORMSTATUSLINE, TELTANOREnumerations.DATA_FORM_MODE.teltanor_ALLMAINTENANCEMODE)

        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Public Property MFID As String
        Get
            Return _MFID
        End Get
        Set(ByVal Value As String)
            _MFID = Value
        End Set
    End Property
    Public Property MasterFileName As String
        Get
            Return _MasterFileName
        End Get
        Set(ByVal Value As String)
            _MasterFileName = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the years first if the list is still empty, as when FY4 is set before Load. Schedules
    ''' are refetched only when the displayed year actually changes. For example, "2024" loaded and
    ''' "2025" assigned calls GetSSByYear("25").
    ''' </summary>
    Public WriteOnly Property FY4 As String
        Set(ByVal value As String)
            Me._UseFY = True
            Me._FY4 = value
            If Me.qddSSYear.Items.Count = 0 Then LoadFY()
            Dim loadedYear As String = Me.qddSSYear.Text
            SelectItemByString(Me.qddSSYear, value, True, True, -1)
            If Me.qddSSYear.Text <> loadedYear Then GetSSByYear(Strings.Right(Me.qddSSYear.Text, 2))
        End Set
    End Property
    ''' <summary>
    ''' Showing or hiding the label and drop-down keeps the screen in step with what
    ''' RespondToToolBar sends.
    ''' </summary>
    Public Property UseSortOption As Boolean
        Get
            Return _UseSortOption
        End Get
        Set(ByVal Value As Boolean)
            _UseSortOption = Value
            qlSortOption.Visible = Value
            qddSortOption.Visible = Value
        End Set
    End Property
    Private Sub frmSSReport_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        SetupFormCaption(Me, "Report for " & Trim(_MasterFileName), "", "")
    End Sub
    Private Sub frmSSReport_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        SetUpStatusStrips()
        LoadIcons()

        ' The tag of the selected item is what gets submitted: " ", "1" or "2". Index 1 makes
        ' "Code" the default.
        With qddSortOption
            .Clear()
            .AddItem(New TELTANORListItem(" ", " "))
            .AddItem(New TELTANORListItem("Code", "1"))
            .AddItem(New TELTANORListItem("Name", "2"))

            .SelectedIndex = 1
        End With

        ' The FY4 setter may already have filled the list, so the years are loaded only when it is
        ' empty.
        If qddSSYear.Items.Count = 0 Then LoadFY()

        ' Saved coordinates default to "0" and are clamped to the working area of the screen at
        ' (0,0). For example, a saved top of 5000 with a working bottom of 1040 and a form height
        ' of 400 becomes 640, and a negative value becomes the area's top.
        Dim intTopOption As Integer = CType(QSSXDSProxy.SettingValue("GENERAL", "frmSSReport.TOP", "0"), Integer)
        Dim intLeftOption As Integer = CType(QSSXDSProxy.SettingValue("GENERAL", "frmSSReport.LEFT", "0"), Integer)
        Dim maxY As Integer = (Screen.GetWorkingArea(New Point(0, 0)).Bottom) - Me.Height
        Dim maxX As Integer = (Screen.GetWorkingArea(New Point(0, 0)).Right) - Me.Width
        Dim minY As Integer = Screen.GetWorkingArea(New Point(0, 0)).Top()
        Dim minX As Integer = Screen.GetWorkingArea(New Point(0, 0)).Left()

        If intTopOption < minY Then
            intTopOption = minY
        ElseIf intTopOption > maxY Then
            intTopOption = maxY
        End If

        If intLeftOption < minX Then
            intLeftOption = minX
        ElseIf intLeftOption > maxX Then
            intLeftOption = maxX
        End If

        Me.Left = intLeftOption
        Me.Top = intTopOption

    End Sub
    Private Sub LoadIcons()

        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoWRITE24")

        With Me.imgMain.Images
            .Add("process", TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap())
            .Add("cancel", TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap())
        End With


        Me.Toolbar1.ImageList = Me.imgMain

        ' The names "process" and "cancel" are matched in Toolbar1_ButtonClick, and ImageKey picks
        ' the bitmaps added to imgMain above, so all three must stay in step.
        With Me.Toolbar1.Items

            Dim btn1 As ToolStripButton = DirectCast(.Add(""), ToolStripButton)
            btn1.DisplayStyle = ToolStripItemDisplayStyle.Image
            btn1.Name = "process"
            btn1.ImageKey() = "process"
            btn1.ToolTipText() = "Submit [Ctrl+S]"

            .Add(btn1)

            Dim btn2 As ToolStripButton = DirectCast(.Add(""), ToolStripButton)
            btn2.DisplayStyle = ToolStripItemDisplayStyle.Image
            btn2.Name() = "cancel"
            btn2.ImageKey() = "cancel"
            btn2.ToolTipText() = "Cancel/Close [F12]"
            .Add(btn2)

        End With


    End Sub

    Private Sub frmSSReport_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Saving only in the Normal state avoids storing minimized or maximized coordinates;
        ' UpdateSettings sends both queued values.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmSSReport.TOP", CStr(Me.Top), "Simple Form - Top", True)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmSSReport.LEFT", CStr(Me.Left), "Simple Form - left", False)
            QSSXDSProxy.UpdateSettings()
        End If
    End Sub
    ''' <summary>
    ''' Menu items and toolbar buttons share RespondToToolBar, so both paths behave identically.
    ''' </summary>
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsCancel.Click
        RespondToToolBar(COOL_CANCEL)
    End Sub
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuOptionsSendReport.Click
        RespondToToolBar(COOL_PROCESS)
    End Sub
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        Select Case eventArgs.ClickedItem.Name
            Case "process"
                RespondToToolBar(COOL_PROCESS)
            Case "cancel"
                RespondToToolBar(COOL_CANCEL)
        End Select
    End Sub
    Private Sub RespondToToolBar(ByVal pintIndex As Short)

        Dim responseCode As String = ""

        ' Process builds the ID, sends it, then reports the outcome; cancel just closes.
        Select Case pintIndex
            Case COOL_PROCESS
                ' The flag is cleared before the call, so DidServerRespond below reports on this
                ' request only. An exception while building or sending is shown and ends the submit.
                EntryPoint._MySocketProxy.ResetServerRespondFlag(False)

                Try

                    'attach the two digit fy if needed
                    Dim strSubmitMFID As String = ""
                    If _UseFY Then strSubmitMFID &= Strings.Right(qddSSYear.Text, 2)

                    'attach the 2 digit schedule no
                    If qddSiblings.SelectedItem IsNot Nothing Then
                        Dim ListItem As TELTANORListItem = CType(Me.qddSiblings.SelectedItem, TELTANORListItem)
                        ' A blank or missing schedule still adds two spaces, so the model part
                        ' stays in the same position.
                        If (ListItem Is Nothing) OrElse BlankStringValue(ListItem.ToString()) Then
                            strSubmitMFID &= "  "
                        Else
                            strSubmitMFID &= Strings.Left(ListItem.ToString, 2)
                        End If
                    Else
                        strSubmitMFID &= "  "
                    End If


                    'attach the 2 digit model no
                    strSubmitMFID &= FormatMODEL(qtbMODEL.Text)

                    If _UseSortOption Then
                        ' The sort value is the tag of the selected sort item, not its text.
                        responseCode = GlobalServerCalls.SendReport(_MFID, Me.qtbReportTitle.Text, CType(Me.qddSortOption.ListItemTag(Me.qddSortOption.SelectedIndex), String), strSubmitMFID)
                    Else
                        responseCode = GlobalServerCalls.SendReport(_MFID, Me.qtbReportTitle.Text.Trim(), "", strSubmitMFID)
                    End If

                Catch ex As Exception

                    DisplayStatus(ex.Message)
                    MessageBox.Show(ex.Message, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub

                End Try

                ' With no response only the status line changes and no message box is shown.
                If Not EntryPoint._mainForm.DidServerRespond() Then

                    DisplayStatus("Server did not respond")

                Else
                    ' "03" shows the success text and "04" the error text, each with null
                    ' characters removed and trimmed. Any other code gives no feedback at all.
                    If responseCode = "03" Then
                        DisplayStatus("Report created: " & Replace(GlobalServerCalls._LastSuccessInfo, vbNullChar, "").Trim)
                        MessageBox.Show("Report created: " & Replace(GlobalServerCalls._LastSuccessInfo, vbNullChar, "").Trim(), "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf responseCode = "04" Then
                        DisplayStatus(Replace(GlobalServerCalls._LastErrorInfo, vbNullChar, "").Trim)
                        MessageBox.Show(Replace(GlobalServerCalls._LastErrorInfo, vbNullChar, "").Trim(), "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                End If

            Case COOL_CANCEL
                Me.Close()

        End Select

    End Sub


    ''' <summary>
    ''' Nothing or non-numeric input (including an empty string) gives two spaces. Numeric input is
    ''' trimmed and passed to GetFixedLengthString with length 2 and fill character "0".
    ''' </summary>
    Private Function FormatMODEL(ByVal MODEL As String) As String
        If MODEL Is Nothing OrElse IsNumeric(MODEL) = False Then
            Return "  "
        Else
            Return GetFixedLengthString(MODEL.Trim(), 2, "0"c, False)
        End If
    End Function

    Private Sub qtbMODEL_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles qtbMODEL.Validating
        ' Rewriting the text here shows the user the same model value that RespondToToolBar will
        ' submit.
        qtbMODEL.Text = FormatMODEL(qtbMODEL.Text)
    End Sub

    Private Sub qtbMODEL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles qtbMODEL.KeyDown
        'ensures that only numeric and digits are allowed to be keyed in
        If (e.Alt = True) Or (e.Control = True) Then Exit Sub

        If ((e.KeyCode = Keys.NumPad0) Or (e.KeyCode = Keys.NumPad1) Or (e.KeyCode = Keys.NumPad2) Or (e.KeyCode = Keys.NumPad3) _
        Or (e.KeyCode = Keys.NumPad4) Or (e.KeyCode = Keys.NumPad5) Or (e.KeyCode = Keys.NumPad6) Or (e.KeyCode = Keys.NumPad7) _
        Or (e.KeyCode = Keys.NumPad8) Or (e.KeyCode = Keys.NumPad9)) = False Then
            If ((e.KeyCode = Keys.D0) Or (e.KeyCode = Keys.D1) Or (e.KeyCode = Keys.D2) Or (e.KeyCode = Keys.D3) _
            Or (e.KeyCode = Keys.D4) Or (e.KeyCode = Keys.D5) Or (e.KeyCode = Keys.D6) Or (e.KeyCode = Keys.D7) _
            Or (e.KeyCode = Keys.D8) Or (e.KeyCode = Keys.D9)) = False Then
                If ((e.KeyCode = Keys.Back) Or (e.KeyCode = Keys.Delete)) = False Then
                    If ((e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right)) = False Then
                        If ((e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up)) = False Then
                            If e.KeyCode <> Keys.Space Then
                                e.SuppressKeyPress = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub qddSSYear_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSSYear.SelectionChangeCommitted

        ' The wait cursor covers the server round trip in GetSSByYear.
        Me.Cursor = Cursors.WaitCursor
        ' The last two characters of the year text, e.g. "2024" gives "25"… rather, "2024" gives
        ' "24", which is the year key for the server call.
        Dim str2DigitFY As String = Strings.Right(qddSSYear.SelectedItem.ToString, 2)
        GetSSByYear(str2DigitFY)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Response rows are typed by their first character: K and C rows form a header before the
    ''' first D row, and D rows hold data. Each C row gives a column's 0-based start in characters
    ''' 4-6, its length in 7-8, and its name from character 10. For example, "C  01205 CODE" means
    ''' code = Mid(row, 13, 5).
    ''' </summary>
    Private Sub GetSSByYear(ByVal Year2 As String)

        'gets all the schedules of passed in year for a particular master file
        Dim arrReturnData As String() = GlobalServerCalls.CallForMasterFileData("SS  ", TELTANORClass.UserDiNo, Year2, "", "", "", "", True)

        Dim intCodeDisplacement As Integer, intCodeLen As Integer
        Dim intNameDisplacement As Integer, intNameLen As Integer
        Dim intArrLen As Integer = arrReturnData.Length
        Dim j As Integer = 0

        ' This pass stops at the first D row. Each K or C row it meets is subtracted from
        ' intArrLen, which leaves the number of rows after the header.
        For i As Integer = 0 To arrReturnData.Length - 1
            If Strings.Left(arrReturnData(i), 1) = "D" Then
                Exit For
            ElseIf Strings.Left(arrReturnData(i), 1) = "K" Then
                intArrLen = intArrLen - 1
            ElseIf Strings.Left(arrReturnData(i), 1) = "C" Then
                intArrLen = intArrLen - 1
                If Mid(arrReturnData(i), 10, 2).ToUpper = "FY" Then
                    Dim intFYDisplacement As Integer = (CType(Mid(arrReturnData(i), 4, 3), Integer)) + 1
                    Dim intFYLen As Integer = CType(Mid(arrReturnData(i), 7, 2), Integer)
                ElseIf Mid(arrReturnData(i), 10, 4).ToUpper = "CODE" Then
                    intCodeDisplacement = (CType(Mid(arrReturnData(i), 4, 3), Integer)) + 1
                    intCodeLen = CType(Mid(arrReturnData(i), 7, 2), Integer)
                ElseIf Mid(arrReturnData(i), 10, 4).ToUpper = "NAME" Then
                    intNameDisplacement = (CType(Mid(arrReturnData(i), 4, 3), Integer)) + 1
                    intNameLen = CType(Mid(arrReturnData(i), 7, 2), Integer)
                End If
            End If
        Next


        ' Sized from that count; an empty response gives a zero-length array, so no schedules are
        ' listed.
        Dim Siblings(intArrLen - 1) As String
        Dim sameDisplacement As Integer = arrReturnData.Length - intArrLen


        ' Starting past the header rows, each D row becomes "code : name" using the positions
        ' found above.
        For i As Integer = sameDisplacement To arrReturnData.Length - 1
            If Strings.Left(arrReturnData(i), 1) = "D" Then
                Dim strVal As String = Mid(arrReturnData(i), intCodeDisplacement, intCodeLen).Trim()
                Dim strName As String = Mid(arrReturnData(i), intNameDisplacement, intNameLen).Trim()
                Siblings(j) = strVal & " : " & strName
                j += 1
            End If
        Next

        LoadSiblings(Siblings, True)

    End Sub
    Overloads Sub LoadSiblings(ByRef Sibs() As String, Optional ByVal pblnReload As Boolean = False)
        Dim ListItem As TELTANORListItem
        With qddSiblings
            ' Reloading clears the list and puts a blank item first, so the user can choose no
            ' schedule.
            If pblnReload Then
                .Clear()
                ListItem = New TELTANORListItem(" ", " ")
                .Items.Add(ListItem)
            End If

            For i As Integer = 0 To UBound(Sibs)

                ' A 60-character entry is split into two 30-character halves shown as "a : b",
                ' with the first half as its tag. Any other entry is shown as is, with its first 5
                ' characters as the tag.
                If Sibs(i).Length = 60 Then
                    ListItem = New TELTANORListItem(Trim(Mid(Sibs(i), 1, 30)) & " : " & Trim(Mid(Sibs(i), 31)), Trim(Mid(Sibs(i), 1, 30)))
                Else
                    ListItem = New TELTANORListItem(Sibs(i), Mid(Sibs(i), 1, 5))
                End If

                .Items.Add(ListItem)
            Next i

            Dim intWidth As Integer = GetLongestItem(qddSiblings)
            ' The drop-down only ever widens, to the longest item plus 20, and never shrinks.
            If intWidth + 20 > qddSiblings.Width Then
                qddSiblings.Width = intWidth + 20
            End If

            Dim pluralChar As String = "s"
            ' Count minus one leaves out the leading blank item, so 2 items read "1 Schedule" and
            ' 3 read "2 Schedules".
            If .Items.Count - 1 = 1 Then
                pluralChar = ""
            End If

            qlSiblings.Text = (.Items.Count - 1).ToString() + " Schedule" & pluralChar

        End With
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If qddSiblings.SelectedItem Is Nothing Then
            qtbMODEL.Text = "  "
        Else
            ' Characters 4-5 of the displayed text go into the model box, while RespondToToolBar
            ' takes characters 1-2 of the same text as the schedule.
            qtbMODEL.Text = Mid(qddSiblings.SelectedItem.ToString, 4, 2)
        End If
    End Sub

    Private Sub LoadFY()

        ' The years come from the main form, and the current year becomes _FY4, with its last two
        ' characters in _FY2.
        Dim FYs() As String = EntryPoint._mainForm.FiscalYears
        Dim CurrentFY As String = EntryPoint._mainForm.FiscalYear
        _FY4 = CurrentFY
        _FY2 = Strings.Right(_FY4, 2)

        qddSSYear.Items.Clear()
        For i As Integer = 0 To UBound(FYs)
            qddSSYear.AddItem(FYs(i))
        Next i

        SelectItemByString(qddSSYear, CurrentFY, True, True, -1)
        ' Calling the selection handler directly fetches schedules for the current year, since
        ' setting the selection in code does not raise SelectionChangeCommitted.
        qddSSYear_SelectionChangeCommitted(Nothing, Nothing)

    End Sub

End Class
