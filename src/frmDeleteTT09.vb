' A Windows Forms dialog that deletes one dated tax-table entry chosen from a drop-down list. The
' caller fills the list through one of the LoadSiblings overloads, which can also preselect an
' entry. The Delete toolbar button or menu item asks for confirmation, reads the date back out of
' the chosen text, and sends the delete to the server. On success the form raises
' TXCASTRSTable_Deleted and drops the entry from the list; on failure it raises DeleteFailed.
' Delete and the click handler share the _CallingServer flag, which stops a second delete from
' starting while one is still running.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmDeleteTT09
    Private _SSManager As TELTANORStatusStripManager
    Public Event TXCASTRSTable_Deleted(ByVal DeletedItem As String)
    Public Event DeleteFailed(ByVal msg As String)

    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""

    ''' <summary>
    ''' ParseDate returns this value when the selected text holds no readable date.
    ''' </summary>
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE

    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, _
                    ByVal SelectedItem As String)
        ' A blank first entry lets the list show no selection, and Delete refuses to run with
        ' that.
        Dim li As New SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Add(li)

        ' Blank items are skipped, so the list keeps only the one blank entry added above.
        For Each li In Siblings
            If Not BlankStringValue(li.ToString) Then
                qddSiblings.Items.Add(li)
            End If
        Next

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each string holds a date in its first 30 characters and a description from character 31 on.
    ''' Strings with no date there are dropped. The SortedDictionary puts the entries in date order,
    ''' and two strings with the same date make Add throw.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, _
                           ByVal SelectedItem As String)

        Dim sli As SharedClasses.TELTANORListItem
        Dim li As New SharedClasses.TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(li)
            Dim sd As New SortedDictionary(Of Date, String)
            Dim dd As Date
            Dim strValue As String
            For i As Integer = 0 To UBound(Siblings)
                If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                    sd.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
                End If
            Next
            For Each dd In sd.Keys
                strValue = sd(dd)
                ' ParseDate later splits this "date : description" text at the first colon.
                sli = New SharedClasses.TELTANORListItem(FormatTELTANORDate(dd) & " : " & strValue.ToString)
                .Items.Add(sli)
            Next
            If .Items.Count > 0 Then
                ' The form is at least 350 pixels wide; otherwise it is the longest item plus 64.
                ' For example, a 400-pixel item gives 464.
                Dim lw As Integer = GetLongestItem(qddSiblings) + 20
                Dim w As Integer = Math.Max(350, lw + 44)
                Me.Width = w
            End If

            If SelectedItem.Trim <> "" Then
                SelectItemByString(qddSiblings, SelectedItem.Trim, True, True)
            End If
        End With
    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.Form_Specific, TELTANOREnumerations.DATA_FORM_MODE.dfmDELETE_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.Form_Specific, TELTANOREnumerations.DATA_FORM_MODE.dfmDELETE_MODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub

#Region "For _SSManager"
    Private Sub frmDeleteTT09_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetUpStatusStrips()
        SetupIcons()
        ' _Title comes from a field initializer, so it is already set when Load runs.
        Label1.Text = "Delete this " & _Title
    End Sub
    Private Sub tsbDelete_Click(ByVal sender As Object, _
                          ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Delete()
        Catch ex As Exception
            ' Clearing the flag here stops an exception from blocking every later delete.
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
    End Sub
#End Region

#Region "Data Routines"

    Private _CallingServer As Boolean
    Private _Title As String = "Payroll Tax Rate Maintenance - STRS California (TT09/C)"
    Private Sub Delete()
        If Not _CallingServer Then
            If qddSiblings.Text = "" Then
                MessageBox.Show("An existing Tax Table must be selected")
                Exit Sub
            End If

            Dim siblingValue As String = qddSiblings.Text
            If MessageBox.Show("Delete " & siblingValue & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            ' This flag blocks a second delete while a server call is still running. It is cleared
            ' when the call returns, or by the Catch in tsbDelete_Click when it throws.
            _CallingServer = True
            Dim dte As Date = ParseDate(siblingValue)

            ' Only the reply "03" counts as success. Any other reply is reported through
            ' _LastErrorInfo. The date goes to the server as a CCYYMMDD string.
            If CallForTXCASTRSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(dte)) = "03" Then
                MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RaiseEvent TXCASTRSTable_Deleted(siblingValue)
                ' The entry is removed only after the server confirms the delete, so a failed
                ' delete leaves the list unchanged.
                RemoveListitem(qddSiblings, siblingValue)
            Else
                RaiseEvent DeleteFailed(_LastErrorInfo)
                MessageBox.Show((_LastErrorInfo))
            End If
            _CallingServer = False
        End If
    End Sub

    ''' <summary>
    ''' For example, "03/15/2021 : Rates" has its first colon at position 12, which leaves
    ''' "03/15/2021" to parse. Text with no colon is tried whole. Text that still fails IsDate gives
    ''' zerodate.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim itemValue As String = SelectedItem

        Dim ipos As Integer = InStr(itemValue, ":")
        If ipos > 0 Then
            itemValue = Strings.Left(itemValue, ipos - 1).Trim
        End If
        If IsDate(itemValue) Then
            Return CDate(itemValue)
        End If
        Return zerodate
    End Function
#End Region


End Class
