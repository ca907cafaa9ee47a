' Computes FTE totals for the form, detaches server callbacks, loads lookup lists on a
' BackgroundWorker, and builds the position allocation dataset. ComputeFTECalculations sums E-FTE
' from the employee list rows that are active on the as-of date. It then writes the assigned,
' total and open FTE into three text boxes, with open equal to total minus assigned.
' remDatabaseEventHandles detaches the callback handlers from EntryPoint._SCB, and HandleTimeout
' calls it first. StartBackgroundWorker sets _backgroundworkerprocessing, and
' bgrScreenLoad_RunWorkerCompleted clears it. CreatePosAllocationDataset must build its tables,
' relation and BindingSource before SetupAllocationGrid runs as its last step.
#Region "Imports"

Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls

Imports System.ComponentModel

#End Region

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Declarations"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Produces three figures: assigned is the summed E-FTE of employee rows counted for the as-of
    ''' date, total comes from the job FTE box (optionally multiplied), and open is total minus
    ''' assigned. Each figure is written in its own Try, so one bad value blanks only its box and
    ''' the ones that depend on it.
    ''' </summary>
    Private Sub ComputeFTECalculations()

        ' Kept outside the first Try so the output steps below still run with whatever was summed
        ' before any failure, or with 0 when nothing was summed.
        Dim decAssignedFTE As Decimal = 0
        Try
            ' With no data source on the grid the loop is skipped and assigned stays 0. Open then
            ' equals the whole total.
            If IsNothing(grdList.DataSource) Then
                ' no employee list loaded
            Else
                ' A missing EmployeesTable gives Nothing here, and the resulting exception is
                ' caught by the outer Try, so assigned keeps what was summed up to that point.
                For Each dtrRow As DataRow In _dsEmployeeList.Tables("EmployeesTable").Rows
                    ' The per-row Try makes a bad row count as zero and lets the loop go on. For
                    ' example, a DBNull or non-numeric E-FTE makes CDec throw, and only that row
                    ' is left out of the sum.
                    Try

                        ' A zero as-of date means no date was picked. In that case only rows whose
                        ' End is blank count, and Start is ignored. A DBNull End also gives ""
                        ' from ToString, so it counts as open-ended.
                        If modGlobal.isZeroDate(Me.dtpAsOfFTE.ValueOnScreen) Then
                            If dtrRow.Item("End").ToString = "" Then
                                decAssignedFTE += CDec(dtrRow.Item("E-FTE"))
                            End If

                        Else
                            Dim blnRecordIsValid As Boolean = True

                            If blnRecordIsValid Then
                                Dim dtmAsOfValueOnScreen As DateTime = CDate(Me.dtpAsOfFTE.ValueOnScreen)
                                ' ZERO_DATE marks a missing bound. A blank or unparseable Start
                                ' leaves the row with no lower limit.
                                Dim dtmStartDate As DateTime = TELTANORDateTimePicker2.ZERO_DATE

                                ' IsDate guards CDate, so text that is not a date falls back to
                                ' ZERO_DATE instead of throwing and dropping the row.
                                If dtrRow.Item("Start").ToString <> "" AndAlso IsDate(dtrRow.Item("Start").ToString) Then
                                    dtmStartDate = CDate(dtrRow.Item("Start"))
                                End If
                                Dim dtmEndDate As DateTime = TELTANORDateTimePicker2.ZERO_DATE
                                ' Handled like Start: a blank or unparseable End leaves the row
                                ' with no upper limit.
                                If dtrRow.Item("End").ToString <> "" AndAlso IsDate(dtrRow.Item("End").ToString) Then
                                    dtmEndDate = CDate(dtrRow.Item("End"))
                                End If

                                ' Both bounds are inclusive because only a strictly later start or
                                ' a strictly earlier end rejects the row. For example, a row that
                                ' starts on the as-of date and a row that ends on it are both
                                ' counted. DateTime comparison also includes the time of day.
                                If Not modGlobal.isZeroDate(dtmAsOfValueOnScreen) Then
                                    If Not modGlobal.isZeroDate(dtmStartDate) Then
                                        If dtmStartDate > dtmAsOfValueOnScreen Then 'start date is after as of date
                                            blnRecordIsValid = False
                                        End If
                                    End If
                                    If Not modGlobal.isZeroDate(dtmEndDate) Then
                                        If dtmEndDate < dtmAsOfValueOnScreen Then 'End date is before as of date
                                            blnRecordIsValid = False
                                        End If
                                    End If
                                End If

                                ' Example: as-of date in mid-year, rows of 0.5 (no end), 1.0
                                ' (ended the week before) and 0.25 (starts next month). Only the
                                ' 0.5 row passes, so assigned is 0.5.
                                If blnRecordIsValid Then
                                    decAssignedFTE += CDec(dtrRow.Item("E-FTE"))
                                End If
                            End If

                        End If
                    Catch ex As Exception

                    End Try

                Next
                ' The format string is built as "0.00", so the "%" column shows two decimal
                ' places. It is applied only when the grid has a data source.
                Me.grdList.Columns("%").DefaultCellStyle.Format = "0." & New String("0"c, 2)

            End If
        Catch ex As Exception

        End Try

        ' blnTotalFTEValid records whether the total could be computed. The open-FTE step reads
        ' it, because subtracting from a total that failed to convert would show a misleading
        ' number.
        Dim decTotalFTE As Decimal = 0
        Dim blnTotalFTEValid As Boolean = True

        Try
            ' The check is an exact string match after Trim. Any other label text, including a
            ' different case or spacing, takes the Else path and uses the job FTE unmultiplied.
            If lblEmpListMultiEnabled.Text.Trim = "FTE Multiplier Enabled: Yes" Then
                ' If either text does not convert, the Catch blanks the total, and open is
                ' blanked as well.
                Dim decTotalWorkingHours As Decimal = CDec(qmbJobFTE.Text)
                ' Example: job FTE "2" and multiplier "0.75" give a total of 1.5. With assigned
                ' 1.0, the open FTE shown is 0.5.
                Dim decEmpListWorkingHours As Decimal = CDec(txtEmpListFTEMult.Text)

                decTotalFTE = decTotalWorkingHours * decEmpListWorkingHours
            Else
                ' Without the multiplier, a blank or non-numeric job FTE also makes CDec throw,
                ' and the Catch blanks total and open together.
                decTotalFTE = CDec(qmbJobFTE.Text)
            End If

            ' Math.Round on a Decimal rounds half to even at four places, so 0.12345 shows as
            ' 0.1234 and 0.12355 as 0.1236. ToString then formats with the current culture.
            Me.txtTotalFTE.ClipText = Math.Round(decTotalFTE, 4).ToString
        Catch ex As Exception
            Me.txtTotalFTE.ClipText = ""
            blnTotalFTEValid = False
        End Try

        Try
            ' Assigned is shown even when the total failed, so the user still sees what is
            ' allocated.
            Me.txtAssignedFTE.ClipText = Math.Round(decAssignedFTE, 4).ToString
        Catch ex As Exception
            Me.txtAssignedFTE.ClipText = ""
        End Try
        Try
            ' Open can go negative when the assigned FTE exceeds the total. For example, total 1.0
            ' and assigned 1.25 show -0.25.
            If blnTotalFTEValid Then
                Me.txtOpenFTE.ClipText = Math.Round(decTotalFTE - decAssignedFTE, 4).ToString
            Else
                Me.txtOpenFTE.ClipText = ""
            End If

        Catch ex As Exception
            Me.txtOpenFTE.ClipText = ""
        End Try

    End Sub

    ''' <summary>
    ''' Detaches each callback handler from EntryPoint._SCB. Each RemoveHandler has its own Try, so
    ''' an exception from one removal does not stop the rest. Removing a delegate that is not
    ''' attached does nothing, so calling this more than once is harmless.
    ''' </summary>
    Private Sub remDatabaseEventHandles()

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessOrgLevelReturn
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAutoNumberReturn
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDuplicateReturn
        Catch ex As Exception

        End Try
        Try
            ' ProcessEmployeeListReturn, ProcessAccountRecord and ProcessRequiredRecord are
            ' detached from NotifyReceiveComplete rather than NotifyProcessCommand. The event must
            ' match the one the handler was attached to, or the removal has no effect.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessEmployeeListReturn
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessSupPositionRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessUpdatePositionRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAddPositionRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessUpdateAccountRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessValidateAccountRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessAddAccountRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessDeletePositionRecord
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessAccountRecord
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessRequiredRecord
        Catch ex As Exception

        End Try

        ' ProcessGetPosAllocationRecords is removed from both NotifyProcessCommand and
        ' NotifyReceiveComplete, so it is detached whichever of the two it was attached to.
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessGetPosAllocationRecords
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessGetPosAllocationRecords
        Catch ex As Exception

        End Try
        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessGetJobFunctionRecords
        Catch ex As Exception

        End Try

        Try
            ' The timeout handler itself is detached here as well, so after a timeout no further
            ' server event reaches this form through these handlers.
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handlers are detached before _IsProcessing is cleared, so a reply that arrives after the
    ''' timeout cannot run a callback on a form that has already given up waiting. The progress
    ''' display is closed last, inside its own Try, so a failure there cannot undo the reset.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
        remDatabaseEventHandles()

        _IsProcessing = False
        DisplayMessage("Server timed out")
        Try
            TELTANORGlobal.CloseProgress()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both worker flags are set before RunWorkerAsync. CancelAsync throws
    ''' InvalidOperationException unless WorkerSupportsCancellation is True. RunWorkerAsync also
    ''' throws InvalidOperationException while a previous run is still busy, and in that case
    ''' _backgroundworkerprocessing is not set.
    ''' </summary>
    Private Sub StartBackgroundWorker()
        bgrScreenLoad.WorkerReportsProgress = True
        bgrScreenLoad.WorkerSupportsCancellation = True
        bgrScreenLoad.RunWorkerAsync()
        _backgroundworkerprocessing = True
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending on the worker. Nothing is interrupted, and the
    ''' DoWork handler has to read that flag for a cancel to take effect.
    ''' </summary>
    Private Sub CancelBackgroundWorker()
        Me.bgrScreenLoad.CancelAsync()
    End Sub

    Private Sub bgrScreenLoad_ProgressChanged(ByVal sender As Object,
       ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
       Handles bgrScreenLoad.ProgressChanged

    End Sub

    ''' <summary>
    ''' When the worker was started from the UI thread, this handler runs on that thread, so it can
    ''' touch the form. It runs whether DoWork finished or threw, and it clears the busy flag in
    ''' both cases.
    ''' </summary>
    Private Sub bgrScreenLoad_RunWorkerCompleted(ByVal sender As Object,
       ByVal e As RunWorkerCompletedEventArgs) _
       Handles bgrScreenLoad.RunWorkerCompleted

        _backgroundworkerprocessing = False
        ' e.Error holds any exception thrown out of DoWork. Only its message is shown, and the
        ' stack trace is dropped.
        If e.Error IsNot Nothing Then
            DisplayMessage(e.Error.Message)
        End If

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. The populate calls run one after another in this order, and an
    ''' exception in any of them skips the remaining calls and reaches RunWorkerCompleted as
    ''' e.Error.
    ''' </summary>
    Private Sub bgrScreenLoad_DoWork(ByVal sender As Object,
       ByVal e As DoWorkEventArgs) _
       Handles bgrScreenLoad.DoWork

        PopulateJobSharing()
        PopulateConType()
        PopulateSenority()
        PopulateStatus()
        PopulateRollover()
        PopulatePositionBenefits()
        PopulateCalcFlag()
        PopulateCredentials()
        PopulateDegrees()
        PopulateProgram()
        PopulateSubjects()
        PopulateSkills()
        PopulateRateType()

    End Sub

    ''' <summary>
    ''' Each call replaces the dataset, both tables, the relation and BSParent with new objects. Any
    ''' earlier bindings to the old objects still point at the old data.
    ''' </summary>
    Public Sub CreatePosAllocationDataset()
        'Set up the position allocation dataset with its allocation table and the schedule table related to it
        _MY_PC_POS_ALLOCATION_dataset = New DataSet("PosAllocationDataSet")

        ' These table names are looked up by string later: BSParent.DataMember uses
        ' "pc_pos_allocation", so renaming a table here requires changing that string as well.
        Dim dt_PosAlloc As New DataTable("pc_pos_allocation")
        Dim dt_PosAllocChild As New DataTable("Schedules")

        ' PC_POS_ALLOCATION COLUMNS
        Dim newColumn As New DataColumn("recnum", GetType(System.Int32))
        newColumn.Caption = "recnum"
        'This is the first column, used as the Primary  & Foreign Key
        newColumn.ExtendedProperties.Add("Visible", False)
        ' Every column gets the same three extended-property keys, Visible, Width and ReadOnly.
        ' These entries are plain metadata and do not themselves change how the DataTable behaves.
        newColumn.ExtendedProperties.Add("Width", 60)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaDiNo", GetType(System.String))
        newColumn.Caption = "DiNo"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 39)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaFunction", GetType(System.String))
        newColumn.Caption = "Function"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 58)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaFunctionName", GetType(System.String))
        newColumn.Caption = "Name"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 100)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaYrNo", GetType(System.String))
        newColumn.Caption = "Year"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 43)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaPosition", GetType(System.String))
        newColumn.Caption = "Position"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 57)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaDateStart", GetType(System.DateTime))
        newColumn.Caption = "Start"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 103)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaDateEnd", GetType(System.DateTime))
        newColumn.Caption = "End"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 103)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaLocation", GetType(System.String))
        newColumn.Caption = "Location"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 55)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        ' PcpaPercentage is a Double, unlike the Decimal arithmetic in ComputeFTECalculations.
        newColumn = New DataColumn("PcpaPercentage", GetType(System.Double))
        newColumn.Caption = "%"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 60)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaFundingClass", GetType(System.String))
        newColumn.Caption = "Funding Class"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 84)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaComment", GetType(System.String))
        newColumn.Caption = "Comment"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 61)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        ' Each of days 1 through 7 gets three columns: a Boolean day flag plus start and end
        ' DateTime columns. All 21 are hidden and read-only, while the visible, editable Schedule
        ' string column follows them.
        newColumn = New DataColumn("PcpaWork_day1", GetType(System.Boolean))
        newColumn.Caption = "Work_day1"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime1", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime1"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime1", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime1"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day2", GetType(System.Boolean))
        newColumn.Caption = "Work_day2"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime2", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime2"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime2", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime2"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day3", GetType(System.Boolean))
        newColumn.Caption = "Work_day3"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime3", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime3"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime3", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime3"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day4", GetType(System.Boolean))
        newColumn.Caption = "Work_day4"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime4", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime4"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime4", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime4"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day5", GetType(System.Boolean))
        newColumn.Caption = "Work_day5"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime5", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime5"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime5", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime5"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day6", GetType(System.Boolean))
        newColumn.Caption = "Work_day6"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime6", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime6"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime6", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime6"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_day7", GetType(System.Boolean))
        newColumn.Caption = "Work_day7"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_startTime7", GetType(System.DateTime))
        newColumn.Caption = "Work_startTime7"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaWork_endTime7", GetType(System.DateTime))
        newColumn.Caption = "Work_endTime7"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 80)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        ' Schedule is a plain string column with the widest width, 265. Nothing here ties its text
        ' to the 21 day and time columns.
        newColumn = New DataColumn("Schedule", GetType(System.String))
        newColumn.Caption = "Schedule"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 265)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaAuditId", GetType(System.String))
        newColumn.Caption = "AuditId"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 53)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaAuditDate", GetType(System.DateTime))
        newColumn.Caption = "AuditDate"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 68)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        newColumn = New DataColumn("PcpaAuditTime", GetType(System.DateTime))
        newColumn.Caption = "AuditTime"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 68)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAlloc.Columns.Add(newColumn)

        ' PC_POS_ALLOCATION_Schedule COLUMNS
        newColumn = New DataColumn("recnum", GetType(System.Int32))
        newColumn.Caption = "recnum"
        'This is the first column, used as the Primary  & Foreign Key
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 60)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAllocChild.Columns.Add(newColumn)

        ' The child table carries PcpaFunction alongside recnum, but the relation below joins on
        ' recnum only.
        newColumn = New DataColumn("PcpaFunction", GetType(System.String))
        newColumn.Caption = "Function"
        newColumn.ExtendedProperties.Add("Visible", False)
        newColumn.ExtendedProperties.Add("Width", 60)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAllocChild.Columns.Add(newColumn)

        newColumn = New DataColumn("Selected", GetType(System.Boolean))
        newColumn.Caption = "Selected"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 60)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAllocChild.Columns.Add(newColumn)

        newColumn = New DataColumn("Day", GetType(System.String))
        newColumn.Caption = "Day"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 40)
        newColumn.ExtendedProperties.Add("ReadOnly", True)
        dt_PosAllocChild.Columns.Add(newColumn)

        newColumn = New DataColumn("Start", GetType(System.DateTime))
        newColumn.Caption = "Start"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 90)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAllocChild.Columns.Add(newColumn)

        newColumn = New DataColumn("End", GetType(System.DateTime))
        newColumn.Caption = "End"
        newColumn.ExtendedProperties.Add("Visible", True)
        newColumn.ExtendedProperties.Add("Width", 90)
        newColumn.ExtendedProperties.Add("ReadOnly", False)
        dt_PosAllocChild.Columns.Add(newColumn)

        ' Both tables must belong to the same DataSet before a relation between them can be added.
        ' That is why the tables are added to the dataset before the DataRelation is created and
        ' registered.
        Me._PosAllocParentTable = dt_PosAlloc
        _MY_PC_POS_ALLOCATION_dataset.Tables.Add(Me._PosAllocParentTable)
        Me._PosAllocChildTable = dt_PosAllocChild
        Me._MY_PC_POS_ALLOCATION_dataset.Tables.Add(Me._PosAllocChildTable)
        ' Adding this relation also creates constraints by default: recnum must be unique in the
        ' parent table, and every child recnum must exist in the parent. For example, two parent
        ' rows with recnum 5, or a child row with recnum 9 and no parent 9, raise a constraint
        ' exception while constraints are enforced.
        Me._PosAllocRelation = New DataRelation("PosAllocRelation", Me._PosAllocParentTable.Columns("recnum"), Me._PosAllocChildTable.Columns("recnum"))
        ' Nested only changes XML output: child schedule rows are written inside their parent
        ' allocation element.
        Me._PosAllocRelation.Nested = True
        Me._MY_PC_POS_ALLOCATION_dataset.Relations.Add(Me._PosAllocRelation)

        ' BSParent is bound to the dataset plus a DataMember instead of to the table directly. A
        ' child binding can then be chained through the "PosAllocRelation" name.
        Me.BSParent = New BindingSource
        Me.BSParent.DataSource = Me._MY_PC_POS_ALLOCATION_dataset
        Me.BSParent.DataMember = "pc_pos_allocation"

        ' Called last because it works with BSParent and the tables, which only exist at this
        ' point.
        SetupAllocationGrid()

    End Sub

#End Region
End Class
