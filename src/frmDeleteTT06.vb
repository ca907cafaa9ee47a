' A delete dialog for California state tax table entries. The caller fills the drop-down with one
' of the LoadSiblings overloads. When the user confirms, Delete reads the selected text, and
' ParseDate turns its leading date into the key sent to the global server. The outcome is reported
' through the two events so the caller can update its own list. The _CallingServer flag keeps a
' second delete from starting while a server call is in progress.
#Region " Option Statements "

Option Strict Off
Option Explicit On

#End Region

Partial Public Class frmDeleteTT06

#Region " Delegates and Events "

    ''' <summary>
    ''' Raised only after the server returns "03", carrying the drop-down text exactly as displayed.
    ''' </summary>
    Public Delegate Sub CaliforniaStateTaxTable_DeletedEventHandler(ByVal DeletedItem As String)

    Public Event CaliforniaStateTaxTable_Deleted As CaliforniaStateTaxTable_DeletedEventHandler

    ''' <summary>
    ''' Raised with either an exception message or the server's last error info.
    ''' </summary>
    Public Delegate Sub DeleteFailedEventHandler(ByVal msg As String)

    Public Event DeleteFailed As DeleteFailedEventHandler

#End Region

#Region " Friend Procedures "

    ''' <summary>
    ''' Unlike the string-array overload, this one does not clear existing items first. It adds a
    ''' blank first entry, then copies every non-blank sibling object.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        Dim li As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")

        qddSiblings.Items.Add(li)
        ' Every element must be a TELTANORListItem, or the loop throws InvalidCastException.
        For Each li In Siblings
            If Not TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(li.ToString) Then
                qddSiblings.Items.Add(li)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            Call SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If


    End Sub

    ''' <summary>
    ''' Each element is read as a 30-character date field followed by a description. Elements whose
    ''' first 30 characters, trimmed, are not a date are dropped.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'NEED ITEMS TO COME IN AND BE SORTED BY DATE
        'ALSO NEED TO DISPLAY ITEMS AS:  DATE : DESCRIPTION, SO
        ' THE USER WILL KNOW WHAT THEY ARE DELETING
        '"01/01/1950                           TO BE DETERMINED BY GLOBAL SERVER CALL"
        'NOTE:  IT IS EXPECTED THAT THE CALLING FORM WILL EXTRACT THE 30 CHARACTERS FOR THE KEY
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim li As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")

        With qddSiblings
            .Items.Clear()

            .Items.Add(li)
            Dim i As Integer

            Dim sortedListForDates As New Generic.SortedDictionary(Of Date, String)
            Dim siblingKey As Date
            Dim siblingItem As String
            'seed the sorted list
            For i = 0 To UBound(Siblings)
                If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                    ' For example, "01/01/1950" padded to 30 characters and followed by "DESC"
                    ' gives key 1/1/1950 and value "DESC". SortedDictionary.Add throws
                    ' ArgumentException if two siblings share a date.
                    sortedListForDates.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
                End If
            Next

            'fill the list in date order
            For Each siblingKey In sortedListForDates.Keys
                siblingItem = sortedListForDates.Item(siblingKey)
                ' Items are shown as the formatted date, then " : ", then the description.
                ' ParseDate later relies on that colon to get the date back.
                li = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(siblingKey) & " : " & siblingItem.ToString)
                .Items.Add(li)
            Next

            'resize the form
            If .Items.Count > 0 Then
                Dim iWidth As Integer = GetLongestItem(qddSiblings) + 20
                ' For example, a longest item of 300 gives iWidth 320 and a form width of max(350,
                ' 364) = 364.
                Dim iMinWidth As Integer = Math.Max(350, iWidth + 44)
                Me.Width = iMinWidth        'so still shows selected item
            End If

            If SelectedItem.Trim <> "" Then
                Call SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
            End If
        End With
    End Sub

#End Region

#Region " Private Declarations "

    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    Public Di As String = "", FY As String = "", MFID As String = ""
    Private zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Set for the duration of the server call in Delete; cleared afterwards and in the click
    ''' handler's Catch.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "California State Tax Table (TT06/C)"

#End Region

#Region " Private Procedures "

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.DataEntryMode, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DeleteMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.DataEntryMode, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DeleteMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub


    Private Sub frmDeleteTT06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetUpStatusStrips()
        Call SetupIcons()
        Me.Label1.Text = "Delete this " & _Title
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler. Resetting the flag in Catch lets a
    ''' later delete proceed after an exception.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Call Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub


    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24")

        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"

        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    Private Sub Delete()
        ' Ignores the request while an earlier server call has not finished.
        If _CallingServer Then Exit Sub
        Dim stDeleteItem As String


        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If

        stDeleteItem = qddSiblings.Text

        If MessageBox.Show("Delete " & stDeleteItem & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        _CallingServer = True
        ' If the text before the colon is not a date, the key becomes zerodate and that value is
        ' still sent to the server.
        Dim key As Date = ParseDate(stDeleteItem)
        Dim errCode As String

        ' The record is identified by the user's Di number, the user year, and the key date in
        ' CCYYMMDD form.
        errCode = GlobalServerCalls.CallForCaliforniaStateTaxTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, getCCYYMMDDStringFromDate(key))
        ' Only "03" counts as success; any other code is handled as a failure.
        If errCode = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent CaliforniaStateTaxTable_Deleted(stDeleteItem)
            ' Removes the deleted entry so it cannot be chosen again in this dialog.
            RemoveListitem(qddSiblings, stDeleteItem, "")
        Else
            Debug.WriteLine("Error calling GSC: " & GlobalServerCalls._LastErrorInfo)
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)
        End If
        _CallingServer = False

    End Sub

    ''' <summary>
    ''' Keeps only the text before the first colon. For example, "01/15/2020 : Desc" has its colon
    ''' at position 12, so Left returns "01/15/2020". Text with no colon is tested whole.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim ItemText As String = SelectedItem

        Dim n As Integer = InStr(ItemText, ":")
        If n > 0 Then
            ItemText = Microsoft.VisualBasic.Left(ItemText, n - 1).Trim
        End If
        If IsDate(ItemText) Then
            ' With Option Strict Off, the string is converted to Date implicitly.
            ParseDate = ItemText
        Else
            ParseDate = zerodate
        End If


    End Function

#End Region
End Class
