' A Windows Forms dialog that collects one position allocation (dates, job function, funding
' class, location, percentage, and per-day work flags and times) and hands it to its caller
' through the _AddAllocation event rather than saving it itself. The caller passes in the job
' function list and the position, dino and yrno values, which are kept in fields until GetData
' stamps them onto the record. On Load the form is cleared and the function combo filled. Every
' save path runs through Save, which calls ValidateData then GetData and records the outcome in
' _IsValid, so Save and Return closes only after a successful save.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmDAPNAddAllocation
#Region "Member Variables"
    ''' <summary>
    ''' Created in the constructor and used for all status text; DisplayStatus checks it for Nothing
    ''' before use.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Supplied by the caller; if it is Nothing or empty the function combo stays empty and
    ''' PcpaFunction is left as "".
    ''' </summary>
    Private _JobFunctionRecords As JOB_FUNCTION()
    Private _position As Integer
    Private _dino As Integer
    Private _yrno As Integer
    ''' <summary>
    ''' Result of the latest Save; MenuHandler reads it right after Save to decide whether to close.
    ''' </summary>
    Private _IsValid As Boolean
#End Region

    ''' <summary>
    ''' The subscriber gets the finished record and does whatever storing is needed; nothing is
    ''' raised when validation fails.
    ''' </summary>
    Friend Event _AddAllocation(Allocation As PC_POS_ALLOCATION)

    ''' <summary>
    ''' Runs designer setup before the status strip and icons, because both use controls that
    ''' InitializeComponent creates.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        SetUpStatusStrips()
        SetupIcons()
    End Sub

    ''' <summary>
    ''' Me.New() builds the whole UI first, then the caller's values are stored; they are used only
    ''' later, on Load and in GetData.
    ''' </summary>
    Public Sub New(JobFunctions As JOB_FUNCTION(), position As Integer, dino As Integer, yrno As Integer)
        Me.New()

        _JobFunctionRecords = JobFunctions
        _position = position
        _dino = dino
        _yrno = yrno
    End Sub

    ''' <summary>
    ''' Clears the inputs before filling the combo, so the form always opens in a blank Add state.
    ''' </summary>
    Private Sub frmDAPNAddAllocation_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ClearForm()
        LoadJobFunctionsCombo()
    End Sub

