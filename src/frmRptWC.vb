' Collects a report title, a year and up to ten work-calendar entries, packs them into one
' fixed-width record and submits it to the server as a report request. Load builds the status
' strip first, then icons, date-picker style and the year list. The submit and cancel handlers
' both use the wait cursor as a busy flag, so a click that arrives while one is running is
' ignored. All messages go through DisplayStatus and the status strip manager created at load.
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls

Partial Friend Class frmRptWC
    Inherits System.Windows.Forms.Form

#Region "Form Level Variable Declarations"
    Private _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Backs the year combo; each row's value and description hold the same ShortYear text.
    ''' </summary>
    Dim _FYDataSet As New DataTable("FYDataSet")
    Dim _SortDataSet As New DataTable("SortDataSet")
    Private Shared _IsProcessing As Boolean

    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _CreateReportMessage As String = ""

    Private booReportCreated As Boolean = False
#End Region

    Private Sub frmRptWC_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        SetupFormCaption(Me, "Report for Work Calendar", "", "")
    End Sub
    Private Sub frmRptWC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        LoadIcons()
        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.Vista)
        LoadDropDowns()
    End Sub
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsCancel.Click, tsbCancel.Click
        ' A wait cursor means another handler is still running, so this click is dropped.
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptionsSendReport.Click, tsbProcess.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ProcessReport()
        Catch ex As Exception
            DisplayStatus(ex.Message)
            MessageBox.Show(ex.Message, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadDropDowns()
        Dim dRow As DataRow
        Dim baseYear As Integer
        Dim i As Integer

        With _FYDataSet
            .Clear()

            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))

            ' The second assignment replaces the first, so the base is the full year minus five.
            ' If getFullYear gives 2024, the loop adds eleven rows for 2019 through 2029.
            baseYear = CInt(UserYear) - 5
            baseYear = CInt(getFullYear(UserYear)) - 5

            For i = 0 To 10
                dRow = _FYDataSet.NewRow
                dRow.Item("Value") = ShortYear(baseYear + i)
                dRow.Item("Description") = ShortYear(baseYear + i)
                .Rows.Add(dRow)

            Next
        End With

        cboYear.DataSource = _FYDataSet
        cboYear.DisplayMember = "Description"
        cboYear.ValueMember = "Value"

        Try
            ' Exceptions from preselecting the user's year are swallowed, so the combo keeps
            ' whatever selection binding gave it.
            cboYear.SelectedValue = UserYear
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ProcessReport()
        Dim msg As String
        Dim RecTag As String = ""
        If Not ValidData() Then Exit Sub
        Try
            ' Ok, setup a string variable to hold the message.
            RecTag = RecTag.PadRight(32, Chr(32))
            Mid(RecTag, 1, 30) = txtReportTitle.Text.PadRight(30, Chr(32))
            Mid(RecTag, 31, 2) = cboYear.SelectedValue.ToString.PadLeft(2, Chr(48))
            ' loop from the begining to the end.
            For i As Integer = 1 To 10
                Try
                    ' Looks up txtWorkCal1 to txtWorkCal10 by name. A blank entry adds four
                    ' spaces, and so does an entry whose lookup or cast throws, which keeps every
                    ' slot four characters wide. An entry of "7" becomes "0007".
                    Dim txtDirPath1 As TELTANORTextBox = CType(FindControlByName(Me, "txtWorkCal" & i.ToString), TELTANORTextBox)
                    If txtDirPath1.Text.Trim = "" Then
                        RecTag += Space(4)
                    Else
                        RecTag += txtDirPath1.Text.ToString.PadLeft(4, Chr(48))
                    End If
                Catch ex As Exception
                    RecTag += Space(4)
                End Try
            Next
        Catch er As Exception
        End Try
        ' A reply of "03" reports success with the server's success info and "04" reports failure
        ' with its error info. Any other reply shows nothing.
        msg = GlobalServerCalls.SendReportComplex("pp0035st.!pjsch.!pact         ", RecTag)
        If msg = "03" Then
            DisplayStatus("Report created: " & GlobalServerCalls._LastSuccessInfo.Trim)
            MessageBox.Show("Report created: " & GlobalServerCalls._LastSuccessInfo.Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf msg = "04" Then
            DisplayStatus(GlobalServerCalls._LastErrorInfo.Trim)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo.Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Status is cleared before checking. If nothing is selected, ToString on a null SelectedValue
    ''' throws, and the catch treats that as invalid.
    ''' </summary>
    Private Function ValidData() As Boolean
        Try
            DisplayStatus("")

            If cboYear.SelectedValue.ToString.Trim = "" Then
                DisplayStatus("Year is required.")
                cboYear.Focus()
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.MessageAndDataAccessMode, DATA_FORM_MODE.FindMode)
        ' The manager is set to message and data-access mode, and then its data-access panel is
        ' hidden.
        _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Private Sub LoadIcons()
        Icon = GetTELTANORIcon("icoWRITE24")
        tsbProcess.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbProcess.ToolTipText = "Submit [Ctrl+S]"
        mnuOptionsSendReport.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap
        tsbCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbCancel.ToolTipText = "Cancel/Close [F12]"
        mnuOptionsCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
    End Sub
    Public Sub DisplayStatus(ByVal msg As String)
        ' Calls made before SetUpStatusStrips creates the manager do nothing.
        If _SSManager IsNot Nothing Then _SSManager.setStatusMessage(msg)
    End Sub
End Class
