' Shows a read-only grid of the records that failed a data import, reading the error record
' numbers, messages, imported values and column specs from the query form passed to the
' constructor. The constructor stores that caller before Load runs. Load then builds the status
' strip, icons and grid from it, so the grid only fills when the caller's arrays are already
' populated. The exit, print and grid-output handlers share one pattern: the wait cursor acts as a
' busy flag that drops repeated clicks until the action ends.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmErrReport
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private _CallingProgram As frmSimpleQuery

    Public Sub New(ByRef caller As frmSimpleQuery)
        MyBase.New()
        InitializeComponent()
        ' This must be set before Load, since FormatMainGrid reads all of its data through this
        ' reference. A null caller makes that method fail silently inside its Try, leaving the
        ' grid unbuilt.
        _CallingProgram = caller
    End Sub

    Private Sub frmErrReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()
        ' Grid exports go to the temp folder under the user's data path. This is set before the
        ' grid is filled.
        grdMain.FileSaveLocation = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        FormatMainGrid()

    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        ' The wait cursor guards against reentry: a second click during the close returns at once.
        ' Finally restores the default cursor even if Close throws, and any exception is
        ' swallowed.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch excp As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch excp As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbGridOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGridOutput.Click, mnuGridOutput.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            grdMain.OutputGrid()
        Catch excp As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub FormatMainGrid()
        Try
            Dim errCount As String()
            Dim msg As String()
            Dim values As String(,)
            Dim colArray As ImportSpec()
            Dim iNumCol As Integer
            Dim nNumRows As Integer
            Dim i As Integer, j As Integer
            errCount = _CallingProgram.ErrArray
            msg = _CallingProgram.MsgArray
            values = _CallingProgram.ImportedDataMatrix
            colArray = _CallingProgram.ImportSpecs
            iNumCol = UBound(colArray)
            ' UBound returns the last index, so the grid gets UBound + 1 rows. Only errCount sets
            ' the row count, so msg needs at least that many entries; each entry of errCount is the
            ' 1-based record number of the imported row (first dimension of values) it is about.
            nNumRows = UBound(errCount)
            With grdMain
                ' Column 0 holds the record number, columns 1 through iNumCol + 1 hold the
                ' imported fields, and the last column holds the comment, giving iNumCol + 3
                ' columns. For example, with UBound(colArray) = 4 (five specs), the grid has 7
                ' columns and the comments sit in column 6.
                .SetUpColumns(iNumCol + 3, nNumRows + 1)
                .Columns(0).HeaderText = "Rec #"
                .Columns(0).Width = 50
                For i = 0 To UBound(colArray)
                    ' The header is trimmed and its colons removed, so "Name:" becomes "Name".
                    .Columns(i + 1).HeaderText = Replace(colArray(i).ColumnHeader.Trim(), ":", "")
                    .Columns(i + 1).Width = 100
                Next
                .Columns(.ColumnCount - 1).Width = 300
                .Columns(.ColumnCount - 1).HeaderText = "Comments"
                For i = 0 To UBound(errCount)
                    .SetCellValue(0, i, errCount(i))
                    .SetCellValue(.ColumnCount - 1, i, msg(i))
                    For j = 0 To UBound(colArray)
                        ' Record numbers are 1-based, hence the -1: an entry of "3" reads row 2 of
                        ' values. A non-numeric entry makes CInt throw, and the outer Catch then
                        ' stops filling the remaining rows.
                        .SetCellValue(j + 1, i, values(CInt(errCount(i)) - 1, j))
                    Next
                Next
            End With
        Catch excp As Exception
        End Try

    End Sub

    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' ModeString turns the mode into panel text. A call made before _SSManager exists
            ' throws, and the exception is swallowed.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch excp As Exception
        End Try
    End Sub

    Private Sub SetUpStatusStrips()
        Try
            _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.FiltersRecordsQuery, DATA_FORM_MODE.READ_MODE)
            _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.FiltersRecordsQuery, DATA_FORM_MODE.READ_MODE)
            ' The strip is created in read mode and its mode panel is hidden, so SetFormMode
            ' changes text the user does not see.
            _SSManager.DataAccessModePanel.Visible = False
            modGlobal.AddDirtyPanel(_SSManager)
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, "Data Import Error Details", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo + " - " + modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
        Catch excp As Exception
        End Try
    End Sub

    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        ' Menu items
        mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        ' toolstrip buttons
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        ' Each menu item and its toolbar button share one icon, matching the shared Click handlers
        ' above.
        tsbExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        ' Menu items
        mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        ' toolstrip buttons
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        ' Menu items
        mnuGridOutput.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        ' toolstrip buttons
        tsbGridOutput.ToolTipText = "Grid Output [Alt + F11]"
        tsbGridOutput.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
    End Sub

    Private Sub DisplayMessage(ByVal pstrMessage As String)
        Try
            ' This skips messages sent before SetUpStatusStrips has created the manager, or after
            ' its setup failed.
            If _SSManager Is Nothing Then Exit Sub
            _SSManager.setStatusMessage(pstrMessage)
        Catch excp As Exception
        End Try
    End Sub

End Class
