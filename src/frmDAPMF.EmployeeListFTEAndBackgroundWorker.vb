' Fills the FTE tab's employee grid from server lines and derives total, assigned and open FTE
' figures; it also holds the background-worker plumbing for the screen. LoadEmployeeList splits
' the lines into "C" column definitions and "D" fixed-width detail records, builds a typed
' DataTable from them and binds it through BindingSource1 into _dsEmployeeList.
' ComputeFTECalculations then sums that table's "E-FTE" values against the job FTE and multiplier
' fields that RefreshFTEInfo fills from _PositionRecord or _SupPositionRecord. The two are coupled
' through the multiplier label text and the "EmployeesTable" name, so both must be changed
' together. The worker section detaches every server callback on timeout and runs the Populate
' methods on bgrScreenLoad, tracking the run in _backgroundworkerprocessing.
Imports TELTANORSystem.GUI, TELTANORSystem.GUI.Controls

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "FTE Info Tab"

    ''' <summary>
    ''' Element 0 is set aside and parsing starts at index 1. Each later line opens with a type
    ''' letter. After "C" come a 2-char column number, a 3-char start position, a 2-char length, a
    ''' 1-char type and a heading of up to 60 chars. For example, "C0100520XName" maps chars 5 to 24
    ''' of every "D" line into a text column called Name.
    ''' </summary>
    Private Sub LoadEmployeeList(ByRef pstrData() As String)

        Dim _Value As Integer

        ' Unbinds the grid before anything else, so any exit below leaves it empty and
        ' ComputeFTECalculations skips its row loop.
        grdList.DataSource = Nothing
        Dim intRow As Integer
        Dim intCount As Integer
        Dim int_Columnvalue As Integer
        Dim TempRow As DataRow

        ' Nothing, an empty array or a single blank string counts as no data; totals are still
        ' recomputed so the assigned FTE reads 0.
        If pstrData Is Nothing OrElse
            (pstrData.Length = 0 OrElse
            (pstrData.Length = 1 AndAlso pstrData(0) = "")) Then

            'No Records Were Returned
            ComputeFTECalculations()
            Exit Sub

        End If

        ' The status box is cleared only when the server manager's message matches this exact
        ' text.
        If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then
            DisplayMessage("")
        End If

        Dim strHeader(0) As String
        Dim strRecords(0) As String

        Dim strReturnData As String

        strReturnData = Trim(pstrData(0))

        Dim intColumnDefs As Integer
        Dim intSelected As Integer
        Dim intDetailCount As Integer
        Dim intMaxCount As Integer

        intColumnDefs = 0
        intSelected = 0
        intDetailCount = 0
        intMaxCount = 0

        ' First pass only sizes the arrays: every line not starting with "C" is counted as detail,
        ' while the second pass stores only "D" lines.
        For intRow = 1 To UBound(pstrData)

            If Mid$(pstrData(intRow), 1, 1) = "C" Then
                intColumnDefs = intColumnDefs + 1

            Else
                intDetailCount += 1
            End If

        Next intRow

        ' With no "C" lines this is ReDim(-1), which gives zero-length arrays, so the column loops
        ' below do nothing.
        ReDim strHeader(intColumnDefs - 1)
        ReDim strRecords(intDetailCount - 1)

        Try

            ' intCount starts at its default 0 and walks strHeader, while intSelected walks
            ' strRecords; any exception is swallowed, leaving what was filled so far.
            For intRow = 1 To UBound(pstrData)

                'Column Defination Record
                If Mid$(pstrData(intRow), 1, 1) = "C" Then

                    'This will be field name reocrds
                    strHeader(intCount) = Mid$(pstrData(intRow), 2)

                    intCount = intCount + 1

                Else
                    If Mid$(pstrData(intRow), 1, 1) = "D" Then

                        strRecords(intSelected) = Mid$(pstrData(intRow), 2)

                        intSelected = intSelected + 1

                    End If

                End If

            Next intRow

        Catch ex As Exception

        End Try

        ' mcdColumnData always gets one slot per header string, and every later loop is driven by
        ' its length.
        ReDim mcdColumnData(UBound(strHeader))

        Try

            ' Cuts each header at fixed positions; a short header simply yields shorter or empty
            ' pieces through Mid$.
            For intRow = 0 To UBound(strHeader)

                mcdColumnData(intRow).ColumnNumber =
                        Mid$(strHeader(intRow), 1, 2)

                mcdColumnData(intRow).BeginField =
                        Mid$(strHeader(intRow), 3, 3)

                mcdColumnData(intRow).FieldLength =
                        Mid$(strHeader(intRow), 6, 2)

                mcdColumnData(intRow).DataType =
                        Mid$(strHeader(intRow), 8, 1)

                mcdColumnData(intRow).ColumnHeading =
                        Trim(Mid$(strHeader(intRow), 9, 60))

            Next intRow
        Catch ex As Exception

        End Try
        ' mstrGridData keeps the raw detail lines that the table fill below slices by column.
        If IsNothing(strRecords) = False Then
            ReDim mstrGridData(UBound(strRecords))
            Array.Copy(strRecords, mstrGridData, strRecords.Length)
        Else
            ReDim mstrGridData(0)
        End If

        Dim dt As DataTable
        Dim dc As DataColumn

        dt = New DataTable("EmployeesTable")

        Try

            'assign the header for each of the columns in the control.
            For intRow = 0 To mcdColumnData.Length - 1

                With mcdColumnData(intRow)

                    ' Type "X" becomes text about 8.5 pixels per character wide, e.g. length 20
                    ' gives 170, and is centred when only one character long.
                    If .DataType = "X" Then
                        dc = New DataColumn(.ColumnHeading.TrimEnd(), GetType(System.String))
                        dc.ExtendedProperties.Add("Width", .FieldLength * 8.5)

                        If .FieldLength = 1 Then
                            dc.ExtendedProperties.Add("Align", "Center")
                        Else
                            dc.ExtendedProperties.Add("Align", "Left")
                        End If

                    ' Type "D" becomes a DateTime column, "N" a Double shown right-aligned to 4
                    ' decimals, and any other code a text column with default alignment.
                    ElseIf .DataType = "D" Then

                        dc = New DataColumn(.ColumnHeading.TrimEnd(), GetType(System.DateTime))
                        dc.ExtendedProperties.Add("Width", 100)
                        dc.ExtendedProperties.Add("Align", "Left")


                    ElseIf .DataType = "N" Then

                        dc = New DataColumn(.ColumnHeading.TrimEnd(), GetType(System.Double))
                        dc.ExtendedProperties.Add("Width", 75)
                        dc.ExtendedProperties.Add("Align", "Right")

                        dc.ExtendedProperties.Add("DecimalPlaces", 4)

                    Else
                        'Text should be left justified
                        dc = New DataColumn(.ColumnHeading.TrimEnd(), GetType(System.String))
                        dc.ExtendedProperties.Add("Width", 100)

                    End If

                    dt.Columns.Add(dc)

                End With

            Next intRow

            'populate the table
            For intRow = 0 To mstrGridData.Length - 1

                ' Each detail line becomes one row, and every column takes the substring at its
                ' BeginField for FieldLength characters.
                TempRow = dt.Rows.Add()

                For intCount = 0 To mcdColumnData.Length - 1

                    With mcdColumnData(intCount)

                        If .DataType = "X" Then
                            TempRow.Item(intCount) =
                                Mid$(mstrGridData(intRow), .BeginField,
                                .FieldLength).TrimEnd()
                        ' Dates go through getDateFromCCYYMMDDString, and a zero date leaves the
                        ' cell DBNull rather than storing it.
                        ElseIf .DataType = "D" Then
                            If Not isZeroDate(getDateFromCCYYMMDDString(Mid$(mstrGridData(intRow), .BeginField, .FieldLength))) Then

                                TempRow.Item(intCount) =
                                    getDateFromCCYYMMDDString(Mid$(mstrGridData(intRow), .BeginField,
                                                                    .FieldLength))
                            End If
                        ElseIf .DataType = "N" Then
                            ' A non-numeric or blank numeric field is stored as 0, e.g. "     "
                            ' gives 0.
                            If IsNumeric(Mid(mstrGridData(intRow), .BeginField,
                                                  .FieldLength)) Then

                                TempRow.Item(intCount) =
                                    CDbl(Mid$(mstrGridData(intRow), .BeginField,
                                    .FieldLength))

                            Else
                                TempRow.Item(intCount) = 0

                            End If
                        End If

                    End With

                Next intCount

            Next intRow

        Catch ex As Exception
            DisplayMessage("Unable to load the employee list.")
            ComputeFTECalculations()
            Exit Sub
        End Try

        Try
            dt.AcceptChanges()
            ' The new DataSet replaces the previous one; ComputeFTECalculations looks the table up
            ' by the name "EmployeesTable" given above.
            _dsEmployeeList = New DataSet("EmployeeList")

            _dsEmployeeList.Tables.Add(dt)
            _dsEmployeeList.AcceptChanges()
            BindingSource1.DataSource = _dsEmployeeList
            BindingSource1.DataMember = "EmployeesTable"

            ' Styling below indexes grid columns by table column position, so it relies on the
            ' grid creating one column per table column in the same order.
            grdList.DataSource = Nothing
            grdList.DataSource = BindingSource1

            Dim intWidth As Integer
            Dim strAlign As String = ""

            For intCount = 0 To dt.Columns.Count - 1

                If dt.Columns(intCount).ExtendedProperties.ContainsKey("Width") Then

                    intWidth = dt.Columns(intCount).ExtendedProperties("Width")

                    grdList.Columns(intCount).Width = intWidth

                End If

                If dt.Columns(intCount).ExtendedProperties.ContainsKey("DecimalPlaces") Then

                    intWidth = dt.Columns(intCount).ExtendedProperties("DecimalPlaces")

                    ' With DecimalPlaces 4 this builds the format "0.0000".
                    grdList.Columns(intCount).DefaultCellStyle.Format = "0." & New String("0", intWidth)

                End If

                If dt.Columns(intCount).ExtendedProperties.ContainsKey("Align") Then

                    strAlign = Format$(dt.Columns(intCount).ExtendedProperties("Align"), "")

                    ' "Left" and missing values leave the grid's default alignment.
                    If strAlign = "Right" Then

                        grdList.Columns(intCount).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                        grdList.Columns(intCount).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight

                    ElseIf strAlign = "Center" Then

                        grdList.Columns(intCount).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                        grdList.Columns(intCount).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter

                    End If

                End If

            Next intCount

            ' Rounds the "%" column to 2 places. Decimal Math.Round rounds halves to even, so
            ' 12.345 becomes 12.34 and 12.3456 becomes 12.35. A row whose value cannot convert
            ' keeps it, and a table without "%" skips the whole block.
            Try
                'fixing the % column that gets ruined in the listing from the server.  for now the %'s are 12.34 so 2 decimals
                'Converting these into real numbers and setting them using the format above

                For Each r As DataRow In _dsEmployeeList.Tables("EmployeesTable").Rows
                    Try
                        Dim decr As Decimal = CDec(r("%"))
                        r("%") = Math.Round(decr, 2)
                    Catch ex As Exception

                    End Try
                Next

                grdList.Columns("%").DefaultCellStyle.Format = "0." & New String("0", 2)
            Catch ex As Exception

            End Try

            ' Runs only once the grid is bound, because ComputeFTECalculations sums rows only when
            ' grdList.DataSource is set.
            ComputeFTECalculations()

            grdList.Editable = False

        Catch ex As Exception

        End Try

        Exit Sub

    End Sub


    ''' <summary>
    ''' Blanks the as-of date and the three result boxes, then fills job FTE, multiplier and the
    ''' multiplier label. For the current two-digit year these come from _PositionRecord, otherwise
    ''' from a record fetched for the chosen year. It returns whether a record was used and shows a
    ''' message when none was. Any exception, such as no selected fiscal year, is swallowed and
    ''' yields False.
    ''' </summary>
    Private Function RefreshFTEInfo() As Boolean

        Dim _Found As Boolean = False

        Try

            dtpAsOfFTE.ClearDate()
            txtTotalFTE.ClipText = ""
            txtAssignedFTE.ClipText = ""
            txtOpenFTE.ClipText = ""

            ' A blank fiscal year leaves the fields empty and returns False.
            If cboFY.SelectedValue.ToString().Trim() <> "" Then
                If cboFY.SelectedValue.ToString() = _CurrentYear2Digits Then

                    Dim data = _PositionRecord
                    _Found = True

                    qmbJobFTE.ClipText = data.JobFte.ToString()
                    txtEmpListFTEMult.ClipText = data.FteMultiplier.ToString()


                    ' ComputeFTECalculations compares this exact label text to decide whether to
                    ' apply the multiplier, so the wording must stay in step.
                    If data.Rfu2.Trim = "Y" Then
                        lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
                    Else
                        lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                    End If
                Else
                    'load up the sup positon record
                    GetPositionRecord(Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6), cboFY.SelectedValue.ToString)

                    ' A record without SchedDi counts as not found, and the FTE fields are
                    ' blanked.
                    If IsNothing(_SupPositionRecord.SchedDi) Then
                        'set some empty items?  and clear the screen
                        qmbJobFTE.ClipText = ""
                        txtEmpListFTEMult.ClipText = ""
                        lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                    Else
                        Dim data = _SupPositionRecord
                        _Found = True

                        qmbJobFTE.ClipText = data.JobFte.ToString()
                        txtEmpListFTEMult.ClipText = data.FteMultiplier.ToString()

                        If data.Rfu2.Trim = "Y" Then
                            lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
                        Else
                            lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                        End If
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

        If Not _Found Then
            DisplayMessage("A position record was not found for the selected Fiscal Year.")
        End If

        Return _Found
    End Function

    ''' <summary>
    ''' Assigned FTE is the sum of "E-FTE" over active rows. Total FTE is job FTE, times the
    ''' multiplier when the label says Yes. Open FTE is total minus assigned, and each result is
    ''' rounded to 4 places.
    ''' </summary>
    Private Sub ComputeFTECalculations()

        'this will be used while getting the info back or listing incoming data from server?  how own data?
        Dim _CurrentAssignedFTE As Decimal = 0

        Try


            If IsNothing(grdList.DataSource) = False Then
                For Each r As DataRow In _dsEmployeeList.Tables("EmployeesTable").Rows
                    Try
                        ' With no as-of date, only rows with an empty "End" count as active.
                        If isZeroDate(dtpAsOfFTE.ValueOnScreen) Then
                            'just go against row with timetime rep's

                            If r("End").ToString = "" Then
                                _CurrentAssignedFTE += CDec(r("E-FTE"))
                            End If

                        Else
                            'need to compare the sd and ed against asofdate

                            Dim Continue1 As Boolean = True

                            If Continue1 Then
                                Dim datAsOf = CDate(dtpAsOfFTE.ValueOnScreen)
                                Dim datSD As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                                ' Missing or unparseable start and end dates become the zero date,
                                ' which means no bound on that side.
                                If r("Start").ToString <> "" AndAlso IsDate(r("Start").ToString) Then
                                    datSD = CDate(r("Start"))
                                End If
                                Dim datED As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                                If r("End").ToString <> "" AndAlso IsDate(r("End").ToString) Then
                                    datED = CDate(r("End"))
                                End If

                                'need date not 0 and
                                If Not isZeroDate(datAsOf) Then

                                    'make sure sd is either 0 or sd <= asofdate
                                    If Not isZeroDate(datSD) Then
                                        ' A row starting after the as-of date is left out.
                                        If datSD > datAsOf Then
                                            Continue1 = False
                                        End If
                                    End If

                                    'make sure ed is either 0 or ed >= asofdate
                                    If Not isZeroDate(datED) Then
                                        ' The comparison is strict, so a row ending on the as-of
                                        ' date still counts.
                                        If datED < datAsOf Then
                                            Continue1 = False
                                        End If
                                    End If
                                End If

                                If Continue1 Then
                                    _CurrentAssignedFTE += CDec(r("E-FTE"))
                                End If

                            End If

                        End If
                    Catch ex As Exception

                    End Try
                Next

                ' Re-applying the "%" format comes after the sum, so a grid without that column
                ' still keeps the computed assigned FTE.
                grdList.Columns("%").DefaultCellStyle.Format = "0." & New String("0", 2)
            End If
        Catch ex As Exception

        End Try

        '<F_TOTAL FTE POSITION>
        '~CL*FTE
        '~CL*FTE Position on screen 
        '~CL*FTE Position on screen <Added functionality to reduce the ability to display FTE and FTE*MULTIPLIER for both screen and database fields>
        Dim _pos_FTE_total As Decimal = 0
        Try
            ' With the multiplier enabled, e.g. job FTE 1.0 and multiplier 0.75, the total is
            ' 0.75.
            If lblEmpListMultiEnabled.Text.Trim = "FTE Multiplier Enabled: Yes" Then
                Dim DecFTETotalPos = CDec(qmbJobFTE.Text)
                Dim DecFTETotalPer = CDec(txtEmpListFTEMult.Text)
                _pos_FTE_total = DecFTETotalPos * DecFTETotalPer

            Else


                _pos_FTE_total = CType(qmbJobFTE.Text, Decimal)
            End If
            txtTotalFTE.ClipText = Math.Round(_pos_FTE_total, 4).ToString
        Catch ex As Exception
            ' On a conversion failure the box is blanked but _pos_FTE_total stays 0, so the open
            ' figure below becomes the negative of the assigned FTE.
            txtTotalFTE.ClipText = String.Empty
        End Try

        '<F_TOTAL FTE PERIOD>
        'To see details do steps mentioned in the F_TOTAL FTE POSITION
        Try
            txtAssignedFTE.ClipText = Math.Round(_CurrentAssignedFTE, 4).ToString
        Catch ex As Exception
            txtAssignedFTE.ClipText = String.Empty
        End Try

        '<F_OPEN FTE>
        '<F_OPEN FTE POSITION>
        'Total fte position
        'To see details do steps mentioned in the F_TOTAL FTE POSITION
        Try
            ' For example, a total of 0.75 with 0.5 assigned gives an open FTE of 0.25.
            txtOpenFTE.ClipText = Math.Round(_pos_FTE_total - _CurrentAssignedFTE, 4).ToString
        Catch ex As Exception
            txtOpenFTE.ClipText = String.Empty
        End Try


    End Sub

