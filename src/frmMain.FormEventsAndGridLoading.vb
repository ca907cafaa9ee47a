' Handles the main form's lifecycle and fills the master-file grid from fixed-width records. Load
' runs a fixed sequence: it reads the logon fiscal year, sets up the status strips, requests
' module security, builds the tree, applies saved settings, seeds the sort collections and loads
' the fiscal years, then closes the wait window. Each closing path closes QCC and ends the
' process; TerminateApplication sets _IsForcedTermination, and FormClosing reads that flag to
' decide whether to save settings. LoadGridColumns and LoadGridRows both walk mcdColumnData,
' slicing each mstrGridData record by BeginField and FieldLength. Sorting goes through header
' clicks, _ColumnSortDirections and SortResultsGrid, and CellPainting draws the direction triangle
' on the header of _SortColumn.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetProcessControl
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.QSSXDS
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	Implements ITerminator

	''' <summary>
	''' WithEvents lets Handles clauses in this class receive events from whichever instance is
	''' assigned to these fields.
	''' </summary>
	Private WithEvents frmDeleteWcmpTable As frmDeleteTT05
	Private WithEvents frmDeleteSitTable As frmDeleteTT06
	Private WithEvents frmDeleteCalSUITable As frmDeleteTT07
	Private WithEvents frmDeleteCAPERSTable As frmDeleteTT08
	Private WithEvents frmDeleteCASTRSTable As frmDeleteTT09
	Private WithEvents frmDeleteCARSTable As frmDeleteTT10
	Private WithEvents frmDeleteCalSDITable As frmDeleteTT11
	Private WithEvents frmDeleteCASTRHTable As frmDeleteTT23

	''' <summary>
	''' Forced exit with code -1. The flag is set first so that frmMain_FormClosing skips
	''' SaveSettings when it sees it.
	''' </summary>
	Public Sub TerminateApplication(sender As Object, reason As String) Implements ITerminator.TerminateApplication
		_IsForcedTermination = True
		Try
			' A failure while closing QCC is swallowed so that the process still exits.
			TELTANORClass.TELTANORCloseQCC()
		Catch exp As Exception

		End Try
		Environment.Exit(-1)
	End Sub

	Private Sub frmMain_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	Private Sub frmMain_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Call GetSoftwareDateForLogonFY()

        ' Both arrays start with one element. The AfterColumnSort handler only recolors when
        ' UBound(mstrEditedCodes) > 0, so this single slot means there are no edited codes yet.
        ReDim mmfFiles(0)

        ReDim mstrEditedCodes(0)

		frmWait.WaitMessage = "Loading main window. Please wait.."
		frmWait.Show(Me)
		SetUpStatusStrips()
		_SSManager.DataAccessModePanel.Visible = True
		_SSManager.DataAccessModePanel.Text = "Inspect"
		
		' The tree's and the frame's window styles are read through their handles and kept in
		' defTVStyle and defFrameStyle.
		defTVStyle = GetWindowLong(tvMasterfiles.Handle.ToInt32(), GWL_STYLE)
		defFrameStyle = GetWindowLong(fraMain.Handle.ToInt32(), GWL_STYLE)

        ' The security request for QPERSONNEL/HRCODEMAINT is issued before the retrieve for the
        ' same module.
        Call QSSXDSProxy.SecurityRequestForModule("QPERSONNEL", "HRCODEMAINT")
        Call QSSXDSProxy.SecurityRetrieveForModule("QPERSONNEL", "HRCODEMAINT", False, True)

        Call LoadHiddenButtons()
		Call LoadIcons()
		tvMasterfiles.ImageList = imgTree
		
		' Only a "Y" reply sets mblnGlobalRetSysUser. Any other reply leaves the flag as it
		' already was, because it is not reset to False here.
		If TELTANORSystem.TELTANORNetBase.TELTANORClass.ProcessRequestForUSERSEC("RCA000", 1, 1) = "Y" Then
			mblnGlobalRetSysUser = True
		End If
		
		Call CallForTreeNodes()
        _LinkNodes = GetTreeRecsAsLinkNodes()
        qgrdMasterFileData.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.QSSGRID_MULTIFIELD

        qtbDiNo.Text = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo

        ' The menu check states tested below are read after ApplySettings has run.
        Call ApplySettings()
		
		If tsmAutoSelect.Checked = True Then
			mblnAutoSelect = True
			tsmAutoSelect.Image = imgEnabled.Images.Item("AutoSelect")
		Else
			mblnAutoSelect = False
			tsmAutoSelect.Image = imgEnabled.Images.Item("uncheck")
		End If
		
		tsbAutoSelect.Image = tsmAutoSelect.Image
		
		' Expand-on-startup and preserve-expanded-branches exclude each other: whichever option is
		' checked unchecks and disables the other. If both are checked, expand-on-startup wins
		' because it is tested first.
		If tsmExpandTreeOnStartup.Checked = True Then
			Call tsmExpandAllBranches_Click(tsmExpandAllBranches, New System.EventArgs())
			' Nodes(1) only exists when there are at least two root nodes, so this guard avoids an
			' index error.
			If tvMasterfiles.Nodes.Count > 1 Then
				tvMasterfiles.Nodes(1).EnsureVisible()
			End If
			tsmPreserveExpandedBranches.Checked = False
			tsmPreserveExpandedBranches.Enabled = False
		ElseIf tsmPreserveExpandedBranches.Checked = True Then 
			Call ExpandMenus()
			tsmExpandTreeOnStartup.Checked = False
			tsmExpandTreeOnStartup.Enabled = False
		End If
		
		qgrdMasterFileData.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        qgrdMasterFileData.Visible = False
		
		' The three collections are parallel, one entry per sort key. The initial key is column 1,
		' non-numeric, with descending = Not True = False, so the first sort is ascending.
		mblnAscending = True
        qcolColToSort = New Collection
        qcolNumeric = New Collection
        qcolDescending = New Collection

        qcolColToSort.Add(1)
        qcolNumeric.Add(False)
        qcolDescending.Add(Not (mblnAscending))

        Call LoadFY()
        ' A fresh CMasterfile is created, and the masterfile buttons start disabled until a
        ' masterfile is chosen.
        mcmCurrentMasterFile = New CMasterfile
		Call ControlEnabledForMasterfileButtons(False)

		SetupFormCaption(Me, TELTANORGlobal.ApplicationFriendlyName, TELTANORClass.UserDiNo + "-" + TELTANORClass.UserDiName, "TELTANOR/OASIS")
		SetTreeColors()
		' Errors from closing the wait window are ignored so that the rest of the load still runs.
		Try
			frmWait.Close()
		Catch exc As Exception
			
		End Try

		TELTANORGlobal.CloseProgress()

        ' The status text is cleared only when it is exactly this message; any other message stays
        ' visible.
        If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then
            DisplayStatus("")
        End If

	End Sub

    ''' <summary>
    ''' Environment.Exit does not return, so the lines after this If run only on a forced
    ''' termination. In that case QCC is closed without a Try and End stops the program.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not _IsForcedTermination Then
            SaveSettings()
            Try
                TELTANORClass.TELTANORCloseQCC()
            Catch exp As Exception

            End Try
            Environment.Exit(0)
        End If

        TELTANORClass.TELTANORCloseQCC()
        End

    End Sub


    ''' <summary>
    ''' End sits in Finally, so the program terminates even if closing QCC throws.
    ''' </summary>
    Private Sub frmMain_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            TELTANORClass.TELTANORCloseQCC()
        Catch exp As Exception

        Finally
            End
        End Try
    End Sub

	''' <summary>
	''' The caption is rebuilt on every paint with a different title from the one set in Load. The
	''' nested fallbacks mean painting never fails because of a missing district name.
	''' </summary>
	Private Sub frmMain_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		Try
			' A district number missing from _DistrictsDictionary makes the lookup throw. The
			' second attempt shows the user's district name, and the last the number with "NO
			' NAME".
			SetupFormCaption(Me, "HR Code Maintenance #2", TELTANORClass.UserDiNo & " - " & CType(_DistrictsDictionary(TELTANORClass.UserDiNo), DISTRICT).Name, "TELTANOR/OASIS")
		Catch exp As Exception
			Try
				SetupFormCaption(Me, "HR Code Maintenance #2", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
			Catch exp2 As Exception
				SetupFormCaption(Me, "HR Code Maintenance #2", TELTANORClass.UserDiNo & " - NO NAME", "TELTANOR/OASIS")
			End Try
		End Try
		
		
	End Sub

    ''' <summary>
    ''' Reads the last grid column at the current row. Any exception, for example from an empty
    ''' grid, leaves the result as "".
    ''' </summary>
    Public ReadOnly Property GetRowKeyValue() As String
        Get
            GetRowKeyValue = ""
            Try
                GetRowKeyValue = qgrdMasterFileData.GetCellValue(qgrdMasterFileData.GetTotalColumns - 1, qgrdMasterFileData.GetCurrentRow).ToString
            Catch exp As Exception

            End Try
        End Get
    End Property

    Public ReadOnly Property DistrictNumber() As String
        Get
            DistrictNumber = qtbDiNo.Text
        End Get
    End Property

    Public ReadOnly Property FiscalYear() As String
        Get
            FiscalYear = qcboFilter.Text
        End Get
    End Property

    ''' <summary>
    ''' The items are copied in combo-box order as strings.
    ''' </summary>
    Public ReadOnly Property FiscalYears() As String()
        Get
            Dim lcount As Integer
            ' With no items this is years(-1), an empty array.
            Dim years(qcboFilter.Items.Count - 1) As String
            For lcount = 0 To qcboFilter.Items.Count - 1
                years(lcount) = qcboFilter.Items(lcount).ToString
            Next lcount
            Return years
        End Get
    End Property

	''' <summary>
	''' On Error Resume Next means an error in SortByDataKey is ignored, and mblnFYByChange is still
	''' set. When the combo is editable, the change is only recorded in mFilterChanged and no sort
	''' happens.
	''' </summary>
	Private Sub qcboFilter_SelectedIndexChanged1(eventSender As System.Object, eventArgs As System.EventArgs) Handles qcboFilter.SelectedIndexChanged
        On Error Resume Next

        If qcboFilter.Editable Then
            mFilterChanged = True
        Else
            Call SortByDataKey(Me.FiscalYear)

            mblnFYByChange = True


        End If

	End Sub
	
    Private Sub qgrdMasterFileData_AfterColumnSort1() Handles qgrdMasterFileData.AfterColumnSort
        If UBound(mstrEditedCodes) > 0 Then
            Call RecolorEditedRows(-1)
        End If
    End Sub

    ''' <summary>
    ''' Always cancels the grid's built-in column sort; sorting is done through CellClick and
    ''' SortResultsGrid instead.
    ''' </summary>
    Private Sub qgrdMasterFileData_BeforeColumSort(ColumnNumber As Integer, ByRef Cancel As Boolean) Handles qgrdMasterFileData.BeforeColumSort
        Cancel = True
    End Sub
	
	''' <summary>
	''' Configures one existing grid column per mcdColumnData entry, so the grid must already hold
	''' at least UBound(mcdColumnData) + 1 columns. Columns are made NotSortable so that header
	''' clicks only reach the CellClick handler.
	''' </summary>
	Private Sub LoadGridColumns()
		Dim longestDataLength As Single
		Dim lCount As Integer
		
		' Depending on how many columns you want to add
		Dim qcdTemp As ColumnData
		Dim dgvcTemp As DataGridViewColumn
		
		For lCount = 0 To UBound(mcdColumnData)
			longestDataLength = GetLongestData(lCount)
			qcdTemp = mcdColumnData(lCount)
			dgvcTemp = qgrdMasterFileData.Columns(lCount)
			dgvcTemp.HeaderText = qcdTemp.ColumnHeading.Trim
			dgvcTemp.Name = qcdTemp.ColumnHeading.Trim
			
			' Type codes X, D and N map to String, DateTime and right-aligned Double. Any other
			' code leaves the column's ValueType unchanged.
			Select Case qcdTemp.DataType
				Case "X"
					dgvcTemp.ValueType = Type.GetType("System.String")
				Case "D"
					dgvcTemp.ValueType = Type.GetType("System.DateTime")
				Case "N"
					dgvcTemp.ValueType = Type.GetType("System.Double")
					Dim cellstyle As New DataGridViewCellStyle
					cellstyle.Alignment = DataGridViewContentAlignment.MiddleRight
					dgvcTemp.DefaultCellStyle = cellstyle
			End Select
			' Width is the measured pixel width plus 25 padding, truncated by Fix. For example,
			' 73.6 + 25 = 98.6 becomes 98.
			dgvcTemp.Width = CInt(Fix(longestDataLength + 25))
			dgvcTemp.SortMode = DataGridViewColumnSortMode.NotSortable
			' The "Key Value" column is hidden unless a debugger is attached.
			If qcdTemp.ColumnHeading = "Key Value" Then
				dgvcTemp.Visible = False
				If System.Diagnostics.Debugger.IsAttached Then dgvcTemp.Visible = True
			End If
		Next lCount
	End Sub
	
	
	''' <summary>
	''' Fills the grid column by column, slicing every record in mstrGridData. Mid is 1-based while
	''' BeginField is 0-based, hence the +1. For example, BeginField 4 and FieldLength 6 give
	''' Mid(record, 5, 6), which is characters 5 to 10.
	''' </summary>
	Private Sub LoadGridRows()
		Dim lSpacing As Integer
		Dim lColCount As Integer
		Dim lRowCount As Integer
		Dim strGridValue As String
		Dim datGridValue As Date
		Dim dblGridValue As Double
		Dim strSecID As String
		
		' Depending on the number of rows of data to add to datagridview
		
		strSecID = mcmCurrentMasterFile.SecurityID
		
		For lColCount = 0 To UBound(mcdColumnData)
			Select Case mcdColumnData(lColCount).DataType
				Case "X"
					' Exact comparison against the padded IDs "SSN " and "SS  ". For these
					' security IDs the last column, if it is of type X, reads one extra character.
					If strSecID = "SSN " Or strSecID = "SS  " Then
						If lColCount = UBound(mcdColumnData) Then
							lSpacing = mcdColumnData(lColCount).FieldLength + 1
						Else
							lSpacing = mcdColumnData(lColCount).FieldLength
						End If
					Else
						lSpacing = mcdColumnData(lColCount).FieldLength
					End If
					
					For lRowCount = 0 To UBound(mstrGridData)
						strGridValue = Mid(mstrGridData(lRowCount), mcdColumnData(lColCount).BeginField + 1, lSpacing).Trim
						qgrdMasterFileData.SetCellValue(lColCount, lRowCount, strGridValue)
					Next lRowCount
					
				Case "D"
					
					For lRowCount = 0 To UBound(mstrGridData)
						' A date slice is parsed as CCYYMMDD. A zero date is shown as an empty
						' cell rather than as a formatted date.
						datGridValue = getDateFromCCYYMMDDString(Mid(mstrGridData(lRowCount), mcdColumnData(lColCount).BeginField + 1, mcdColumnData(lColCount).FieldLength))
						If Not isZeroDate(datGridValue) Then
							qgrdMasterFileData.SetCellValue(lColCount, lRowCount, GetDateInStandardTELTANORFormat(datGridValue))
						Else
							qgrdMasterFileData.SetCellValue(lColCount, lRowCount, "")
						End If
					Next lRowCount
					
				Case "N"
					
					For lRowCount = 0 To UBound(mstrGridData)
						' The numeric slice is converted with CDbl, untrimmed. A slice that cannot
						' be converted raises an exception, and there is no handler in this
						' method.
						dblGridValue = CDbl(Mid(mstrGridData(lRowCount), mcdColumnData(lColCount).BeginField + 1, mcdColumnData(lColCount).FieldLength))
						qgrdMasterFileData.SetCellValue(lColCount, lRowCount, dblGridValue)
					Next lRowCount
			End Select
		Next lColCount
	End Sub
	
	''' <summary>
	''' Returns the widest pixel width, in the grid font, among the trimmed header and the column's
	''' data. Date columns are measured against the fixed sample "99/99/9999" instead of the data.
	''' Any other type measures the header alone.
	''' </summary>
	Private Function GetLongestData(ByVal col As Integer) As Single
		Dim grfPicture As Graphics
		Dim strDataValue As String
		Dim sizLength As System.Drawing.SizeF
		Dim sngWidth As Single
		Dim lRowCounter As Integer
		
		grfPicture = qgrdMasterFileData.CreateGraphics
		
		' use the string with the attached font to measure
		' the width of the header
		strDataValue = mcdColumnData(col).ColumnHeading.Trim
		sizLength = grfPicture.MeasureString(strDataValue.ToCharArray, qgrdMasterFileData.Font)
		
		' maybe this header is wider than any others. Assign
		' this value to the final column width value
		sngWidth = sizLength.Width
		
		Select Case mcdColumnData(col).DataType
			Case "N", "X"
				For lRowCounter = 0 To UBound(mstrGridData)
					strDataValue = Mid(mstrGridData(lRowCounter), mcdColumnData(col).BeginField + 1, mcdColumnData(col).FieldLength).Trim
					
					' Measure this piece of data.
					sizLength = grfPicture.MeasureString(strDataValue.ToCharArray, qgrdMasterFileData.Font)
					
					' If the width of this string is longer then the
					' column width to this point, then set the column
					' width for this column to this value
					If sizLength.Width > sngWidth Then
						sngWidth = sizLength.Width
					End If
				Next lRowCounter
				
			Case "D"
				' set the string manually to the longest possible size
				strDataValue = "99/99/9999"
				sizLength = grfPicture.MeasureString(strDataValue.ToCharArray, qgrdMasterFileData.Font)
				If sizLength.Width > sngWidth Then
					sngWidth = sizLength.Width
				End If
		End Select
		
		' The Graphics object from CreateGraphics is released before returning.
		grfPicture.Dispose()
		Return sngWidth
	End Function

    ''' <summary>
    ''' Only header cells (RowIndex -1) of tracked columns react. The direction goes None→Ascending,
    ''' Ascending→Descending and Descending→Ascending, and the new value is passed to
    ''' SortResultsGrid.
    ''' </summary>
    Private Sub qgrdMasterFileData_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdMasterFileData.CellClick
        If e.RowIndex = -1 Then
            If e.ColumnIndex >= 0 Then
                If _ColumnSortDirections IsNot Nothing Then
                    If _ColumnSortDirections.Length > e.ColumnIndex Then
                        ' Toggle the sort direction.
                        If CInt(_ColumnSortDirections(e.ColumnIndex)) = 0 Then 'SortOrder.None 
                            _ColumnSortDirections(e.ColumnIndex) = SortOrder.Ascending
                        Else
                            If _ColumnSortDirections(e.ColumnIndex) = SortOrder.Descending Then
                                _ColumnSortDirections(e.ColumnIndex) = SortOrder.Ascending
                            Else
                                _ColumnSortDirections(e.ColumnIndex) = SortOrder.Descending
                            End If
                        End If
                        SortResultsGrid(e.ColumnIndex, _ColumnSortDirections(e.ColumnIndex))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click on a data row acts like the Inspect toolbar command, but only while the
    ''' Inspect menu item is enabled.
    ''' </summary>
    Private Sub qgrdMasterFileData_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdMasterFileData.CellDoubleClick
        If e.RowIndex >= 0 Then
            If tsmInspect.Enabled = True Then
                Call RespondToToolBar(COOL_INSPECT)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Custom paint for the header of _SortColumn. _SortColumn must be below Columns.Count - 1, so
    ''' the last column never shows a triangle. Exceptions are swallowed so that a drawing failure
    ''' leaves the default paint in place.
    ''' </summary>
    Private Sub qgrdMasterFileData_CellPainting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles qgrdMasterFileData.CellPainting
        Try

            If _ColumnSortDirections IsNot Nothing Then
                If _ColumnSortDirections.Length > e.ColumnIndex Then
                    If e.ColumnIndex >= 0 Then
                        If e.RowIndex = -1 Then
                            ' A header cell is being painted.
                            If _SortColumn >= 0 AndAlso _SortColumn < qgrdMasterFileData.Columns.Count - 1 Then
                                If (e.ColumnIndex = _SortColumn) Then
                                    Dim ColumnHeaderImage As Image
                                    If _ColumnSortDirections(e.ColumnIndex) = SortOrder.Descending Then
                                        ColumnHeaderImage = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDescendingTriangle_10").ToBitmap()
                                    Else
                                        ColumnHeaderImage = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoAscendingTriangle_10").ToBitmap()
                                    End If
                                    ' Measure the header text width.
                                    Dim MyString As String = qgrdMasterFileData.Columns(e.ColumnIndex).HeaderText
                                    Dim sizLength As System.Drawing.SizeF = e.Graphics.MeasureString(MyString, qgrdMasterFileData.DefaultCellStyle.Font)
                                    Dim TextWidth As Integer = CInt(sizLength.Width)
                                    Dim ColumnWidth As Integer = qgrdMasterFileData.Columns(e.ColumnIndex).Width - 10
                                    ' The image goes at the larger of the text width and the
                                    ' column width minus 10. For example, a width of 100 with text
                                    ' 40 pixels wide gives max(40, 90) = 90, which places the
                                    ' triangle near the right edge.
                                    Dim ImageBounds As Integer = If(TextWidth > ColumnWidth, TextWidth, ColumnWidth)
                                    'Just drawing this will make the column header taller when a triangle appears
                                    'fill the background area occupied by the DataGridViewImageCell with control dark brush
                                    Dim myBrush As New SolidBrush(Color.FromKnownColor(KnownColor.ControlDark))
                                    ' A 10×10 ControlDark square is filled at the cell's top-right
                                    ' corner before the normal paint is drawn.
                                    e.Graphics.FillRectangle(myBrush, e.CellBounds.Right - 10, e.CellBounds.Top, 10, 10)
                                    myBrush.Dispose()
                                    ' draw the rest of the column as usual
                                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                                    ' draw the image on top of the natural display
                                    Dim firstOffset As Double = (e.CellBounds.Height / 2 - ColumnHeaderImage.Height / 2)
                                    e.Graphics.DrawImage(ColumnHeaderImage, New Point(e.CellBounds.X + ImageBounds, CInt(e.CellBounds.Y + firstOffset)))
                                    ' Handled = True stops the grid from repainting the header
                                    ' over the triangle.
                                    e.Handled = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch exp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refills every row of one column on demand. Unlike LoadGridRows, non-date values are set
    ''' untrimmed as raw strings, and dates are parsed by StringToDate and shown in MMDDYYYY form
    ''' with no zero-date check.
    ''' </summary>
    Private Sub qgrdMasterFileData_FetchCellValue1(ColumnNumber As Integer) Handles qgrdMasterFileData.FetchCellValue
        Dim lRowCtr As Integer
        Dim ctCurColumnData As ColumnData
        Dim qgrdGrid As TELTANORGridNET

        ctCurColumnData = GetColumnDataForColumn(ColumnNumber)
        qgrdGrid = qgrdMasterFileData

        For lRowCtr = 0 To UBound(mstrGridData)
            With qgrdGrid
                If ctCurColumnData.DataType <> "D" Then
                    .SetCellValue(ColumnNumber, lRowCtr, Mid(mstrGridData(lRowCtr), ctCurColumnData.BeginField + 1, ctCurColumnData.FieldLength))
                Else
                    Dim datDateValue As Date = StringToDate(Mid(mstrGridData(lRowCtr), ctCurColumnData.BeginField + 1, ctCurColumnData.FieldLength))
                    .SetCellValue(ColumnNumber, lRowCtr, getMMDDYYYYDateFromDate(datDateValue))
                End If
            End With
        Next lRowCtr
    End Sub

    Private Sub qgrdMasterFileData_FetchColumnSetup()

    End Sub

End Class
