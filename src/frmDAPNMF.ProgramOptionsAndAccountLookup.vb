' Reads one program option into the _op_factor_hours flag and runs a general-ledger account lookup
' for the grid's account column. LaunchAccountLookup sets shared settings on GLLookupWrapper and
' opens the lookup, starting from the current row's account. It then starts BackgroundWorker2,
' which polls the wrapper for a returned account. The worker passes any result to the UI thread
' through BeginInvoke, and the result is written into the grid unless the form is in display mode.
' Closing the form cancels the poll.
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Generic
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Variable Declaration"

#End Region

#Region "Program Options"

    ''' <summary>
    ''' Only a ParmData of "Y" after trimming turns the flag on; a record with no DiNo, any other
    ''' value, or any exception leaves it False.
    ''' </summary>
    Private Sub LoadProgramOptionRecord()
        Try
            Dim poData As TELTANORSystem.Databases.PERPAY.PROG_OPTION = GlobalServerCalls.GetProgramOptionRecord(EntryPoint._MySocketProxy, CurrentDistrict, "PP0022")
            Try
                If poData.DiNo Is Nothing Then
                    _op_factor_hours = False
                ElseIf poData.ParmData.ToString.Trim = "Y" Then
                    _op_factor_hours = True
                Else
                    _op_factor_hours = False
                End If
            Catch ex As Exception
                _op_factor_hours = False
            End Try
        Catch ex As Exception
            _op_factor_hours = False
        End Try
    End Sub
#End Region

#Region "Account Lookup"
    Private Sub LaunchAccountLookup()
        Cursor.Current = Cursors.WaitCursor
        DisplayMessage("Loading account lookup")
        Application.DoEvents()

        'Start Account Lookup
        TELTANORNetBase.GLLookupWrapper.DontReturnAcct = False
        TELTANORNetBase.GLLookupWrapper.SessionID = TELTANORClass.SessionID

        ' In add mode the key fields may not be entered yet, so the user's own district is used
        ' instead of CurrentDistrict; the year is set the same way in both branches.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode Then
            'For the first step of add if the key fields are not entered going to base on the DistrictCombo will be sufficient
            TELTANORNetBase.GLLookupWrapper.UserDI = TELTANORNetBase.TELTANORClass.UserDiNo
            TELTANORNetBase.GLLookupWrapper.UserYR = CurrentYear2Digits
        Else
            TELTANORNetBase.GLLookupWrapper.UserDI = CurrentDistrict
            TELTANORNetBase.GLLookupWrapper.UserYR = CurrentYear2Digits
        End If

        TELTANORNetBase.GLLookupWrapper.UserSite = TELTANORNetBase.TELTANORClass.UserSite

        ' Joins district and two-digit year, so district "01" and year "24" give
        ' "AccountEntryList0124".
        TELTANORNetBase.GLLookupWrapper.DATAName = "AccountEntryList" & CurrentDistrict & CurrentYear2Digits

        ' strAcct stays Nothing when no row is selected, the cell is empty, or reading the grid
        ' throws, and the lookup is then opened with Nothing.
        Dim strAcct As String = Nothing
        Try
            With grdMain
                If .RowIndex >= 0 Then
                    If Not .GetCellValue(CAccount, .RowIndex) Is Nothing Then
                        strAcct = .GetCellValue(CAccount, .RowIndex).ToString
                    End If
                End If
            End With
        Catch ex As Exception
        End Try

        ' A nonzero InitLookup is taken to mean that another lookup screen is open, so the lookup
        ' is not shown and no poll starts.
        If TELTANORNetBase.GLLookupWrapper.InitLookup <> 0 Then
            MsgBox("QSSGLAccountLookup is currently in use - Please close current QSSGLAccountLookup screen")
        Else
            Try
                DisplayMessage("")
                TELTANORNetBase.GLLookupWrapper.ShowLookUp(strAcct)
                BackgroundWorker2.WorkerSupportsCancellation = True
                ' Only one poll runs at a time; a poll still running from an earlier lookup goes
                ' on serving this one.
                If Not BackgroundWorker2.IsBusy Then BackgroundWorker2.RunWorkerAsync()
            Catch ex As Exception

            End Try
        End If
        DisplayMessage("")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so it reads only the wrapper and leaves controls to
    ''' UpdateAccountClass.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            Dim strTemp As String = ""
            ' Polls every 100 ms. A non-blank AccountReturned or a cancel request (sent when the
            ' form closes) ends the loop.
            While strTemp.Trim.Length <= 0 AndAlso Not BackgroundWorker2.CancellationPending
                strTemp = TELTANORNetBase.GLLookupWrapper.AccountReturned
                System.Threading.Thread.Sleep(100)
            End While
            ' A poll that was cancelled ends here with a blank value and leaves the grid
            ' unchanged.
            If strTemp.Trim.Length > 0 Then UpdateAccountClass(strTemp)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The poll loop ends only when an account comes back or a cancel is requested, so this cancel
    ''' keeps it from running on after the form is gone.
    ''' </summary>
    Private Sub StopAccountLookupPoll(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If BackgroundWorker2.IsBusy AndAlso BackgroundWorker2.WorkerSupportsCancellation Then BackgroundWorker2.CancelAsync()
    End Sub

    Private Sub UpdateAccountClass(ByVal clipText As String)

        ' BeginInvoke queues UpdateClipText on the form's UI thread and returns without waiting
        ' for it.
        BeginInvoke(New UpdateAcctClassClipText(AddressOf UpdateClipText), New Object() {clipText})
        Application.DoEvents()

    End Sub


    Private Sub UpdateClipText(ByVal clipText As String)

        ' Rereads AccountReturned instead of using clipText, so the value shown is whatever the
        ' wrapper holds when this runs.
        internalAcctControl.ClipText = TELTANORNetBase.GLLookupWrapper.AccountReturned
        ' In display mode only the control is updated; otherwise the formatted account goes into
        ' the current row's account cell.
        If Not Mode = TELTANOREnumerations.DATA_FORM_MODE.DisplayMode Then
            grdMain.SetCellValue(CAccount, grdMain.GetCurrentRow, internalAcctControl.FormattedText)
        End If
    End Sub
#End Region

End Class 'frmDAPNMF
