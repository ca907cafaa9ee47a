' Fills the edit form for one master-file record from `_PAFAction`, builds the sibling picker, and
' reacts to user edits. `LoadSiblings` and `Setdata` raise `_FormLoading` while they fill
' controls, and reset it when they finish. The change handlers still set `Dirty` during that fill,
' so `Setdata` clears `Dirty` at the end. Each of the six field combos enables or disables its
' title box and fills its description box from the combo's bound `DataTable`. Choosing `$FREETEXT`
' in the first combo clears and disables the other five. The comment box is kept to three lines:
' each edit re-wraps the text into `strHoldArray`, and too many lines restores the text saved at
' the last key press.
Imports System.Data.SqlClient
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Forms
Imports TELTANORSystem.GUI.FormsSupport
Imports TELTANORSystem.MasterFiles
Imports TELTANORSystem.Protocols
Partial Public Class frmPFMF
 Inherits System.Windows.Forms.Form
 Implements _IComplicatedMasterFile

#Region "Controls"
#End Region

#Region "Properties"

#End Region

#Region "Interface definition"
 ''' <summary>
 ''' Each entry in `pstrSibs` is read at fixed widths: characters 1-30 are the key and 31-60 the
 ''' description, both right-trimmed. For example, "AB" padded to 30 followed by "Alpha" gives Key
 ''' "AB" and Description "AB - Alpha". An empty array (`UBound` -1) adds no rows. Any failure is
 ''' swallowed, leaving whatever was built so far.
 ''' </summary>
 Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
   Try
     _FormLoading = True
     _Siblings = New DataTable
     With _Siblings
       .Clear()
       .Columns.Add("Key", System.Type.GetType("System.String"))
       .Columns.Add("Description", System.Type.GetType("System.String"))
       Dim i As Integer
       Dim drwNew As DataRow
       For i = 0 To UBound(pstrSibs)
         Dim strVal As String = pstrSibs(i)
         drwNew = .NewRow
         ' `Mid` past the end of the string returns "", so an entry shorter than 31 characters
         ' gets an empty text after the " - ".
         drwNew.Item("Key") = RTrim(Mid(strVal, 1, 30))
         drwNew.Item("Description") = RTrim(Mid(strVal, 1, 30)) & " - " & RTrim(Mid(strVal, 31, 30))
         .Rows.Add(drwNew)
       Next i
     End With
     With cboSiblings
       .Clear()
       .DataSource = _Siblings
       .ValueMember = "Key"
       .DisplayMember = "Description"
       Try
         ' Preselects the sibling whose key equals the first cell of the main form grid's current
         ' row; if that lookup throws, the combo keeps its default selection.
         .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
       Catch ex As Exception
         'No siblings...
       End Try
     End With
   Catch ex As Exception
     'No siblings
   Finally
     ' Reset in `Finally` so that a failed load still leaves the comment-line check in
     ' `txtAddtDesc_TextChanged` active.
     _FormLoading = False
   End Try
 End Sub

 Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
   'N/A
 End Sub

 ''' <summary>
 ''' Values come from `_PAFAction`; in Impact mode the name, code and abbreviation boxes keep their
 ''' current text and only the remaining fields are refilled.
 ''' </summary>
 Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
   Try
     _FormLoading = True
     With _PAFAction
       If Mode <> TELTANOREnumerations.DATA_FORM_MODE.Impact Then
         txtName.Text = .Name
         txtCode.Text = .Code
         qtxtAbbr.Text = .NameAbbr
       End If
       ' The three `AddDesc` entries are joined with newlines, and a blank second or third entry
       ' is skipped so the box gets no trailing empty lines. The three-line check is bypassed here
       ' because `_FormLoading` is set.
       txtAddtDesc.Text = .AddDesc(0)
       If Trim(.AddDesc(1)) <> "" Then
         txtAddtDesc.Text &= ControlChars.NewLine & .AddDesc(1)
       End If
       If Trim(.AddDesc(2)) <> "" Then
         txtAddtDesc.Text &= ControlChars.NewLine & .AddDesc(2)
       End If
       qcmbBoardAgenda.SelectedValue = .BoardAgenda
       qcmbPAFCategory.SelectedValue = .PafCategory
       ' Index `intI` maps to control suffix `intI + 1`, so `FieldName(0)` goes to `qcmbField1`,
       ' `qtxtFieldDesc1` and `qtxtPAFTitle1`. When a combo is not found in `GroupBox1`, its title
       ' box is skipped as well.
       For intI As Integer = 0 To 5
         Dim strCtrlName As String = "qcmbField" & (intI + 1).ToString
         If GroupBox1.Controls.ContainsKey(strCtrlName) Then
           Dim txt As TELTANORComboBox = CType(GroupBox1.Controls.Item(strCtrlName), TELTANORComboBox)
           ' Assigning `SelectedValue` raises that combo's `SelectedValueChanged` handler, which
           ' also enables or clears the matching title and description boxes.
           txt.SelectedValue = Trim(.FieldName(intI))
           If .FieldName(intI) <> "" Then
             strCtrlName = "qtxtFieldDesc" & (intI + 1).ToString
             If GroupBox1.Controls.ContainsKey(strCtrlName) Then
               Dim tbl As DataTable = CType(txt.DataSource, DataTable)
               Dim drw() As DataRow
               ' The row lookup uses the same "Value = '...'" filter as the combo handlers; the
               ' first matching row supplies the description, and no match leaves the box
               ' unchanged.
               Dim strExpression As String = "Value = '" & Trim(.FieldName(intI)) & "'"
               drw = tbl.Select(strExpression)
               If Not drw Is Nothing Then
                 If drw.Length > 0 Then
                   CType(GroupBox1.Controls.Item(strCtrlName), TELTANORTextBox).Text = drw(0).Item("Description").ToString
                 End If
               End If
             End If
           End If
           strCtrlName = "qtxtPAFTitle" & (intI + 1).ToString
           If GroupBox1.Controls.ContainsKey(strCtrlName) Then
             CType(GroupBox1.Controls.Item(strCtrlName), TELTANORTextBox).Text = .PafTitle(intI)
           End If
         End If
       Next
     End With
     ' The status-strip audit text is built from the record's audit id, date and time.
     tslAudit.Text = CreateAuditInfo(_PAFAction.AuditId, _PAFAction.AuditDate, _PAFAction.AuditTime)
     ' Cleared only after all fields are filled, because assigning combo values and text raises
     ' the change handlers, which mark the form dirty. If filling fails part way it stays set.
     Dirty = False
   Catch ex As Exception
     ' Setdata shows the error and returns; the controls filled so far stay as they are.
     MsgBox("The record could not be fully loaded: " & ex.Message, MsgBoxStyle.Exclamation, "TELTANOR")
   Finally
     _FormLoading = False
   End Try
 End Sub

 ''' <summary>
 ''' Detaches itself from the server-timeout notification and clears the shared `_IsProcessing` flag
 ''' so processing can start again. A failure to remove the handler is ignored.
 ''' </summary>
 Friend Shared Sub HandleTimeout(sender As Object)
   Try
     RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
   Catch ex As Exception

   End Try
   _IsProcessing = False
 End Sub
