' Fetches accrual schedule master-file records from the server by key, decodes them into
' M_ABT_AC_SCHED and pushes their fields into the form's controls. LoadSiblings builds the
' key/description table behind cboSiblings and a copy with a blank row behind cboCopyFrom. Picking
' a copy source sets _boofromCopy and runs GetComplicatedMasterFileRecord, which then fills
' _ACScheduleCopy instead of _ACSchedule before Setdata shows it. _FormLoading is raised while
' controls are being filled, and each fetch clears _boofromCopy when it ends. Picking a roll code
' fetches a record from the "RO  " master file and reads its yearly accrual count.
Option Strict On
Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports System.ComponentModel
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Interfaces
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmASMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Form Level Variables"

    ' Form Specific Variables

#End Region

    ''' <summary>
    ''' Asks the server for the record under the given key and reports True when the decoded record
    ''' has a non-Nothing AcsCode. When the status is not "03", or decoding fails, the test runs on
    ''' the freshly constructed instance. Any other exception returns False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim pobjRecCall As New RecordCall
            Dim lobjUnion As New M_ABT_AC_SCHED()

            With pobjRecCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim status As String = CallForMasterfileRecord(pobjRecCall, MFOption.MF_OPTION_GET, True, 0, 0)

            If status = "03" Then
                Try
                    lobjUnion = New M_ABT_AC_SCHED()
                    ' The reply sits in _LastMFRecord and is cut to the record size for the
                    ' server's data type before decoding. A decoding error is swallowed here, so
                    ' the AcsCode test below decides the result.
                    lobjUnion = lobjUnion.FromString(_LastMFRecord.Substring(0, M_ABT_AC_SCHED.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch lobjError As Exception

                End Try
            End If

            If Not IsNothing(lobjUnion.AcsCode) Then
                Return True
            Else
                Return False
            End If
        Catch lobjError As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each sibling string is fixed-width: characters 1-30 hold the key and 31-60 the description.
    ''' For example, "AB" padded to 30 characters followed by "Annual" gives Key "AB" and
    ''' Description "AB - Annual". A fresh table is built on every call.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Try
            Dim drNewRow As DataRow

            ' Held True while the combos are rebound, and reset in Finally even when loading
            ' fails.
            _FormLoading = True
            Dim lintIndex, lintUpper As Integer
            Dim lstrItem As String

            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
                lintUpper = UBound(pstrSibs, 1)
                For lintIndex = 0 To lintUpper
                    lstrItem = pstrSibs(lintIndex)
                    drNewRow = .NewRow
                    drNewRow("Key") = RTrim(Mid(lstrItem, 1, 30))
                    drNewRow("Description") = RTrim(Mid(lstrItem, 1, 30)) & " - " & Trim(Mid(lstrItem, 31, 30))
                    .Rows.Add(drNewRow)
                Next
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"

                Try
                    ' Preselects the sibling whose key matches column 0 of the main grid's current
                    ' row. If the grid has no usable value, the error is ignored and the combo
                    ' keeps its default selection.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception

                End Try

            End With

            ' This will fill the cboCopyFrom combo box
            _CopyFrom = _Siblings.Copy
            ' The blank row lets cboCopyFrom show "no source". Because its Description is empty,
            ' the ascending sort places it at the top.
            drNewRow = _CopyFrom.NewRow
            drNewRow("Key") = ""
            drNewRow("Description") = ""
            _CopyFrom.Rows.Add(drNewRow)
            With cboCopyFrom
                .DataSource = New DataView(_CopyFrom, "", "Description asc", DataViewRowState.CurrentRows)
                .ValueMember = "Key"
                .DisplayMember = "Description"
            End With

        Catch lobjError As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ' DataBase Fillers

    ' Load Form
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        ' pvarData is not used. The source is _ACScheduleCopy when a copy is in progress and
        ' _ACSchedule otherwise.
        Try
            Dim tmpRecord As M_ABT_AC_SCHED
            Dim lintCount As Integer

            ' Set flags
            _FormLoading = True
            _DDLoading = True

            If _boofromCopy Then
                tmpRecord = _ACScheduleCopy
            Else
                tmpRecord = _ACSchedule
            End If

            If Not _boofromCopy Then
                ' Code and audit text are set only for a normal load. In copy mode they are left
                ' alone, so the copied values land under the code already being edited.
                txtCode.Text = tmpRecord.AcsCode
                tslAudit.Text = CreateAuditInfo(tmpRecord.AcsAuditId, tmpRecord.AcsAuditDate, tmpRecord.AcsAuditTime)
            End If

            txtName.Text = tmpRecord.AcsName
            qtxtAbbr.Text = tmpRecord.AcsAbbrName
            cboRollCode.SelectedValue = tmpRecord.AcsRollCode

            For lintCount = 0 To 19
                ' Fills the twenty combos cboLeaveGroup1 to cboLeaveGroup20 inside GroupBox1 from
                ' AcsLvgrp(0) to AcsLvgrp(19).
                DirectCast(GroupBox1.Controls("cboLeaveGroup" & (lintCount + 1).ToString), TELTANORComboBox).SelectedValue = tmpRecord.AcsLvgrp(lintCount)
            Next

            For lintCount = 0 To 11
                ' Checkboxes qchk1 to qchk12 on the form are ticked when the matching AcsMonthInd
                ' element is exactly "Y". Any other value leaves them unticked.
                CType(Me.Controls("qchk" & (lintCount + 1).ToString), CheckBox).Checked = CBool(IIf(tmpRecord.AcsMonthInd(lintCount) = "Y", True, False))
            Next lintCount
        Catch lobjError As Exception
        Finally
            ' Filling the controls must not count as a user edit, so Dirty is cleared afterwards.
            Dirty = False
            _FormLoading = False
        End Try

    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim pobjRecCall As New RecordCall()
            Dim lstrStatus As String

            ' The target record is cleared first so a failed fetch leaves its AcsDiNo Nothing and
            ' Setdata is skipped.
            If _boofromCopy Then
                _ACScheduleCopy = Nothing
                _DoNotShowMessageBox = True
            Else
                _ACSchedule = Nothing
            End If

            With pobjRecCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' When the grid has a current value, the key is the district plus that value with
                ' no padding. Otherwise the district is zero-padded to two characters and the
                ' trimmed sibling key is appended: district "5" with sibling "AB " gives "05AB".
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = .District & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = TELTANORClass.UserDiNo.PadLeft(2, Chr(48)) & Trim(cboSiblings.SelectedValue.ToString)
                End If

                If _boofromCopy Then
                    ' In copy mode the key is rebuilt from cboCopyFrom, replacing whichever key
                    ' was set above.
                    .MFKey = TELTANORClass.UserDiNo.PadLeft(2, Chr(48)) & Trim(cboCopyFrom.SelectedValue.ToString)
                End If

                .MFID = _MasterFile.SecurityID   ' Set MasterFile ID
                .RC_AdditionalData = ""          ' No additional call data
            End With
            lstrStatus = CallForMasterfileRecord(pobjRecCall, MFOption.MF_OPTION_GET, 0, 0)
            ' "03" means a record came back in _LastMFRecord. "04" is reported as a missing record
            ' only in copy mode.
            Select Case lstrStatus
                Case "03"
                    Try
                        Dim iRecLength As Integer = M_ABT_AC_SCHED.GetSize(EntryPoint._MySocketProxy.ServerDataType)
                        If _boofromCopy Then
                            _ACScheduleCopy = New M_ABT_AC_SCHED()
                            _ACScheduleCopy = _ACScheduleCopy.FromString(_LastMFRecord.Substring(0, iRecLength), EntryPoint._MySocketProxy.ServerDataType)
                        Else
                            _ACSchedule = New M_ABT_AC_SCHED
                            _ACSchedule = _ACSchedule.FromString(_LastMFRecord.Substring(0, iRecLength), EntryPoint._MySocketProxy.ServerDataType)
                        End If
                    Catch ex As Exception
                        DisplayMessage("Unable to read the accrual schedule: " & ex.Message)
                    End Try
                Case "04"
                    If _boofromCopy Then
                        DisplayMessage("The selected file does not exist.")
                    Else
                        DisplayMessage("Server did not respond")
                    End If
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' Setdata runs only when a record was decoded into the target. An exception while
            ' testing the target is caught below, which also skips Setdata.
            If _boofromCopy Then
                If Not IsNothing(_ACScheduleCopy.AcsDiNo) Then
                    Setdata(Nothing)
                End If
            ElseIf Not IsNothing(_ACSchedule.AcsDiNo) Then
                Setdata(Nothing)
            End If
        Catch lobjError As Exception
        End Try

        ' These two steps sit outside the Try, so they run after both successful and failed
        ' fetches. Clearing _boofromCopy makes the next fetch load _ACSchedule unless a copy
        ' source is picked again.
        EnableDisableFields()
        _boofromCopy = False
    End Sub

#Region "Form Private Methods"

    ' Friends
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            ' Detaches itself from the timeout notification so it runs once per registration, then
            ' clears the processing flag.
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout    ' Remove this handler
        Catch lobjError As Exception
        End Try

        _IsProcessing = False
    End Sub

    Private Function GetCurrentCode() As String
        ' Joins the text of txtCode1 to txtCode5, skipping any that are absent from Me.Controls.
        ' Each part is padded to at least four characters, so "A" and "BC" give "A   BC  ". Longer
        ' text is not cut.
        Dim lstrAns As String = ""
        Dim lqtxtCode As TELTANORTextBox
        Dim lstrCtrlName As String
        Dim lintCount As Integer

        For lintCount = 1 To 5
            lstrCtrlName = "txtCode" & lintCount.ToString
            If Me.Controls.ContainsKey(lstrCtrlName) Then
                lqtxtCode = CType(Me.Controls(lstrCtrlName), TELTANORTextBox)
                lstrAns = lstrAns & lqtxtCode.Text.PadRight(4, " "c)
            End If
        Next
        Return lstrAns
    End Function


#Region " Event Processing "

    Private Sub cboCopyFrom_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCopyFrom.SelectedValueChanged
        ' Load If Option Changed
        If cboCopyFrom.SelectedValue.ToString <> "" Then
            If cboCopyFrom.SelectedValue.ToString.Trim <> "System.Data.DataRowView" Then
                _boofromCopy = True
                GetComplicatedMasterFileRecord()
            End If
        End If
    End Sub
#End Region

#End Region

    Private Sub cboRollCode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboRollCode.SelectedValueChanged
        ' Uses the same guard as cboCopyFrom, so empty values and the binding-time DataRowView
        ' text trigger no fetch.
        If cboRollCode.SelectedValue.ToString <> "" AndAlso cboRollCode.SelectedValue.ToString.Trim <> "System.Data.DataRowView" Then
            LoadRollCode()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the roll code record from the "RO  " master file, keyed by the unpadded district
    ''' plus the selected roll code. It updates lblRollCode and _CurrentAccrualTimes and returns an
    ''' empty string on every path.
    ''' </summary>
    Private Function LoadRollCode() As String
        Try
            Dim pobjRecCall As New RecordCall()
            Dim lstrStatus As String

            _RollCodeRec = Nothing
            With pobjRecCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = .District & cboRollCode.SelectedValue.ToString
                .MFID = "RO  "                                   ' don't need the mastectrl
                .RC_AdditionalData = ""
            End With
            lstrStatus = CallForMasterfileRecord(pobjRecCall, MFOption.MF_OPTION_GET, 0, 0)
            Select Case lstrStatus
                Case "03"
                    Try
                        ' The accrual count is the two characters starting 499 positions before
                        ' the end, using 1-based Mid. For a 600-character record that is
                        ' characters 101 and 102.
                        lblRollCode.Text = "Accrues per year: " & Mid(_LastMFRecord, _LastMFRecord.Length - 499, 2)
                        Try
                            ' A value that is not numeric sets the count to 0 instead of stopping
                            ' the load.
                            _CurrentAccrualTimes = CType(Mid(_LastMFRecord, _LastMFRecord.Length - 499, 2), Integer)
                        Catch ex2 As Exception
                            _CurrentAccrualTimes = 0
                        End Try

                    Catch ex As Exception

                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
        Catch ex As Exception

        End Try


        Return ""
    End Function

End Class