#Region "Private Functions"

    ''' <summary>
    ''' The manager is built in Maintenance mode but its strips are set up, and the mode panel
    ''' labelled, as Add.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Module,
                                               ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Maintenance)

        _SSManager.SetUpStatusStrips(True, True, True, True, True,
                                     True, True, True, True, ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Module,
                                     ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add)


        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Add)

        ' Setting the child index changes the z-order, which decides the order in which docked
        ' controls are laid out, keeping the menu and tsInfo strips placed correctly around the
        ' status strips.
        Me.Controls.SetChildIndex(MenuStrip1, 5)
        Me.Controls.SetChildIndex(tsInfo, 4)

    End Sub

    ''' <summary>
    ''' Icons are loaded once for the menu items and then shared with the matching toolbar buttons.
    ''' </summary>
    Private Sub SetupIcons()
        tsmClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsmPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsmSaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsmSaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsmClose.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap

        tsbClearForm.Image = tsmClearForm.Image
        tsbPrintScreen.Image = tsmPrintScreen.Image
        tsbSaveandReturn.Image = tsmSaveAndReturn.Image
        tsbSaveandStay.Image = tsmSaveAndStay.Image
        tsbClose.Image = tsmClose.Image

        ' Each tooltip is the menu text plus its shortcut, for example "Save [Ctrl+S]", so the two
        ' kinds of control stay consistent.
        tsbClearForm.ToolTipText = tsmClearForm.Text & " [" & tsmClearForm.ShortcutKeyDisplayString & "]"
        tsbPrintScreen.ToolTipText = tsmPrintScreen.Text & " [" & tsmPrintScreen.ShortcutKeyDisplayString & "]"
        tsbSaveandReturn.ToolTipText = tsmSaveAndReturn.Text & " [" & tsmSaveAndReturn.ShortcutKeyDisplayString & "]"
        tsbSaveandStay.ToolTipText = tsmSaveAndStay.Text & " [" & tsmSaveAndStay.ShortcutKeyDisplayString & "]"
        tsbClose.ToolTipText = tsmClose.Text & " [" & tsmClose.ShortcutKeyDisplayString & "]"
    End Sub

    ''' <summary>
    ''' Resets every input to its start value; the combo selection and the percentage box are not
    ''' touched here.
    ''' </summary>
    Private Sub ClearForm()
        qdpEndDate.ClearDate()
        qdpStartDate.ClearDate()
        dtpEnd1.Value = #1/1/1900#
        dtpEnd2.Value = #1/1/1900#
        dtpEnd3.Value = #1/1/1900#
        dtpEnd4.Value = #1/1/1900#
        dtpEnd5.Value = #1/1/1900#
        dtpEnd6.Value = #1/1/1900#
        dtpEnd7.Value = #1/1/1900#
        dtpStart1.Value = #1/1/1900#
        dtpStart2.Value = #1/1/1900#
        dtpStart3.Value = #1/1/1900#
        dtpStart4.Value = #1/1/1900#
        dtpStart5.Value = #1/1/1900#
        dtpStart6.Value = #1/1/1900#
        dtpStart7.Value = #1/1/1900#
        qck1.Checked = False
        qck2.Checked = False
        qck3.Checked = False
        qck4.Checked = False
        qck5.Checked = False
        qck6.Checked = False
        qck7.Checked = False
        qtbComment.Clear()
        qtbFundingClass.Clear()
        qtbLocation.Clear()
        DisplayStatus("")
    End Sub

    ''' <summary>
    ''' Each item shows "function - name (abbr)" and carries JbfFunction as its tag, which GetData
    ''' later reads back.
    ''' </summary>
    Private Sub LoadJobFunctionsCombo()
        If Not _JobFunctionRecords Is Nothing AndAlso Not _JobFunctionRecords.Length = 0 Then
            Dim lItem As TELTANORListItem
            Dim sDisplay As String

            For Each JobFunction As JOB_FUNCTION In _JobFunctionRecords
                ' Entries with a blank or whitespace name are skipped.
                If Not Trim(JobFunction.JbfName) = "" Then
                    sDisplay = (JobFunction.JbfFunction & " - " & Trim(JobFunction.JbfName) & " (" & Trim(JobFunction.JbfNameAbbr) & ")")
                    lItem = New TELTANORListItem(sDisplay, JobFunction.JbfFunction)
                    qcbFunctions.AddItem(lItem)
                End If
            Next

            SetDroppedWidth(Me.qcbFunctions, True)

        End If
    End Sub

    Private Sub DisplayStatus(ByVal msg As String)
        If Not _SSManager Is Nothing Then _SSManager.setStatusMessage(msg)
    End Sub

    ''' <summary>
    ''' Fills the string fields with "" so any field that GetData does not set, such as PcpaAuditId,
    ''' is an empty string rather than Nothing.
    ''' </summary>
    Private Sub InitPosAllocationRecord(ByRef ppa As PC_POS_ALLOCATION)
        ppa.PcpaDiNo = ""
        ppa.PcpaYrNo = ""
        ppa.PcpaPosition = ""
        ppa.PcpaLocation = ""
        ppa.PcpaFunction = ""
        ppa.PcpaFundingClass = ""
        ppa.PcpaComment = ""
        ppa.PcpaWork_day1 = ""
        ppa.PcpaWork_day2 = ""
        ppa.PcpaWork_day3 = ""
        ppa.PcpaWork_day4 = ""
        ppa.PcpaWork_day5 = ""
        ppa.PcpaWork_day6 = ""
        ppa.PcpaWork_day7 = ""
        ppa.PcpaAuditId = ""
    End Sub

    ''' <summary>
    ''' Validation must come first; GetData assumes that the location is numeric or blank.
    ''' </summary>
    Private Sub Save()
        _IsValid = ValidateData()

        If _IsValid Then
            Dim PosAllocation As PC_POS_ALLOCATION = GetData()
            RaiseEvent _AddAllocation(PosAllocation)
        End If
    End Sub

    ''' <summary>
    ''' Builds the record from the form fields; the position, dino and yrno values come from the
    ''' constructor, not from the screen.
    ''' </summary>
    Private Function GetData() As PC_POS_ALLOCATION
        Dim ppa As New PC_POS_ALLOCATION("")

        InitPosAllocationRecord(ppa)

        With ppa
            ' Each value is passed to GetFixedLengthString with a fixed width (6, 3, and 4 for
            ' location) and '0' as the fill character.
            .PcpaPosition = GetFixedLengthString(_position.ToString, 6, "0"c, False)
            .PcpaDiNo = GetFixedLengthString(_dino.ToString, 3, "0"c, False)
            .PcpaYrNo = getFullYear(_yrno.ToString)
            .PcpaComment = qtbComment.Text
            .PcpaDateStart = qdpStartDate.DateOnScreen
            .PcpaDateEnd = qdpEndDate.DateOnScreen

            ' If no function is selected, PcpaFunction keeps the "" set by
            ' InitPosAllocationRecord.
            Dim selectedItem As TELTANORListItem = TryCast(qcbFunctions.SelectedItem, TELTANORListItem)

            If selectedItem IsNot Nothing Then
                .PcpaFunction = selectedItem.ListItemTag.ToString
            End If

            .PcpaFundingClass = qtbFundingClass.Text.Trim.ToUpper
            .PcpaLocation = GetFixedLengthString(qtbLocation.Text.Trim, 4, "0"c, False)

            Dim d As Double

            ' If parsing fails, d stays 0, so an unreadable percentage is stored as 0.
            Double.TryParse(qmbPercentage.FormattedValue, d)

            .PcpaPercentage = d

            ' Each day flag is "Y" when the box is checked, otherwise a single space.
            .PcpaWork_day1 = IIf(qck1.Checked, "Y", " ").ToString
            .PcpaWork_day2 = IIf(qck2.Checked, "Y", " ").ToString
            .PcpaWork_day3 = IIf(qck3.Checked, "Y", " ").ToString
            .PcpaWork_day4 = IIf(qck4.Checked, "Y", " ").ToString
            .PcpaWork_day5 = IIf(qck5.Checked, "Y", " ").ToString
            .PcpaWork_day6 = IIf(qck6.Checked, "Y", " ").ToString
            .PcpaWork_day7 = IIf(qck7.Checked, "Y", " ").ToString

            ' Times are saved for all seven days whether or not the day is checked; CInt needs
            ' numeric text from DateToHPTimeString.
            .PcpaWork_startTime1 = CInt(DateToHPTimeString(dtpStart1.Value))
            .PcpaWork_startTime2 = CInt(DateToHPTimeString(dtpStart2.Value))
            .PcpaWork_startTime3 = CInt(DateToHPTimeString(dtpStart3.Value))
            .PcpaWork_startTime4 = CInt(DateToHPTimeString(dtpStart4.Value))
            .PcpaWork_startTime5 = CInt(DateToHPTimeString(dtpStart5.Value))
            .PcpaWork_startTime6 = CInt(DateToHPTimeString(dtpStart6.Value))
            .PcpaWork_startTime7 = CInt(DateToHPTimeString(dtpStart7.Value))

            .PcpaWork_endTime1 = CInt(DateToHPTimeString(dtpEnd1.Value))
            .PcpaWork_endTime2 = CInt(DateToHPTimeString(dtpEnd2.Value))
            .PcpaWork_endTime3 = CInt(DateToHPTimeString(dtpEnd3.Value))
            .PcpaWork_endTime4 = CInt(DateToHPTimeString(dtpEnd4.Value))
            .PcpaWork_endTime5 = CInt(DateToHPTimeString(dtpEnd5.Value))
            .PcpaWork_endTime6 = CInt(DateToHPTimeString(dtpEnd6.Value))
            .PcpaWork_endTime7 = CInt(DateToHPTimeString(dtpEnd7.Value))
        End With

        Return ppa
    End Function

    ''' <summary>
    ''' Collects every error into one message, shows it in the status strip, and returns True only
    ''' when the message is empty.
    ''' </summary>
    Private Function ValidateData() As Boolean

        Dim sMsg As String = ""

        Dim tmpDate As Date
        Dim bDateError As Boolean

        Dim dPercentage As Double

        ' A value that fails to parse becomes 0, which passes the 0 to 100 range check.
        Double.TryParse(qmbPercentage.FormattedValue, dPercentage)

        If dPercentage < 0 OrElse dPercentage > 100 Then
            sMsg = sMsg & "Percentage must be between 0 and 100.  "
        End If

        ' A blank location is allowed; only non-blank text must be numeric.
        If Not qtbLocation.Text.Trim = "" AndAlso Not IsNumeric(qtbLocation.Text.Trim) Then
            sMsg = sMsg & "Location must be numeric.  "
        End If

        ' All seven start/end pairs are checked, checked day or not. bDateError limits the message
        ' to one copy: if days 2 and 5 both end before they start, the day 2 check adds the text
        ' and the day 5 check is skipped.
        tmpDate = dtpStart1.Value
        If CInt(DateToHPTimeString(dtpEnd1.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart2.Value
        If CInt(DateToHPTimeString(dtpEnd2.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart3.Value
        If CInt(DateToHPTimeString(dtpEnd3.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart4.Value
        If CInt(DateToHPTimeString(dtpEnd4.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart5.Value
        If CInt(DateToHPTimeString(dtpEnd5.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart6.Value
        If CInt(DateToHPTimeString(dtpEnd6.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If
        tmpDate = dtpStart7.Value
        If CInt(DateToHPTimeString(dtpEnd7.Value)) < CInt(DateToHPTimeString(tmpDate)) AndAlso Not bDateError Then
            sMsg = sMsg & "End date cannot be earlier than Start date.  "
            bDateError = True
        End If

        ' On success this passes "", which clears any earlier error shown in the status strip.
        DisplayStatus(sMsg)

        Return sMsg = ""

    End Function

    ''' <summary>
    ''' One handler serves all three text boxes; the cast works because only TELTANORTextBox
    ''' controls are wired to it.
    ''' </summary>
    Private Sub qtbLocation_GotFocus(sender As Object, e As System.EventArgs) Handles qtbLocation.GotFocus, qtbFundingClass.GotFocus, qtbComment.GotFocus
        CType(sender, TELTANORTextBox).SelectAll()
    End Sub

#End Region

#Region "Control Handlers"

    ''' <summary>
    ''' Checks the location when focus leaves the box; a valid non-blank number is rewritten at
    ''' width 4 with '0' fill.
    ''' </summary>
    Private Sub qtbLocation_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbLocation.Validating

        With qtbLocation

            DisplayStatus("")

            If Not Trim(.Text) = "" Then
                If IsNumeric(.Text) Then
                    .Text = GetFixedLengthString(.Text, 4, "0"c, False)
                Else
                    DisplayStatus("Location must be numeric")
                    ' Cancelling the event keeps focus in the box until the text is numeric or
                    ' blank.
                    e.Cancel = True
                End If
            End If

        End With

    End Sub

    Private Sub qtbFundingClass_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbFundingClass.Validating
        With qtbFundingClass

            DisplayStatus("")

            If Not Trim(.Text) = "" Then
                ' Funding class is upper-cased on leaving the box; GetData also trims and upper-cases it.
                .Text = .Text.ToUpper
            End If

        End With
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Menu items and toolbar buttons share this handler, and each action matches either one by
    ''' control name.
    ''' </summary>
    Private Sub MenuHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmClose.Click, tsmClearForm.Click, tsmSaveAndReturn.Click, tsmSaveAndStay.Click, tsmPrintScreen.Click,
        tsbClearForm.Click, tsbClose.Click, tsbPrintScreen.Click, tsbSaveandReturn.Click, tsbSaveandStay.Click


        DisplayStatus("")

        Dim msender As ToolStripItem = Nothing

        Try
            msender = TryCast(sender, ToolStripItem)

        Catch ex As Exception

        End Try

        If Not msender Is Nothing Then
            Select Case msender.Name

                Case tsmSaveAndStay.Name, tsbSaveandStay.Name
                    Save()

                Case tsmSaveAndReturn.Name, tsbSaveandReturn.Name
                    Save()

                    ' Save has just set _IsValid, so the form closes only when the record passed
                    ' validation and the event was raised.
                    If _IsValid Then Me.Close()

                Case tsmPrintScreen.Name, tsbPrintScreen.Name
                    PrintForm(Me)

                Case tsmClose.Name, tsbClose.Name
                    Me.Close()

                Case tsmClearForm.Name, tsbClearForm.Name
                    ClearForm()

            End Select

        End If
    End Sub
#End Region


End Class
