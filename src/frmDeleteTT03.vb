' Lets the user pick an existing OASDI/Medicare tax table entry by its start effective date and
' delete it through a server call. A caller fills the drop-down through one of the LoadSiblings
' overloads. The Delete toolbar button or menu item then runs Delete, which confirms with the
' user, parses the date back out of the selected text and sends it as a CCYYMMDD string. The
' _CallingServer flag blocks a second delete while one is in progress. Results are reported both
' through the FICATable_Deleted and DeleteFailed events and through message boxes.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports System.Collections.Generic


Partial Public Class frmDeleteTT03
  Public Event FICATable_Deleted(ByVal DeletedItem As String)
  Public Event DeleteFailed(ByVal msg As String)

  Dim _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
  Public Di As String = ""
  Public FY As String = ""
  Public MFID As String = ""
  Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
  Private _CallingServer As Boolean
  Private _Title As String = "OASDI/Medicare Tax Table (TT03/C)"

  ''' <summary>
  ''' Adds a blank first entry, then copies every non-blank item from another list; unlike the
  ''' string overload, it does not clear items already present.
  ''' </summary>
  Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
    Dim q As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
    qddSiblings.Items.Add(q)
    For Each q In Siblings
      If Not CoreRoutines.BlankStringValue(q.ToString) Then
        qddSiblings.Items.Add(q)
      End If
    Next
    If SelectedItem.Trim <> "" Then
      SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
    End If
  End Sub

  ''' <summary>
  ''' Each string holds a date in its first 30 characters and a description from character 31 on;
  ''' strings whose first part is not a date are dropped.
  ''' </summary>
  Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
    Dim i As Integer
    Dim q As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
    With qddSiblings
      .Items.Clear()
      .Items.Add(q)

      ' The sorted dictionary lists entries oldest date first; two strings with the same date make
      ' Add throw.
      Dim Dates As New SortedDictionary(Of Date, String)
      Dim DateVal As Date
      Dim DisplVal As String
      For i = 0 To UBound(Siblings)
        If IsDate(Trim(Strings.Mid(Siblings(i), 1, 30))) Then
          Dates.Add(CDate(Trim(Strings.Mid(Siblings(i), 1, 30))), Trim(Strings.Mid(Siblings(i), 31)))
        End If
      Next
      For Each DateVal In Dates.Keys
        DisplVal = Dates.Item(DateVal)
        ' The "date : description" format is what ParseDate later splits on the first colon.
        q = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(DateVal) & " : " & DisplVal.ToString)
        .Items.Add(q)
      Next

      ' The blank entry keeps the count above zero, so the width is always recomputed: the longest
      ' item plus 64, but at least 350, e.g. a 300-pixel item gives 364.
      If .Items.Count > 0 Then
        Dim ll As Integer = GetLongestItem(qddSiblings) + 20
        Dim nw As Integer = System.Math.Max(350, ll + 44)

        Me.Width = nw
      End If
      If SelectedItem.Trim <> "" Then
        SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
      End If

    End With

  End Sub

  Private Sub SetUpStatusStrips()
    _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.SingleForm, DATA_FORM_MODE.ViewMode)
    _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, _
                                                  True, True, TELTANOREnumerations.TELTANORStatusStripMode.SingleForm, TELTANOREnumerations.DATA_FORM_MODE.ViewMode)
    _SSManager.DataAccessModePanel.Visible = True
    _SSManager.DataAccessModePanel.Text = "Delete"
  End Sub

  Private Sub frmDeleteTT03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    SetUpStatusStrips()
    SetupIcons()
    Label1.Text = "Delete this " & _Title
  End Sub

  Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
    Try
      Me.Delete()
    Catch ex As Exception
      ' Clearing the flag here stops an exception from leaving the form unable to delete again.
      _CallingServer = False
      RaiseEvent DeleteFailed(ex.Message)
      MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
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
    ' Ignores a click while an earlier server call has not yet finished.
    If _CallingServer Then Exit Sub

    If qddSiblings.Text = "" Then
      MessageBox.Show("An existing Tax Table must be selected")
      Exit Sub
    End If
    Dim VerifyDelete As String
    VerifyDelete = qddSiblings.Text
    Dim Response As DialogResult = MessageBox.Show("Delete " & VerifyDelete & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

    If Response = Windows.Forms.DialogResult.No Then Exit Sub

    _CallingServer = True
    ' If no date can be parsed from the selected text, the zero date is what gets sent to the
    ' server.
    Dim StartEffDt As Date = ParseDate(VerifyDelete)
    Dim StartEffDtStr As String = getCCYYMMDDStringFromDate(StartEffDt)
    Dim Status As String = GlobalServerCalls.CallForFICATable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, StartEffDtStr)

    ' Only status "03" counts as success; any other status is reported using the server calls'
    ' last error text.
    If Status = "03" Then
      System.Windows.Forms.MessageBox.Show("Record Deleted", "Delete", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
      RaiseEvent FICATable_Deleted(VerifyDelete)

      ' Removes the deleted entry so it cannot be chosen a second time.
      RemoveListitem(qddSiblings, VerifyDelete, "")
    Else

      RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
      System.Windows.Forms.MessageBox.Show(GlobalServerCalls._LastErrorInfo)
    End If

    _CallingServer = False

  End Sub

  ''' <summary>
  ''' Takes the text before the first colon, or the whole string if there is none, e.g. "01/01/2020
  ''' : Rates" gives 01/01/2020; unparseable text yields the zero date.
  ''' </summary>
  Private Function ParseDate(ByVal SelectedItem As String) As Date
    Dim DateString As String = SelectedItem
    Dim Point As Integer = InStr(DateString, ":")
    If Point > 0 Then
      DateString = Strings.Left(DateString, Point - 1).Trim
    End If
    If IsDate(DateString) Then
      ParseDate = CDate(DateString)
    Else
      ParseDate = zerodate
    End If
  End Function

End Class