#End Region

#Region "Control events"
 ''' <summary>
 ''' One handler serves the code, name, abbreviation and six title boxes. Programmatic text changes
 ''' in `Setdata` also reach it.
 ''' </summary>
 Private Sub txtCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCode.TextChanged, qtxtAbbr.TextChanged, txtName.TextChanged, qtxtPAFTitle2.TextChanged, qtxtPAFTitle6.TextChanged, qtxtPAFTitle5.TextChanged, qtxtPAFTitle4.TextChanged, qtxtPAFTitle3.TextChanged, qtxtPAFTitle1.TextChanged
   Me.Dirty = True
 End Sub

 ''' <summary>
 ''' `KeyPress` is raised before the typed character reaches the box, so this saves the text as it
 ''' was before the keystroke; `txtAddtDesc_TextChanged` restores it when the line limit is
 ''' exceeded.
 ''' </summary>
 Private Sub txtAddtDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddtDesc.KeyPress
   strHoldtxtComments = txtAddtDesc.Text
 End Sub

 Private Sub txtAddtDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddtDesc.TextChanged
   Me.Dirty = True
   LoadCommentsIntoArray()
   ' `lngBlankLines` is the line limit of 3, and `UBound(strHoldArray) + 1` is the wrapped line
   ' count. Four lines give 3 - 4 = -1, which is below zero, so the edit is reverted.
   lngBlankLines = 4 - 1
   If Not _FormLoading AndAlso lngBlankLines - (UBound(strHoldArray) + 1) < 0 Then
     ' Assigning `Text` re-enters this handler. The restored text is within the limit, so the
     ' inner call passes without a message.
     txtAddtDesc.Text = strHoldtxtComments
     MsgBox("Only 3 lines are allowed.", MsgBoxStyle.Exclamation, "TELTANOR")
     Exit Sub
   End If
 End Sub

 ''' <summary>
 ''' Wraps the comment text into `strHoldArray`, one element per line of at most 50 characters. A CR
 ''' ends a line, an LF is dropped, and a line longer than 50 breaks at its last space. The return
 ''' value is always ""; callers use `strHoldArray`.
 ''' </summary>
 Private Function LoadCommentsIntoArray() As String

   Dim strAppendIt As String = ""
   Dim lngCount As Long = 0
   Dim i As Integer
   Dim intCurrentArrayIndex As Integer = 0
   Dim blnHardReturn As Boolean = False
   Dim strFieldValue As String
   Dim lngFound As Integer

   ' Starts with one empty element, so empty text still counts as one line.
   ReDim strHoldArray(0)

   strFieldValue = txtAddtDesc.Text

   For i = 1 To Len(strFieldValue)
     Dim strChar As String = Mid$(strFieldValue, i, 1)
     ' A CR on a line with no characters stores an empty element, so blank lines count toward the
     ' limit.
     If strChar = vbCr Then
       'hard return
       blnHardReturn = True
     ElseIf strChar <> vbLf Then
       strAppendIt &= strChar
       lngCount += 1
     End If
     Dim theRest As String = ""
     ' When the 51st character arrives without a space, the line keeps characters 1-50 and
     ' character 51 carries over. With the last space at 45, the line keeps 1-45 and characters
     ' 46-51 carry over (52 - 45 - 1 = 6 characters).
     If lngCount > 50 Then
       lngFound = InStrRev(strAppendIt, " ")
       If lngFound = 0 Then
         theRest = Mid$(strAppendIt, 51, 1)
         strAppendIt = Mid$(strAppendIt, 1, 50)
         blnHardReturn = True
       Else
         theRest = Mid$(strAppendIt, lngFound + 1, 52 - lngFound - 1)
         strAppendIt = Mid$(strAppendIt, 1, lngFound)
         blnHardReturn = True
       End If
     End If
     If blnHardReturn Then
       ReDim Preserve strHoldArray(intCurrentArrayIndex)
       strHoldArray(intCurrentArrayIndex) = strAppendIt
       intCurrentArrayIndex += 1
       lngCount = 0
       blnHardReturn = False
       strAppendIt = ""
     End If
     ' The carried text starts the next line and its length restarts the count. If the break falls
     ' exactly on a space, nothing carries over.
     If Trim(theRest) <> "" Then
       strAppendIt = theRest
       lngCount = Len(theRest)
     End If
   Next

   ' Text after the last break becomes the final line unless it is only whitespace.
   If Trim(strAppendIt) <> "" Then
     ReDim Preserve strHoldArray(intCurrentArrayIndex)
     strHoldArray(intCurrentArrayIndex) = strAppendIt
     intCurrentArrayIndex += 1
   End If
   LoadCommentsIntoArray = ""
 End Function


 ''' <summary>
 ''' Joins `txtCode1` to `txtCode5`, each padded on the right to 4 characters, skipping any that are
 ''' not on the form. For example, "A" and "BC" give "A   BC  ". Longer text is not cut.
 ''' </summary>
 Private Function GetCurrentCode() As String
   Dim strCtrlName As String
   Dim i As Integer
   GetCurrentCode = ""
   For i = 1 To 5
     strCtrlName = "txtCode" & i.ToString
     If Me.Controls.ContainsKey(strCtrlName) Then
       With CType(Me.Controls.Item(strCtrlName), TELTANORTextBox)
         GetCurrentCode &= .Text.PadRight(4, " "c)
       End With
     End If
   Next
 End Function

 ''' <summary>
 ''' Clearing the first combo disables and empties its title and description and re-enables combos
 ''' 2-6.
 ''' </summary>
 Private Sub qcmbField1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField1.SelectedValueChanged
   Dirty = True
   If qcmbField1.SelectedValue Is Nothing OrElse qcmbField1.SelectedValue.ToString = "" Then
     qtxtPAFTitle1.Enabled = False
     qtxtPAFTitle1.Text = ""
     qtxtFieldDesc1.Text = ""
     qcmbField2.Enabled = True                 'Enable all other fields. Also see below condition
     qcmbField3.Enabled = True
     qcmbField4.Enabled = True
     qcmbField5.Enabled = True
     qcmbField6.Enabled = True
   Else
     'Load the description
     If qcmbField1.SelectedValue.ToString = "$FREETEXT" Then
       ' `$FREETEXT` disables combos 2-6 and sets each to "", which raises their handlers and
       ' clears their titles and descriptions. `qtxtPAFTitle1` and `qtxtFieldDesc1` keep their
       ' state.
       qcmbField2.Enabled = False
       qcmbField3.Enabled = False
       qcmbField4.Enabled = False
       qcmbField5.Enabled = False
       qcmbField6.Enabled = False
       qcmbField2.SelectedValue = ""
       qcmbField3.SelectedValue = ""
       qcmbField4.SelectedValue = ""
       qcmbField5.SelectedValue = ""
       qcmbField6.SelectedValue = ""
     Else
       qcmbField2.Enabled = True               'Enable all other fields.
       qcmbField3.Enabled = True
       qcmbField4.Enabled = True
       qcmbField5.Enabled = True
       qcmbField6.Enabled = True
       qtxtPAFTitle1.Enabled = True
       ' The combo's `DataSource` must be a `DataTable` with `Value` and `Description` columns.
       ' The first row matching the selected value supplies the description, and no match leaves
       ' it unchanged.
       Dim tbl As DataTable = CType(qcmbField1.DataSource, DataTable)
       Dim drw() As DataRow
       Dim strExpression As String = "Value = '" & qcmbField1.SelectedValue.ToString & "'"
       drw = tbl.Select(strExpression)
       If Not drw Is Nothing Then
         If drw.Length > 0 Then
           qtxtFieldDesc1.Text = drw(0).Item("Description").ToString
         End If
       End If
     End If
   End If
 End Sub

 ''' <summary>
 ''' Combos 2-6 follow the first combo's pattern without affecting the other combos: an empty
 ''' selection disables and clears its title and description, and any other value enables the title
 ''' and looks up the description.
 ''' </summary>
 Private Sub qcmbField2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField2.SelectedValueChanged
   Dirty = True
   If qcmbField2.SelectedValue Is Nothing OrElse qcmbField2.SelectedValue.ToString = "" Then
     qtxtPAFTitle2.Enabled = False
     qtxtPAFTitle2.Text = ""
     qtxtFieldDesc2.Text = ""
   Else
     qtxtPAFTitle2.Enabled = True
     Dim tbl As DataTable = CType(qcmbField2.DataSource, DataTable)
     Dim drw() As DataRow
     Dim strExpression As String = "Value = '" & qcmbField2.SelectedValue.ToString & "'"
     drw = tbl.Select(strExpression)
     If Not drw Is Nothing Then
       If drw.Length > 0 Then
         qtxtFieldDesc2.Text = drw(0).Item("Description").ToString
       End If
     End If
   End If
 End Sub

 Private Sub qcmbField3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField3.SelectedValueChanged
   Dirty = True
   If qcmbField3.SelectedValue Is Nothing OrElse qcmbField3.SelectedValue.ToString = "" Then
     qtxtPAFTitle3.Enabled = False
     qtxtPAFTitle3.Text = ""
     qtxtFieldDesc3.Text = ""
   Else
     qtxtPAFTitle3.Enabled = True
     Dim tbl As DataTable = CType(qcmbField3.DataSource, DataTable)
     Dim drw() As DataRow
     Dim strExpression As String = "Value = '" & qcmbField3.SelectedValue.ToString & "'"
     drw = tbl.Select(strExpression)
     If Not drw Is Nothing Then
       If drw.Length > 0 Then
         qtxtFieldDesc3.Text = drw(0).Item("Description").ToString
       End If
     End If
   End If
 End Sub

 Private Sub qcmbField4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField4.SelectedValueChanged
   Dirty = True
   If qcmbField4.SelectedValue Is Nothing OrElse qcmbField4.SelectedValue.ToString = "" Then
     qtxtPAFTitle4.Enabled = False
     qtxtPAFTitle4.Text = ""
     qtxtFieldDesc4.Text = ""
   Else
     qtxtPAFTitle4.Enabled = True
     Dim tbl As DataTable = CType(qcmbField4.DataSource, DataTable)
     Dim drw() As DataRow
     Dim strExpression As String = "Value = '" & qcmbField4.SelectedValue.ToString & "'"
     drw = tbl.Select(strExpression)
     If Not drw Is Nothing Then
       If drw.Length > 0 Then
         qtxtFieldDesc4.Text = drw(0).Item("Description").ToString
       End If
     End If
   End If
 End Sub

 Private Sub qcmbField5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField5.SelectedValueChanged
   Dirty = True
   If qcmbField5.SelectedValue Is Nothing OrElse qcmbField5.SelectedValue.ToString = "" Then
     qtxtPAFTitle5.Enabled = False
     qtxtPAFTitle5.Text = ""
     qtxtFieldDesc5.Text = ""
   Else
     qtxtPAFTitle5.Enabled = True
     Dim tbl As DataTable = CType(qcmbField5.DataSource, DataTable)
     Dim drw() As DataRow
     Dim strExpression As String = "Value = '" & qcmbField5.SelectedValue.ToString & "'"
     drw = tbl.Select(strExpression)
     If Not drw Is Nothing Then
       If drw.Length > 0 Then
         qtxtFieldDesc5.Text = drw(0).Item("Description").ToString
       End If
     End If
   End If
 End Sub

 ''' <summary>
 ''' `qtxtPAFTitle6` is also wired to the shared text handler, so clearing it here marks the form
 ''' dirty a second time.
 ''' </summary>
 Private Sub qcmbField6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbField6.SelectedValueChanged
   Dirty = True
   If qcmbField6.SelectedValue Is Nothing OrElse qcmbField6.SelectedValue.ToString = "" Then
     qtxtPAFTitle6.Enabled = False
     qtxtPAFTitle6.Text = ""
     qtxtFieldDesc6.Text = ""
   Else
     qtxtPAFTitle6.Enabled = True
     Dim tbl As DataTable = CType(qcmbField6.DataSource, DataTable)
     Dim drw() As DataRow
     ' The selected value is placed inside single quotes as a `DataTable.Select` filter on the
     ' `Value` column.
     Dim strExpression As String = "Value = '" & qcmbField6.SelectedValue.ToString & "'"
     drw = tbl.Select(strExpression)
     If Not drw Is Nothing Then
       If drw.Length > 0 Then
         qtxtFieldDesc6.Text = drw(0).Item("Description").ToString
       End If
     End If
   End If
 End Sub

#End Region

End Class