#End Region

#Region "Background Worker"

    ''' <summary>
    ''' Detaches each server callback in its own Try so a failure on one still lets the rest be
    ''' removed; removing a handler that was never attached does nothing.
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
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessEmployeeListReturn
        Catch ex As Exception

        End Try

        Try
            RemoveHandler EntryPoint._SCB.NotifyProcessCommand, AddressOf ProcessPositionRecord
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

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A timeout detaches every server callback, so late replies do not reach the form, then clears
    ''' _IsProcessing and closes the progress display.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)
        'Handle what will happen to the screen, if needed.

        'Remove any Handlers from server
        remDatabaseEventHandles()

        _IsProcessing = False

        DisplayMessage("Server timed out")

        Try
            TELTANORSystem.TELTANORNetBase.TELTANORGlobal.CloseProgress()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' RunWorkerAsync throws if the worker is already busy. _backgroundworkerprocessing is set here
    ''' and cleared only in RunWorkerCompleted.
    ''' </summary>
    Private Sub StartBackgroundWorker()
        bgrScreenLoad.WorkerReportsProgress = True
        bgrScreenLoad.WorkerSupportsCancellation = True
        bgrScreenLoad.RunWorkerAsync()

        _backgroundworkerprocessing = True
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, which the DoWork code has to poll for it to have
    ''' an effect.
    ''' </summary>
    Private Sub CancelBackgroundWorker()
        bgrScreenLoad.CancelAsync()
    End Sub

#Region "Background Worker Event Handlers"

    Private Sub bgrScreenLoad_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgrScreenLoad.ProgressChanged


    End Sub

    ''' <summary>
    ''' Marks the screen load finished whether the work completed, failed or was cancelled.
    ''' </summary>
    Private Sub bgrScreenLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgrScreenLoad.RunWorkerCompleted

        _backgroundworkerprocessing = False

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, calling the Populate methods one after another in this fixed
    ''' order.
    ''' </summary>
    Private Sub bgrScreenLoad_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgrScreenLoad.DoWork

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

        'Can move the NAs in the sub to here
        PopulateSkills()

    End Sub

#End Region

#End Region


End Class
