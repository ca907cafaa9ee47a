Imports QSSSystem.QSSNetBase
Imports QSSSystem.ConstantsAndStructures
Imports QSSSystem.GUI.Controls

''' <summary>
''' Description:    Handles display and maintenance of the PERS California Payroll Tax Table rates from table TXCAPERS (TT08/C) 
''' Date Written:   01/29/2013       
'''Last Modified:   01/24/2017   
''' </summary>
''' <remarks></remarks>
Partial Public Class frmDeleteTT08
    Public Event TXCAPERSTable_Deleted(ByVal DeletedItem As String)
    Public Event DeleteFailed(ByVal msg As String)

    Private _SSManager As QSSSystem.QSSNetBase.QSSStatusStripManager
    Public Di As String = "", FY As String = "", MFID As String = ""
    Private zerodate As Date = QSSDateTimePicker2.ZERO_DATE
    Private _CallingServer As Boolean
    Private _Title As String = "Payroll Tax Rate Maintenance - PERS California (TT08/C)"

    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        ' Description:    Loads the siblings combo box with the given entries
        ' Parameter(s):   The objectCollection Siblings
        '                 SelectedItem - the item to set the combo's selected index to
        Dim item As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New QSSSystem.GUI.Controls.SharedClasses.QSSListItem("")

        ' This overload does not clear existing items. Blank siblings are skipped after the
        ' leading blank entry.
        qddSiblings.Items.Add(item)

        For Each item In Siblings
            If Not CoreRoutines.BlankStringValue(item.ToString()) Then
                qddSiblings.Items.Add(item)
            End If
        Next item
        If SelectedItem.Trim() <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If
    End Sub
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        ' Description:    Loads the siblings combo box with CAPERS TAx Tables
        ' Parameter(s):   The Siblings array
        '                 SelectedItem - the item to set the combo's selected index to
        Const altMaxListWidth As Integer = 350
        Dim item As New QSSSystem.GUI.Controls.SharedClasses.QSSListItem("")
        Dim qTTList As QSSComboBox = Me.qddSiblings
        With qTTList
            .Items.Clear()
            ' The blank first entry means nothing is selected until the user picks a table. Delete
            ' refuses to run on empty text.
            .Items.Add(item)
        End With

        Dim i As Integer, d As Date, s As String
        Dim myDict As New SortedDictionary(Of DateTime, String)
        For i = 0 To UBound(Siblings)
            ' The first 30 characters hold the effective date and the rest is the description.
            ' Rows whose date part is not a date are skipped.
            If (IsDate(Trim(Mid$(Siblings(i), 1, 30)))) Then
                ' SortedDictionary lists the tables in ascending date order. Two rows with the
                ' same date make Add throw.
                myDict.Add(CDate(Trim(Mid$(Siblings(i), 1, 30))), Trim(Mid$(Siblings(i), 31)))
            End If
        Next i

        For Each d In myDict.Keys
            s = myDict(d)
            item = New QSSSystem.GUI.Controls.SharedClasses.QSSListItem(FormatQSSDate(d) & " : " & s.ToString())
            qTTList.Items.Add(item)
        Next

        If qTTList.Items.Count > 0 Then
            Dim longest As Integer = GetLongestItem(qddSiblings) + 20
            ' The form is at least 350 wide, otherwise the longest item plus 64. For example, a
            ' longest item of 300 gives 364.
            Dim formwidth As Integer = Math.Max(altMaxListWidth, longest + 44)
            Me.Width = formwidth
        End If

        If SelectedItem.Trim() <> "" Then
            SelectItemByString(qddSiblings, SelectedItem.Trim(), True, True, -1)
        End If
        qTTList = Nothing
    End Sub
    Private Sub SetUpStatusStrips()
        ' Description:    sets a QSS Acces mode statusstip manager for us on this form and set what we 
        '                 want to show

        _SSManager = New QSSSystem.QSSNetBase.QSSStatusStripManager(Me, QSSEnumerations.QSSStatusStripMode.v9_style, QSSEnumerations.DATA_FORM_MODE.None)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, QSSEnumerations.QSSStatusStripMode.v9_style, QSSEnumerations.DATA_FORM_MODE.None)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"

    End Sub

    Private Sub frmDeleteTT08_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Call SetUpStatusStrips()

        SetupIcons()
        Label1.Text = "Delete this " & _Title
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        ' Description:    Handles deletions for the selected item

        Try
            Call Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        ' Description:    Closes out the window through the close button

        Me.Close()
    End Sub

    Private Sub SetupIcons()
        ' Description:    Sets the icons for the form, buttons and menuitems
        Me.Icon = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24")

        mnuFile_Exit.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoCANCEL24").ToBitmap()
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap()

        mnuOptions_Delete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap()

    End Sub
    Private Sub Delete()
        ' Description:    Deletes a yTable entry
        If _CallingServer Then Return
        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Return
        End If
        Dim itemname As String = qddSiblings.Text
        If MessageBox.Show("Delete " & itemname & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return

        _CallingServer = True
        'Call server to process the delete - key is the effective date which is the entry in the drop down box to be deleted
        'get the date and pass that.
        Dim deleteditem As Date = ParseDate(itemname)
        ' The server keys the table on its effective date, sent as CCYYMMDD. For example,
        ' 07/01/2016 is sent as "20160701".
        Dim rc As String = CallForTXCAPERSTable_Delete(QSSClass.UserDiNo, QSSClass.UserYear, getCCYYMMDDStringFromDate(deleteditem))
        ' Only a return of "03" counts as success. Any other value is reported through
        ' DeleteFailed and a message holding _LastErrorInfo.
        If rc = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Listeners get the item's full combo text, raised before the entry is removed from
            ' the list.
            RaiseEvent TXCAPERSTable_Deleted(itemname) 'for display of the deleted TT08 tax table name (key value) in Audit manager from main window
            ' The entry is removed so a deleted table cannot be picked again.
            RemoveListitem(qddSiblings, itemname, "")
        Else
            RaiseEvent DeleteFailed(_LastErrorInfo)
            MessageBox.Show(_LastErrorInfo)
        End If
        _CallingServer = False
    End Sub

    Private Function ParseDate(ByVal SelectedItem As String) As Date

        Dim pdate As String = SelectedItem
        ' Items look like "07/01/2016 : description", so only the text before the first colon is
        ' taken as the date. Text that is not a date gives zerodate.
        Dim dateMarker As Integer = InStr(pdate, ":")
        If dateMarker > 0 Then pdate = Strings.Left(pdate, dateMarker - 1).Trim()
        If IsDate(pdate) Then
            Return CDate(pdate)
        Else
            Return zerodate
        End If
    End Function


End Class
