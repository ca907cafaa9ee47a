' Deletes one federal tax table entry, chosen from a dropdown, through a server call. A caller
' fills the dropdown with one of the LoadSiblings overloads, and the Load handler sets up the
' status strip, the icons and the caption. When the user confirms, Delete takes the date from the
' selected text, sends it with the user's Di number and year, and treats a response of "03" as
' success. On success it raises FederalTaxTable_Deleted and removes the entry from the list; on
' failure it raises DeleteFailed. The _CallingServer flag blocks a second delete while a call is
' running.
Partial Public Class frmDeleteTT01

    Public Event FederalTaxTable_Deleted(ByVal DeletedItem As String)
    Public Event DeleteFailed(ByVal msg As String)

#Region "   Private Variables"

    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

#End Region

#Region "   StatusStrip Attributes"

    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""

#End Region

    ''' <summary>
    ''' Returned by ParseDate when the selected text holds no date, so that value is what reaches
    ''' the server then.
    ''' </summary>
    Private zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Set just before the server call and cleared after it, or in the click handler's Catch, so a
    ''' thrown exception cannot leave deletes blocked.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "Federal Tax Table (TT01/C)"

#Region "   Load Arrays for Combo boxes"

    ''' <summary>
    ''' Adds one blank item, then every non-blank entry of the given collection; the list is not
    ''' cleared first, so existing items remain.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)

        ' first add a blank item
        Dim item As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Add(item)

        For Each item In Siblings
            If Not TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(item.ToString) Then
                qddSiblings.Items.Add(item)
            End If
        Next

        If SelectedItem.Trim <> "" Then
            ' then select the selected Item
            SelectItemByString(qddSiblings, SelectedItem)
        End If

    End Sub

    ''' <summary>
    ''' Each string is fixed-width: a date in its first 30 characters and a type after them; it
    ''' becomes an item like "&lt;formatted date&gt; : &lt;type&gt;".
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)

        ' first add a blank item
        Dim item As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(item)

            ' Keyed by date, so items come out oldest first; strings without a date are dropped,
            ' and a repeated date makes Add throw.
            Dim dicDates As New SortedDictionary(Of Date, String)
            Dim i As Integer
            For i = 0 To UBound(Siblings)
                If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                    dicDates.Add(Trim(Mid(Siblings(i), 1, 30)), Trim(Mid(Siblings(i), 31)))
                End If
            Next

            Dim dt As Date, strType As String
            For Each dt In dicDates.Keys
                strType = dicDates(dt)
                item = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(dt) & " : " & strType.ToString)
                .Items.Add(item)
            Next

            If .Items.Count > 0 Then
                ' Sizes the form to fit the longest item, with a floor of 350: a longest item of
                ' 300 gives 320 + 44 = 364, while 200 gives 264, so 350 is used.
                Dim greatest As Integer = GetLongestItem(qddSiblings) + 20
                Dim minwidth As Integer = Math.Max(350, greatest + 44)
                Me.Width = minwidth
            End If

            If SelectedItem.Trim <> "" Then
                ' then select the selected Item
                SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
            End If
        End With

    End Sub
#End Region

    Private Sub SetUpStatusStrips()

        ' Puts the status strip in delete mode, and the data-access panel below shows "Delete".
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.STANDARD_MODE, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DELETE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.STANDARD_MODE, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DELETE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub


#Region "   RaiseEvents"


    Private Sub frmDeleteTT01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()
        Label1.Text = "Delete this " & _Title
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the toolbar button; the Catch also reports failures thrown
    ''' during the server call.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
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
    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    Private Sub Delete()
        If _CallingServer Then Exit Sub
        ' The leading blank item has empty text, so choosing it or choosing nothing stops here.
        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If


        Dim msg As String = qddSiblings.Text
        If MessageBox.Show("Delete " & msg & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        _CallingServer = True

        ' gather values from the form
        Dim EndDate As Date = ParseDate(msg)

        ' The date before the colon is sent as a CCYYMMDD string, together with the user's Di
        ' number and year.
        Dim response As String = CallForFederalTaxTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EndDate))

        ' "03" is the only response treated as success; the event fires before the item is
        ' removed, so handlers get the removed text.
        If response = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent FederalTaxTable_Deleted(msg)
            RemoveListitem(qddSiblings, msg)
        Else
            ' Any other response raises DeleteFailed with the last error text, and the entry stays
            ' in the list.
            RaiseEvent DeleteFailed(_LastErrorInfo)
            MessageBox.Show(_LastErrorInfo)
        End If

        _CallingServer = False

    End Sub

#Region "Helper methods"

    ''' <summary>
    ''' Uses the text before the first colon, trimmed: "&lt;date&gt; : &lt;type&gt;" yields the
    ''' date, and text without a colon is tested whole.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim s As String = SelectedItem
        Dim i As Integer = InStr(s, ":")
        If i > 0 Then
            s = Strings.Left(s, i - 1).Trim
        End If
        If IsDate(s) Then
            Return CDate(s)
        Else
            Return zerodate
        End If

    End Function

#End Region

End Class
