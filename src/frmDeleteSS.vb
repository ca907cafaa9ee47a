' A Windows Forms dialog for deleting a whole salary schedule-model, one range within it, or all
' of its ranges, through the masterfile server. The caller sets Di, FY and MFID, then fills the
' schedule-model drop-down through the ScheduleModels property, which selects an item and loads
' that schedule-model's ranges into the range drop-down. After each reload the range list starts
' with the two action entries "Delete Salary Schedule" and "Delete All Ranges", followed by the
' ranges. Delete and DeleteAllRanges ask the user to confirm, call the server, update both lists,
' raise events and reload the ranges. The _CallingServer flag makes these routines and
' GetRangeDefs return at once while a server call or reload is in progress.
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.FormRoutines
Imports TELTANORSystem.Databases.HRRECS_PA
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports System.Windows.Forms


Partial Public Class frmDeleteSS
    Public Event ScheduleModel_Deleted(ByVal Schedule As String, ByVal Model As String)
    ''' <summary>
    ''' RangeNo is the four-character range that was deleted, or "AllRangesDeleted" after
    ''' DeleteAllRanges succeeds.
    ''' </summary>
    Public Event Range_Deleted(ByVal Schedule As String, ByVal Model As String, ByVal RangeNo As String)
    ''' <summary>
    ''' Carries either the server's error text or an exception message.
    ''' </summary>
    Public Event DeleteFailed(ByVal msg As String)

    ''' <summary>
    ''' Di and FY go into both the masterfile key and the schedule matrix request, so they must be
    ''' set before any delete or reload.
    ''' </summary>
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""
    ''' <summary>
    ''' Range to reselect on the next range load for _SchedModel; GetRangeDefs clears it once it has
    ''' been used.
    ''' </summary>
    Private _RangeNo As String = ""
    Private _SchedModel As String = ""
    Private _ScheduleModelDroppedDown As Boolean
    Private _OriginalScheduleModelIndex As Integer
    ''' <summary>
    ''' Re-entry guard that is set during server calls and during range reloads.
    ''' </summary>
    Private _CallingServer As Boolean

    ''' <summary>
    ''' Items exactly 60 characters long are treated as two 30-character fields and shown as "first:
    ''' second" with both parts trimmed. For example, "01-02" padded to 30 plus "TEACHERS" padded to
    ''' 30 becomes "01-02: TEACHERS". Other non-blank items are added unchanged.
    ''' </summary>
    Public WriteOnly Property ScheduleModels(ByVal SelectedItem As String, Optional ByVal RangeNo As String = "") As String()
        Set(ByVal value As String())
            Dim temp As String
            Dim width As Integer

            qddScheduleModel.Clear()
            _RangeNo = RangeNo
            ' Only the first five characters are kept, for example "01-02", so the value can match
            ' Schedule + "-" + Model in GetRangeDefs.
            _SchedModel = Mid(SelectedItem, 1, 5)

            For Each temp In value
                If temp IsNot Nothing Then
                    If Not BlankStringValue(temp) Then
                        If temp.Length = 60 Then temp = Microsoft.VisualBasic.Left(temp, 30).Trim + ": " + Mid(temp, 31).Trim

                        qddScheduleModel.AddItem(temp)
                    End If
                End If
            Next

            ' The 20-pixel pad leaves room beside the longest item; the drop-down is widened but
            ' never narrowed.
            width = GetLongestItem(qddScheduleModel) + 20
            If width > qddScheduleModel.Width Then qddScheduleModel.Width = width

            SizeMe()

            SelectItemByString(qddScheduleModel, SelectedItem, True, True, -1)
            ' Called directly so the range list is loaded for the selection made in code.
            qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)
        End Set
    End Property

    Private Sub frmDeleteSS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetupIcons()
    End Sub

    ''' <summary>
    ''' Shared by the toolbar button and the menu item. If an exception escapes, the guard is
    ''' cleared so later deletes can still run.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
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
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    ''' <summary>
    ''' The schedule is taken from characters 1-2 of the selected text and the model from characters
    ''' 4-5. For example, "01-02: TEACHERS" gives "01" and "02".
    ''' </summary>
    Private Sub Delete()
        If _CallingServer Then Exit Sub
        If qddScheduleModel.SelectedIndex < 0 Then Exit Sub

        Dim Schedule As String = Microsoft.VisualBasic.Left(qddScheduleModel.Text, 2)
        Dim Model As String = Mid(qddScheduleModel.Text, 4, 2)
        Dim Range As String
        Dim indx As Integer
        Dim r As DialogResult
        Dim RangeDeleted As Boolean
        Dim KeyCode As String = Space(2)
        Dim EffDate As String = Space(16)

        If qddRange.Text = "Delete All Ranges" Then
            DeleteAllRanges()
            Exit Sub
        End If

        ' Choosing the whole-schedule entry, or having no range text, sends a four-space range,
        ' which targets the schedule record itself.
        If qddRange.Text = "Delete Salary Schedule" OrElse BlankStringValue(qddRange.Text) Then
            Range = "    "
        Else
            'range has been selected
            Range = Microsoft.VisualBasic.Left(qddRange.Text, 4)
            RangeDeleted = True
        End If

        If Range.Trim > "" Then
            'message will indicate range deleted
            r = MessageBox.Show("Delete Range " + Range + vbCrLf + _
                "from" + vbCrLf + _
                "Schedule " + Schedule + " Model " + Model + "?", _
                "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        Else
            r = MessageBox.Show("Delete Salary Schedule " + Schedule + "-" + Model + "?", _
                "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        End If

        If r = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim recCall As New RecordCall
        With recCall
            .MFID = MFID
            .District = Di
            .FY = FY
            ' The key is district + FY + schedule + model + a two-space key code + a
            ' four-character range. For the whole schedule, the range part is four spaces.
            .MFKey = .District + .FY + Schedule + Model + KeyCode + Range
            .RC_AdditionalData = ""
        End With

        _CallingServer = True
        ' A reply of "03" is treated as success; any other reply reports _LastErrorInfo.
        If CallForMasterfileRecord(recCall, MFOption.MF_OPTION_DELETE, 0, 0) = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If RangeDeleted Then
                ' The selection is cleared before the item is removed. The same index is then
                ' reselected, so the next range moves into place. If the last item was removed,
                ' index 0, the "Delete Salary Schedule" entry, is selected instead.
                indx = qddRange.SelectedIndex
                qddRange.SelectedIndex = -1
                qddRange.RemoveItem(indx)
                RaiseEvent Range_Deleted(Schedule, Model, Range)
                Try
                    If indx < qddRange.Items.Count Then
                        qddRange.SelectedIndex = indx
                    Else
                        qddRange.SelectedIndex = 0
                    End If
                Catch ex As Exception
                    Dim temp As Object = ex
                End Try
                ' This remembers the new range selection, so the reload triggered at the end of
                ' Delete selects it again instead of index 0.
                _RangeNo = qddRange.Text
                _SchedModel = Schedule + "-" + Model
            Else
                ' After a whole schedule is deleted, the ranges are reset and a neighbouring
                ' schedule is selected. When the list becomes empty, the GoTo skips the selection
                ' step.
                ClearRanges()
                indx = qddScheduleModel.SelectedIndex
                qddScheduleModel.SelectedIndex = -1
                If indx >= 0 Then qddScheduleModel.RemoveItem(indx)
                RaiseEvent ScheduleModel_Deleted(Schedule, Model)
                Try
                    If qddScheduleModel.Items.Count = 0 Then
                        GoTo Empty
                    ElseIf indx < qddScheduleModel.Items.Count Then
                        qddScheduleModel.SelectedIndex = indx
                    Else
                        qddScheduleModel.SelectedIndex = 0
                    End If
                Catch ex As Exception
                    Dim temp As Object = ex
                End Try
Empty:
            End If
        Else
            RaiseEvent DeleteFailed(_LastErrorInfo)
            MessageBox.Show(_LastErrorInfo)
        End If
        ' The guard must be cleared before the reload, because GetRangeDefs exits while it is set.
        ' The reload also clears the ranges when no schedule is left.
        _CallingServer = False
        qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    Private Sub DeleteAllRanges()
        Dim done As Boolean

        Try
            If _CallingServer Then Exit Sub
            Dim Schedule As String = Microsoft.VisualBasic.Left(qddScheduleModel.Text, 2)
            Dim Model As String = Mid(qddScheduleModel.Text, 4, 2)
            Dim deleted As Boolean

            ' Subtracting the two action entries leaves the real range count; zero means there is
            ' nothing to delete.
            If qddRange.Items.Count - 2 = 0 Then
                MessageBox.Show("No ranges to delete!", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show("Delete ALL ranges from Salary Schedule " + Schedule + "-" + Model + "?", _
                "Confirm Delete All Ranges", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

            _CallingServer = True
            ' done records that this routine set the guard, so Finally clears it even if the
            ' server call throws. Early exits before this point leave the guard unchanged.
            done = True

            ' Returns whether the call succeeded; on failure, the reason is read from
            ' _DeleteAllSSRangesResultErrorMsg.
            deleted = DeleteAllSSRanges(EntryPoint._MySocketProxy, Di, FY, Schedule, Model)

            _CallingServer = False

            If deleted Then
                MessageBox.Show("All Ranges Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearRanges()
                RaiseEvent Range_Deleted(Schedule, Model, "AllRangesDeleted")
            Else
                RaiseEvent DeleteFailed(_DeleteAllSSRangesResultErrorMsg)
                MessageBox.Show(_DeleteAllSSRangesResultErrorMsg)
            End If
            qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)
            Exit Sub
        Catch ex As Exception
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If done Then _CallingServer = False
        End Try

    End Sub

    Private Sub qddScheduleModel_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddScheduleModel.SelectionChangeCommitted
        ' Committing a selection reloads its ranges; with nothing selected, only the two action
        ' entries remain.
        If qddScheduleModel.SelectedIndex >= 0 Then GetRangeDefs() Else ClearRanges()
    End Sub
    Private Sub GetRangeDefs()
        ' Returns silently while another server operation is running, so the list keeps its
        ' current contents.
        If _CallingServer Then Exit Sub

        Dim Schedule As String = Microsoft.VisualBasic.Left(qddScheduleModel.Text, 2)
        Dim Model As String = Mid(qddScheduleModel.Text, 4, 2)
        Dim matrices() As D_SCHED_MATRIX
        Dim matrixsum As SchedMatrixCall
        Dim orderedranges As SortedList
        Dim Count As Integer
        Dim msg As String
        Dim indx As Integer

        _CallingServer = True
        Try
            ClearRanges()

            matrixsum = New SchedMatrixCall
            matrixsum.Di = Di
            matrixsum.FY = FY
            matrixsum.SchedNo = Schedule
            matrixsum.Model = Model
            ' A blank range asks for every matrix row of the schedule and model.
            matrixsum.Range = ""
            matrices = CallForSchedMatrix(matrixsum)

            orderedranges = OrderRangesByRank(matrices, Schedule, Model)

            ' Values are added in the SortedList's key order, so the drop-down shows ranges sorted
            ' by key text.
            For indx = 0 To orderedranges.Keys.Count - 1
                Try
                    Dim range As String = orderedranges(orderedranges.GetKeyList()(indx)).ToString
                    qddRange.AddItem(range)
                Catch ex As Exception
                    Dim temp As Object = ex
                End Try
            Next

            Dim width As Integer = GetLongestItem(qddRange) + 20
            If width > qddRange.Width Then qddRange.Width = width

            SizeMe()

            ' The remembered range is selected only on the next load for the matching
            ' schedule-model, then forgotten, so later reloads default to index 0.
            If _RangeNo <> "" AndAlso _SchedModel = Schedule + "-" + Model Then
                SelectItemByString(qddRange, _RangeNo, True, True, -1)
                _RangeNo = ""
            Else
                qddRange.SelectedIndex = 0
            End If

        Catch ex As Exception
            'should have been handled by error handler
            Dim temp As Object = ex
        End Try
        ' The count excludes the two action entries. For example, three items give "1 Range for
        ' 01-02". This runs even if the load above threw an exception.
        Count = qddRange.Items.Count - 2
        msg = ""
        If Count = 1 Then
            msg = Count.ToString + " Range for " + Schedule + "-" + Model
        Else
            msg = Count.ToString + " Ranges for " + Schedule + "-" + Model
        End If
        qlRangeCount.Text = msg
        _CallingServer = False
    End Sub
    ''' <summary>
    ''' Keeps only the rows that match both Schedule and Model. Each row is keyed by Model + trimmed
    ''' RangeNo, and its SsRange text is the value. Keys are compared as strings: with model "02",
    ''' ranges "9" and "10" give keys "029" and "0210", and "0210" sorts first.
    ''' </summary>
    Private Function OrderRangesByRank(ByVal matrices() As D_SCHED_MATRIX, ByVal Schedule As String, ByVal Model As String) As SortedList
        Dim slist As SortedList
        Dim singlematrix As D_SCHED_MATRIX
        Dim indx As Integer
        Dim key As String

        slist = New SortedList(matrices.Length)

        For indx = 0 To matrices.Length - 1
            singlematrix = matrices(indx)

            If singlematrix.SsModelNo = Model AndAlso singlematrix.SsNo = Schedule Then
                Try
                    'if duplicate key error occurs and the range number is non-numeric
                    key = Model + singlematrix.RangeNo.Trim
                    ' A duplicate key gets "0" appended until it is unique. For example, a second
                    ' "0205" becomes "02050", so no row is dropped.
                    If slist.ContainsKey(key) Then
                        While slist.ContainsKey(key)
                            key += "0"
                        End While
                        slist.Add(key, singlematrix.SsRange)
                    Else
                        slist.Add(key, singlematrix.SsRange)
                    End If
                Catch ex As Exception
                    'if duplicate key error occurs
                    Dim temp As Object = ex
                End Try
            End If
        Next
        Return slist
    End Function
    Private Function FormatRangeNo(ByVal RangeNo As String) As String
        If BlankStringValue(RangeNo) Then
            Return ""
        Else
            RangeNo = GetFixedLengthString(RangeNo.Trim, 4, " "c, True)
            Return RangeNo
        End If
    End Function
    ''' <summary>
    ''' Widens the form so each drop-down fits with a 44-pixel margin. The form is never made
    ''' narrower.
    ''' </summary>
    Private Sub SizeMe()
        Try
            Dim width As Integer
            width = Me.Width
            If qddScheduleModel.Width + 44 > width Then width = qddScheduleModel.Width + 44
            If qddRange.Width + 44 > width Then width = qddRange.Width + 44
            Me.Width = width
        Catch ex As Exception
            Dim temp As Object = ex
        End Try
    End Sub
    ''' <summary>
    ''' Selects "Delete Salary Schedule" by default, so a plain Delete targets the whole schedule.
    ''' </summary>
    Private Sub ClearRanges()
        qddRange.Clear()
        qddRange.AddItem("Delete Salary Schedule")
        qddRange.AddItem("Delete All Ranges")
        qddRange.SelectedIndex = 0
    End Sub
End Class
