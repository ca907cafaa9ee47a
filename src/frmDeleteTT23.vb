' Lets the user pick one dated entry of the Cal. STRS historical rates tax table from the
' qddSiblings drop-down and delete it on the server. A caller fills the list through one of the
' LoadSiblings overloads before the user deletes. Delete reads the chosen text, ParseDate takes
' the date before the first colon, and that date goes to the server as a CCYYMMDD string. The
' _CallingServer flag stops a second delete from starting while one is in progress. The result is
' reported through the TXCASTRHTable_Deleted or DeleteFailed events and a message box.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Partial Public Class frmDeleteTT23
#Region " Variables / Enumerations "
    ''' <summary>
    ''' Raised with the full combo text of the removed entry, only after the server replies "03".
    ''' </summary>
    Public Event TXCASTRHTable_Deleted(ByVal DeletedItem As String)
    Public Event DeleteFailed(ByVal msg As String)
    Private _SSManager As TELTANORStatusStripManager
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""
    Dim zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Set True only around the server call in Delete and cleared afterwards; tsbDelete_Click also
    ''' clears it when Delete throws, so a failed call does not block later deletes.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "Cal. STRS Historical Rates Tax Table (TT23/C)"
#End Region

#Region " Routines "
    ''' <summary>
    ''' Adds a blank first item, then each non-blank sibling, without clearing items already in the
    ''' list; the loop casts every item to TELTANORListItem.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        Dim li As New TELTANORListItem("")
        qddSiblings.Items.Add(li)
        Dim proj As TELTANORListItem
        For Each proj In Siblings
            If Not CoreRoutines.BlankStringValue(proj.ToString()) Then
                qddSiblings.Items.Add(proj)
            End If
        Next

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If

    End Sub
    ''' <summary>
    ''' Each string holds a date in its first 30 characters and its value from column 31 on. Lines
    ''' whose date part is not a valid date are skipped.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        Dim li As New TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(li)
        End With

        ' Keyed by date so the list shows entries in date order; Add throws if two lines carry the
        ' same date.
        Dim ValueArray As New Generic.SortedDictionary(Of Date, String)
        For i As Int32 = 0 To UBound(Siblings)
            If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                ValueArray.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
            End If
        Next


        For Each item As Date In ValueArray.Keys
            Dim value As String = ValueArray(item)
            li = New TELTANORListItem(FormatTELTANORDate(item) & " : " & value.ToString())
            qddSiblings.Items.Add(li)
        Next
        If qddSiblings.Items.Count > 0 Then
            ' Form width is the widest item plus 20 plus 44, never under 350; a widest item of 300
            ' gives 364, one of 200 gives 350.
            Dim LongestString As Int32 = GetLongestItem(qddSiblings)
            LongestString += 20
            Dim LongestForm As Int32 = Math.Max(350, LongestString + 44)
            Me.Width = LongestForm
        End If

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
        End If


    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.StandardMode, TELTANOREnumerations.DATA_FORM_MODE.AddMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.StandardMode, TELTANOREnumerations.DATA_FORM_MODE.AddMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub
#End Region

#Region " Form events "
    Private Sub frmDeleteTT23_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()
        Label1.Text = "Delete this " & _Title
    End Sub
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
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
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
    End Sub
#End Region

#Region " Server Calls & Validation "
    Private Sub Delete()
        If _CallingServer Then
            Exit Sub
        End If
        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If
        Dim SelectedItem As String = qddSiblings.Text
        If MessageBox.Show("Delete " & SelectedItem & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        _CallingServer = True
        Dim CompDate As Date = ParseDate(SelectedItem)

        ' The date sent to the server comes from the selected text, so every list entry must start
        ' with a readable date followed by a colon.
        Dim msg As String = GlobalServerCalls.CallForTXCASTRHTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(CompDate))

        ' "03" is the only reply treated as success; any other reply reports _LastErrorInfo and
        ' leaves the list unchanged.
        If msg = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent TXCASTRHTable_Deleted(SelectedItem)
            RemoveListitem(qddSiblings, SelectedItem, "")
        Else
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)
        End If

        _CallingServer = False
    End Sub
#End Region

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim dt As String = SelectedItem
        ' With no colon the whole text is tested as a date.
        Dim i As Int32 = InStr(dt, ":")
        If i > 0 Then
            dt = Microsoft.VisualBasic.Left(dt, i - 1).Trim
        End If
        If IsDate(dt) Then
            ' The string is converted to Date on return.
            Return dt
        Else
            ' An unreadable date does not stop Delete; the server call still goes ahead with this
            ' zero date.
            Return zerodate
        End If
    End Function

End Class
