' A form for picking one dated table entry from a dropdown and deleting it through a server call.
' The owner fills the dropdown with one of the two LoadSiblings overloads before showing the form.
' The string-array overload also sorts the entries by date and widens the form to fit them. Delete
' reads the selected text, asks for confirmation, takes the date before the colon, calls the
' server, and then raises TXSDI05Table_Deleted on success or DeleteFailed on failure. The
' _CallingServer flag makes Delete return at once while a call is still pending.
Imports System.Windows.Forms
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports System.Collections.Generic

Partial Public Class frmDeleteTT11

    ''' <summary>
    ''' ParseDate returns this when the selected text holds no date it can parse.
    ''' </summary>
    Private zerodate As DateTime = TELTANORDateTimePicker2.ZERO_DATE

#Region "Public Properties/Variables"
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""
#End Region

#Region "Events"
    Public Event TXSDI05Table_Deleted(ByVal DeletedItem As String)
#End Region

#Region "Events Passed to Server"
    Public Event DeleteFailed(ByVal msg As String)

#End Region

    ''' <summary>
    ''' Adds a blank first entry, then each non-blank item from another combo box's collection.
    ''' Unlike the array overload, it does not clear the list first, so any items already in
    ''' qddSiblings stay.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        Dim i As TELTANORListItem = New TELTANORListItem("")
        qddSiblings.Items.Add(i)
        For Each Sib As TELTANORListItem In Siblings
            If Not CoreRoutines.BlankStringValue(Sib.ToString) Then
                qddSiblings.Items.Add(Sib)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If
    End Sub
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        Dim i As TELTANORListItem = New TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(i)
            ' sort the siblings by date
            Dim MasterSiblings As New SortedDictionary(Of Date, String)
            ' Characters 1 to 30 of each string must hold a date, and the rest is the description;
            ' any string without a date there is skipped. The SortedDictionary keeps its keys in
            ' date order, and Add throws if two strings carry the same date.
            For IDX As Integer = 0 To UBound(Siblings)
                If IsDate(Trim$(Mid$(Siblings(IDX), 1, 30))) Then
                    MasterSiblings.Add(CDate(Trim$(Mid$(Siblings(IDX), 1, 30))), Trim$(Mid$(Siblings(IDX), 31)))
                End If
            Next
            Dim Key As DateTime
            Dim Obj As String
            For Each Key In MasterSiblings.Keys
                Obj = MasterSiblings(Key)
                ' The display text is "date : description", which ParseDate later splits at the
                ' first colon.
                i = New TELTANORListItem(FormatTELTANORDate(Key) & " : " & Obj.ToString)
                .Items.Add(i)
            Next
            ' resize the form to the width of the largest item so they all show
            Dim MaxWidth As Integer
            ' The blank first entry means the count is always at least one, so this always runs.
            ' The width is max(350, longest + 20 + 44); for example, a 300-pixel longest item
            ' gives a width of 364.
            If .Items.Count > 0 Then
                MaxWidth = GetLongestItem(qddSiblings) + 20
                Dim FormWidth As Integer = Math.Max(350, MaxWidth + 44)
                Me.Width = FormWidth
            End If
            If SelectedItem.Trim <> "" Then
                SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
            End If
        End With
    End Sub
    Private Sub SetUpStatusStrips()
        ' The status strip is built in go-back, read-only mode, and its access-mode panel is
        ' relabelled "Delete".
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.ssGoBackMode, DATA_FORM_MODE.READ_ONLY_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True _
                   , True, True, True, True, True _
                   , TELTANORStatusStripMode.ssGoBackMode, DATA_FORM_MODE.READ_ONLY_MODE)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"

    End Sub
#Region "Form events"
    Private Sub frmDeleteTT11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()
        Label1.Text = "Delete this " & _Title
    End Sub
#End Region

#Region "Toolbar/Menu events"
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                tsbDelete.Click, mnuOptions_Delete.Click
        ' If Delete throws, the flag is cleared here so a later click can try again, and listeners
        ' receive the message before the user sees it.
        Try
            Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub
#End Region

#Region "Form routines"
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        Me.mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

    End Sub
    Private Sub Delete()
        ' This stops a second delete from starting while a server call is still in progress.
        If _CallingServer Then Exit Sub

        ' Choosing the blank first entry leaves the text empty, so nothing is sent.
        If Me.qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If
        Dim EffDate As String = Me.qddSiblings.Text
        Dim result As DialogResult = MessageBox.Show _
                       ("Delete " & EffDate & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then Exit Sub

        _CallingServer = True
        ' If no date can be parsed, the zero date is used.
        Dim datEffDate As DateTime = ParseDate(EffDate)
        ' The call sends the user's Di number, the user's year and the date as CCYYMMDD. A delete
        ' counts as done only when the call returns "03".
        If GlobalServerCalls.CallForTXSDI05Table_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, _
                                    modGlobal.getCCYYMMDDStringFromDate(datEffDate)) = "03" Then
            MessageBox.Show("Record Deleted", "Delete", _
                               MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent TXSDI05Table_Deleted(EffDate)
            ' Removes the item whose display text matches the deleted entry.
            RemoveListitem(qddSiblings, EffDate, "")
        Else
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)
        End If
        ' This line is reached only when no exception occurs; after an exception, the click
        ' handler resets the flag instead.
        _CallingServer = False
    End Sub
#End Region
    Private Function ParseDate(ByVal SelectedItem As String) As DateTime
        'The dates show as mm/dd/yyyy : eff date
        'need to isolate the eff date
        Dim parsedDate As String = SelectedItem
        ' For example, "03/15/2021 : Rates" has its colon at position 12, so Left keeps 11
        ' characters, and trimming them gives "03/15/2021".
        Dim colonLoc As Integer = InStr(parsedDate, ":")
        If colonLoc > 0 Then    ' 0 = not present
            parsedDate = Strings.Left(parsedDate, colonLoc - 1).Trim
        End If
        If IsDate(parsedDate) Then
            Return CDate(parsedDate)
        Else
            Return zerodate
        End If
    End Function
#Region "Private properties/variables"
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Set just before the server call and cleared after it, both here and in the click handler's
    ''' exception path.
    ''' </summary>
    Private _CallingServer As Boolean   ' T = in process to call server routine
    Private _Title As String = "Payroll Tax Rate Maintenance - California State Disability Insurance (TT11/C)"
#End Region

End Class
