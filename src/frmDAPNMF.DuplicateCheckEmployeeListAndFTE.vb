#Region " VelriLia namespace imports "
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
#End Region

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region " Local definitions "

#End Region
#Region " Prebuilt Functions (IsDuplicatePosition, GetEmployeeList) "
    Private Function IsDuplicatePosition() As Boolean
        _booDuplicatePosition = False
        ' When the odometer hands out position numbers and is not overridden, the server check is
        ' skipped and the position counts as not duplicated.
        If _UseOdometer = True And _OverrideOdometer = False Then
            Return False
        End If
        If Not IsNumeric(txtPosition.Text) Then Return False
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = False

        Dim strCommand As String
        strCommand = ""
        Try
            ' The Mid statement overwrites characters in place and cannot lengthen the string, so
            ' the 15 blanks must exist first. The layout is district (3, zero-padded) at 1, fiscal
            ' year (4) at 4, "DP" at 8, and position (6, zero-padded) at 10. For example, district
            ' 7 and position 123 give "007", then the year, then "DP000123".
            strCommand = strCommand.PadRight(15, CChar(" "))
            Mid(strCommand, 1, 3) = CurrentDistrict.PadLeft(3, CChar("0"))
            Mid(strCommand, 4, 4) = CurrentYear4Digits                      'Current Fiscal Year (2001)
            Mid(strCommand, 8, 2) = "DP"
            Mid(strCommand, 10, 6) = txtPosition.Text.PadLeft(6, CChar("0")) ' pad position with leading "0's" for 6 total digits
        Catch ex As Exception
        End Try

        DisplayMessage("Checking Duplicate Position: Registering Callback Delegate...")

        ' The handlers are attached before SendCommand so a fast reply is not lost. They are
        ' detached in ProcessDuplicateReturn on any final status.
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessDuplicateReturn
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout


        '! initialize the modules SearchSocket
        DisplayMessage("Checking Duplicate Position: Sending query to server...")


        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        'HRE route is 13 05. The last 00 will be default value N if not passed
        Dim ci As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "13", "05", "00", "N", strCommand)
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = ci
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        DisplayMessage("Checking Duplicate Position: Query sent; waiting for server...")
        ' The loop pumps window messages so the socket callback can run. It ends only when
        ' _IsProcessing is cleared elsewhere. Statuses 01 and 02 keep it waiting, so this call
        ' does not return until the server gives a final status.
        While _IsProcessing
            Application.DoEvents()
        End While
        IsDuplicatePosition = _booDuplicatePosition
        'return true if another position record exists
    End Function
    Private Sub ProcessDuplicateReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        'Handles the server's reply to the duplicate position query
        Dim strCommand As String = "HRE.HRMFMN2.GENERAL.13.05"
        ' The callback object is shared by other queries, so replies for any command but 13/05 are
        ' ignored here.
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption) = strCommand Then
            If MH.strCmd = "13" And MH.strOption = "05" Then
                Dim intRecLen As Integer
                Dim intNumRecs As Integer

                ' CInt throws if either header field is not numeric.
                intRecLen = CInt(MH.strRec_Size)
                intNumRecs = CInt(MH.strNum_Recs)

                Select Case MH.strStatus
                    Case "01"
                        _IsProcessing = True
                    Case "02" 'no response at all
                        _IsProcessing = True
                    Case "03" 'done
                        DisplayMessage("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case "04" 'error  
                        ' Status 04 is the only outcome that sets the duplicate flag. Done,
                        ' unknown and non-numeric positions all report "not in use".
                        _booDuplicatePosition = True
                        DisplayMessage("")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                    Case Else
                        DisplayMessage("Processing Check Duplicate Position: Unknown error ocurred.")
                        remDatabaseEventHandles()
                        _IsProcessing = False
                End Select
            End If
        End If
    End Sub
    Private Function GetEmployeeList() As String
        Dim strCommand As String

        ' In add mode there is no saved position to list, so the function returns "" before
        ' touching the socket state.
        If Mode = DATA_FORM_MODE.ADD_MODE Then
            Return ""
        End If
        ' Records are cached so the whole reply is available in _SCB.Records when
        ' NotifyReceiveComplete fires.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

        _EmployeeList = Nothing

        ' This returns "position not selected" for a non-numeric position and "done" after the
        ' reply is handled.
        If Not IsNumeric(txtPosition.Text) Then Return "position not selected"
        strCommand = ""
        Try
            ' The layout is 21 characters: "DAPN" at 1, district (2) at 5, two-digit year at 7,
            ' district (3, zero-padded) at 9, selected fiscal year (4) at 12, and position (6,
            ' zero-padded) at 16.
            strCommand = strCommand.PadRight(21, CChar(" "))
            Mid(strCommand, 1, 4) = "DAPN"                      's/b DAPN - for non-micro-processor static maintenance screens
            Mid(strCommand, 5, 2) = CurrentDistrict
            Mid(strCommand, 7, 2) = CurrentYear2Digits
            Mid(strCommand, 9, 3) = CurrentDistrict.PadLeft(3, CChar("0"))
            ' This uses the fiscal year chosen in cboFY, not the current year as in the duplicate
            ' check.
            Mid(strCommand, 12, 4) = getFullYear(cboFY.SelectedValue.ToString)             'Selected Fiscal Year (2001)
            Mid(strCommand, 16, 6) = txtPosition.Text.PadLeft(6, CChar("0")) ' pad position with leading "0's" for 6 total digits
        Catch ex As Exception
        End Try

        DisplayMessage("Getting Employee List: Registering Callback Delegate...")

        AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessEmployeeListReturn
        'Added for time-out error 5/5/2004
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        '! initialize the modules SearchSocket
        DisplayMessage("Getting Employee List: Sending query to server...")
        _SearchSocket = _MySocketProxy
        _SearchSocket.TaskInfo = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo("HRE", "HRMFMN2", "GENERAL")
        Dim cic As New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_SearchSocket.TaskInfo, "12", "27", "00", "N", strCommand)
        _IsProcessing = True
        With _SearchSocket
            .CommandInfo = cic
            DisplayMessage("Getting Employee List: Query sent; waiting for server...")
            .SendCommand(.TaskInfo, .CommandInfo)
        End With
        While _IsProcessing
            Application.DoEvents()
        End While
        Return "done"
    End Function
    Private Sub ProcessEmployeeListReturn(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        'Handles the server's reply to the employee list query
        Dim strCommand As String = "HRE.HRMFMN2.GENERAL.12.27"
        If (MH.strTask_App.Trim + "." + MH.strTask_Module.Trim + "." + MH.strTask_Task.Trim + "." + MH.strCmd + "." + MH.strOption) = strCommand Then
            If MH.strCmd = "12" And MH.strOption = "27" Then
                ' Handlers are removed on the first matching reply, whatever its status, so the
                ' next query starts with a clean set.
                remDatabaseEventHandles()
                ' Field list was in strInfo. Moved to send object Records) 
                Dim strFields() As String = _SCB.Records
                ' An empty first record means the server sent no rows. strInfo then carries its
                ' message, and the grid is cleared through the Nothing path of LoadEmployeeList.
                If strFields(LBound(strFields)) Is Nothing Then
                    DisplayMessage("Employee List: " + RTrim(strInfo))
                    _RequiredRecord = Nothing
                    Dim strList() As String
                    strList = Nothing
                    LoadEmployeeList(strList)

                    _IsProcessing = False
                Else
                    ' Field list was in strInfo. Moved to send object Records) 
                    Dim strData() As String = EntryPoint.SplitRecords(strFields, CInt(MH.strRec_Size), False)
                    Try
                        ' Only status 03 loads the grid. 04 and 05 leave the previous grid
                        ' contents in place.
                        Select Case MH.strStatus
                            Case "03"
                                DisplayMessage("Processing Employees ...")
                                LoadEmployeeList(strData)
                                _IsProcessing = False
                                DisplayMessage("")
                            Case "04" 'error
                                _RequiredRecord = Nothing
                            Case "05" ' no response at all
                        End Select
                    Catch ex As Exception
                        _RequiredRecord = Nothing
                    End Try
                End If
                ' This clears the flag on every matching reply, including 04, 05 and exceptions,
                ' so the wait loop in GetEmployeeList ends.
                _IsProcessing = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Element 0 is a header row and is skipped. Each later row starts with "C" (a column layout)
    ''' or "D" (a data row), followed by its fields.
    ''' </summary>
    Private Sub LoadEmployeeList(ByRef pstrData() As String)

        grdList.DataSource = Nothing
        If pstrData Is Nothing OrElse pstrData.Length = 0 OrElse (pstrData.Length = 1 AndAlso pstrData(0) = "") Then
            ComputeFTECalculations() 'Go graciously on if we have nothing

            Exit Sub
        End If
        If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then
            DisplayMessage("")
        End If
        Dim strColumnData() As String   'holds the column information that comes from the n-th row in the file
        Dim strGridData() As String     'Will hold the grid information that comes from the n-th row in the file
        Dim i As Integer
        Dim intC As Integer
        Dim intD As Integer
        Dim intCountC As Integer
        Dim intCountD As Integer

        ReDim strColumnData(0)
        ReDim strGridData(0)

        Dim strLine As String
        strLine = Trim(pstrData(0)) 'There is a row of 600 <> that we need to deal with first

        intCountC = 0
        intCountD = 0
        ' The first pass counts rows so both arrays are sized exactly. Any row that is not "C" is
        ' counted as a data row.
        For i = 1 To UBound(pstrData)                       'Go through the entire set of information passed to the procedure
            'Checks the type of the record being looped through in pstrData
            If (Mid(pstrData(i), 1, 1) = "C") Then          'C records contain column information
                intCountC = intCountC + 1                   'count how many C records we have
            Else
                intCountD = intCountD + 1                   'count how many D records we have
            End If
        Next i
        ' With no C rows this gives an empty array, so the column loops below do nothing.
        ReDim strColumnData(intCountC - 1)                  'reset the size of the array based on the number of C records
        ReDim strGridData(intCountD - 1)                    'resets the size of the array based on the number of D records
        Try
            For i = 1 To UBound(pstrData)
                If (Mid(pstrData(i), 1, 1) = "C") Then
                    strColumnData(intC) = Mid(pstrData(i), 2)   'Stores the information for the structure to store our column information
                    intC = intC + 1 ' increment counter
                ElseIf (Mid(pstrData(i), 1, 1) = "D") Then
                    strGridData(intD) = Mid(pstrData(i), 2)
                    intD = intD + 1 ' increment counter
                End If

            Next
        Catch ex As Exception

        End Try
        ReDim mcdColumnData(UBound(strColumnData))
        Try
            For i = 0 To UBound(strColumnData)

                ' The column layout is column number (2), begin position (3, 1-based within the D
                ' row after the letter is dropped), length (2), type (1) and heading (up to 60).
                ' For example, "0100510XName" is a text column taken from characters 5 to 14.
                mcdColumnData(i).ColumnNumber = CShort(Mid(strColumnData(i), 1, 2))
                mcdColumnData(i).BeginField = CShort(Mid(strColumnData(i), 3, 3))
                mcdColumnData(i).FieldLength = CShort(Mid(strColumnData(i), 6, 2))
                mcdColumnData(i).DataType = Mid(strColumnData(i), 8, 1)
                mcdColumnData(i).ColumnHeading = Trim(Mid(strColumnData(i), 9, 60))
            Next
        Catch ex As Exception

        End Try
        If Not IsNothing(strGridData) Then
            ReDim mstrGridData(UBound(strGridData))
            Array.Copy(strGridData, mstrGridData, strGridData.Length)
        Else
            ReDim mstrGridData(0)
        End If

        'Creates a data table to be used as the grids data source
        Dim tb As DataTable = New DataTable("EmployeesTable")
        Dim Col As DataColumn
        Dim r As DataRow

        'Creates the columns necessary for the grid/datatable to be displayed
        Try

            For i = 0 To mcdColumnData.Length - 1
                With mcdColumnData(i)       'With the current record...
                    ' A text width is 8.5 pixels per character. A 10-character field gives 85, and
                    ' a 3-character field gives 25.5, which the Integer assignment below rounds to
                    ' 26.
                    If .DataType = "X" Then 'If the field is text
                        'Creates a column
                        Col = New DataColumn(.ColumnHeading.TrimEnd, GetType(String))
                        'Strictly for formatting purposes, you can make this work for you though.
                        Col.ExtendedProperties.Add("Width", .FieldLength * 8.5)
                        'Specifies the cell horizontal alignment depending on the length of the string
                        If .FieldLength = 1 Then
                            Col.ExtendedProperties.Add("Align", "Center")
                        Else
                            Col.ExtendedProperties.Add("Align", "Left") 'Default value just in case alignment is not set
                        End If

                    ElseIf .DataType = "D" Then 'If the field type is a Date
                        'Create the appropriate column with fixed length
                        Col = New DataColumn(.ColumnHeading.TrimEnd, GetType(Date))
                        Col.ExtendedProperties.Add("Width", 100)
                        Col.ExtendedProperties.Add("Align", "Left") 'Default value just in case alignment is not set

                    ElseIf .DataType = "N" Then
                        'Create the appropriate column with fixed length
                        Col = New DataColumn(.ColumnHeading.TrimEnd, GetType(Double))
                        Col.ExtendedProperties.Add("Width", 100)
                        Col.ExtendedProperties.Add("Align", "Right")
                        ' Four decimal places become the format "0.0000" in the loop below.
                        Col.ExtendedProperties.Add("DecimalPlaces", 4)
                    Else
                        Col = New DataColumn(.ColumnHeading.TrimEnd, GetType(String))
                        Col.ExtendedProperties.Add("Width", 100)
                    End If
                End With

                'Adds the column to the datable
                tb.Columns.Add(Col)
            Next
            'Adds rows to the table based on the number of detail records we have
            'These rows are basically how the information will show on the screen
            Dim intListCount As Integer
            For intListCount = 0 To mstrGridData.Length - 1
                'Adds a new row to the data table
                r = tb.Rows.Add()
                'Loops thru the list of column information to create the type of rows that are appropriate
                For i = 0 To mcdColumnData.Length - 1
                    With mcdColumnData(i)
                        If .DataType = "X" Then ' Loads type string
                            ' r(i) matches mcdColumnData(i) because the table columns were added
                            ' in the same order.
                            r(i) = Mid(mstrGridData(intListCount), CInt(.BeginField), CInt(.FieldLength)).TrimEnd
                        ElseIf .DataType = "D" Then ' Loads type date
                            ' Zero dates are left as DBNull so the cell shows blank.
                            If isZeroDate(getDateFromCCYYMMDDString(Mid(mstrGridData(intListCount), CInt(.BeginField), CInt(.FieldLength)))) = False Then
                                r(i) = getDateFromCCYYMMDDString(Mid(mstrGridData(intListCount), CInt(.BeginField), CInt(.FieldLength)))
                            End If
                        ElseIf .DataType = "N" Then ' Loads type double
                            If IsNumeric(Mid(mstrGridData(intListCount), CInt(.BeginField), CInt(.FieldLength))) Then
                                r(i) = CDbl(Mid(mstrGridData(intListCount), CInt(.BeginField), CInt(.FieldLength)))
                            Else
                                ' Non-numeric text in a numeric field is shown as 0, not left
                                ' empty.
                                r(i) = 0
                            End If
                        End If
                    End With
                Next

            Next

        Catch ex As Exception

        End Try


        'Populates the data table with the values to be displayed on the grid
        Try
            'makes sure there are no temporary changes to the data table
            tb.AcceptChanges()
            _dsEmployeeList = New DataSet("EmployeeList")
            _dsEmployeeList.Tables.Add(tb)

            'makes sure there are no temporary changes to the data table
            _dsEmployeeList.AcceptChanges()
            'Sets the binding sources
            BindingSource2.DataSource = _dsEmployeeList
            BindingSource2.DataMember = "EmployeesTable"

            'Not sure if this is needed if we are passing the build datatable to the datagridview but just in case.

            grdList.DataSource = Nothing
            grdList.DataSource = BindingSource2

            'Formats the box to be displayed on the grid
            Dim intChar As Integer 'Number of characters in the largest possible string for the cell
            Dim StrAlign As String = ""

            intChar = 0

            ' This relies on the grid generating its columns from the binding in table order, so
            ' index i names the same column in both.
            For i = 0 To tb.Columns.Count - 1                                                  'Cycle thru the # of columns to get each columns Width (DataType:Integer) 
                If tb.Columns(i).ExtendedProperties.ContainsKey("Width") = True Then
                    intChar = tb.Columns(i).ExtendedProperties("Width")
                    grdList.Columns(i).Width = intChar
                End If
                If tb.Columns(i).ExtendedProperties.ContainsKey("DecimalPlaces") = True Then
                    intChar = tb.Columns(i).ExtendedProperties("DecimalPlaces")
                    grdList.Columns(i).DefaultCellStyle.Format = "0." & New String("0", intChar)
                End If
                If tb.Columns(i).ExtendedProperties.ContainsKey("Align") = True Then
                    StrAlign = Format(tb.Columns(i).ExtendedProperties("Align"), "")
                    Select Case StrAlign
                        Case "Right"                                          'Aligns the column/cells to the right
                            grdList.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            grdList.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                        Case "Center"                                      'Aligns the column/cells to the center
                            grdList.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            grdList.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                    End Select
                End If
            Next i

            Try
                For Each dr1 As DataRow In _dsEmployeeList.Tables("EmployeesTable").Rows
                    Try
                        ' The "%" column is rounded to 2 places, for example 0.12345 to 0.12. Rows
                        ' that fail to convert keep their value. If there is no "%" column, the
                        ' format line throws and is caught.
                        Dim decTemp As Decimal = CDec(dr1("%"))
                        dr1("%") = Math.Round(decTemp, 2)
                    Catch ex As Exception

                    End Try
                Next
                'and set my formatting...
                grdList.Columns("%").DefaultCellStyle.Format = "0." & New String("0", 2)
            Catch ex As Exception

            End Try

            'Removes the editing capability since most of this screen does not allow access
            ComputeFTECalculations()
            ' The grid is made read-only after binding.
            grdList.Editable = False

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when a position record supplied the job FTE values. The total, assigned
    ''' and open FTE boxes and the as-of date are cleared first in every case.
    ''' </summary>
    Private Function RefreshFTEInfo() As Boolean
        Dim blnSuccess As Boolean = False
        'Updated to retrieve the appropriate Budget year school year is calculated differently and does not work for position control.
        Try

            dtpAsOfFTE.ClearDate()
            txtTotalFTE.ClipText = ""
            txtAssignedFTE.ClipText = ""
            txtOpenFTE.ClipText = ""
            ' A blank fiscal year returns False and shows the not-found message.
            If cboFY.SelectedValue.ToString.Trim = "" Then
                Exit Try
            ElseIf cboFY.SelectedValue.ToString = CurrentYear2Digits Then

                With _PositionRecord
                    blnSuccess = True
                    qmbJobFTE.ClipText = .JobFte.ToString
                    txtEmpListFTEMult.ClipText = .FteMultiplier.ToString
                    ' Rfu2 = "Y" marks the FTE multiplier as enabled. Any other value shows "No".
                    If .Rfu2.Trim = "Y" Then
                        lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
                    Else
                        lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                    End If
                End With
            Else 'get information from the appropriate budget year

                ' The first 6 characters of the combo text are taken as the position number.
                GetPositionRecord(Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6), cboFY.SelectedValue.ToString)
                ' A missing SchedDi is treated as no record for that year. The FTE fields are
                ' blanked and the multiplier is shown as disabled.
                If IsNothing(_SupPositionRecord.SchedDi) = True Then
                    qmbJobFTE.ClipText = ""
                    txtEmpListFTEMult.ClipText = ""
                    lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                Else

                    With _SupPositionRecord
                        blnSuccess = True
                        qmbJobFTE.ClipText = .JobFte.ToString
                        txtEmpListFTEMult.ClipText = .FteMultiplier.ToString
                        If .Rfu2.Trim = "Y" Then
                            lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
                        Else
                            lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
                        End If
                    End With
                End If

            End If


        Catch ex As Exception

        End Try
        If blnSuccess = False Then
            DisplayMessage("A position record was not found for the selected Fiscal Year.")
        End If


        Return blnSuccess

    End Function
#End Region
End Class
