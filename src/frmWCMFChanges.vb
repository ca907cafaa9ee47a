' Shows, in a four-column grid, only those rows of a DataTable supplied by the caller whose
' RecordValue differs from OriginalRecordValue, with each day code turned into a readable label.
' The constructor hands the table over, and the form holds it until Load runs. Load restores the
' saved window layout, sets the toolbar and menu icons, builds the grid columns and applies their
' saved settings, and only then fills the rows. On closing, the form and grid layout are saved
' back under the same grid key. The toolbar and menu items share the same close, grid output and
' print actions.
Imports TELTANORSystem.Database
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmWCMFChanges

    ''' <summary>
    ''' LoadData reads the FullDate, DayOfWeek, RecordValue and OriginalRecordValue columns from
    ''' each row of this table, so any table passed in must carry all four.
    ''' </summary>
    Private _DataTable As DataTable = Nothing

    ''' <summary>
    ''' Because DataTable is a reference type, the form reads the caller's own table object. Nothing
    ''' here writes to it.
    ''' </summary>
    Public Sub New(ByRef theTable As DataTable)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _DataTable = theTable


    End Sub

    Private Sub frmWCMFChanges_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SaveFormSettings(Me, "")
        ' The key "frmWCMFChangesGrid" must match the one FormatMainGrid passes to
        ' LoadGridSettings, or the saved layout will not be found on the next open.
        SaveGridSettings(grdMain, True, True, True, "frmWCMFChangesGrid")

    End Sub

    Private Sub frmWCMFChanges_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFormSettings(Me, 643, 497, "")
        SetupToolbar()
        SetUpMenuIcons()
        ' FormatMainGrid must run before LoadData. LoadData writes cells by column positions 0 to
        ' 3, and those columns exist only once FormatMainGrid has added them.
        FormatMainGrid()
        LoadData()

    End Sub

    Private Sub FormatMainGrid()

        With grdMain
            .GridFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .HeaderFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Editable = True
            .ReadOnly = False
            .RowHeadersWidth = 25
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .AllowUserToOrderColumns = True

            ' Every column is read-only and not sortable, so the grid rows stay in the order of
            ' the source table.
            .Columns.Add("DateOfChange", "DateOfChange")
            .Columns("DateOfChange").HeaderText = "Date Of Change"
            .Columns("DateOfChange").Width = 120
            .Columns("DateOfChange").ReadOnly = True
            .Columns("DateOfChange").Visible = True
            .Columns("DateOfChange").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("DateOfChange").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DateOfChange").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns.Add("DayOfWeek", "DayOfWeek")
            .Columns("DayOfWeek").HeaderText = "Day Of Week"
            .Columns("DayOfWeek").Width = 120
            .Columns("DayOfWeek").ReadOnly = True
            .Columns("DayOfWeek").Visible = True
            .Columns("DayOfWeek").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("DayOfWeek").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("DayOfWeek").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns.Add("OriginalValue", "OriginalValue")
            .Columns("OriginalValue").HeaderText = "Original Value"
            .Columns("OriginalValue").Width = 155
            .Columns("OriginalValue").ReadOnly = True
            .Columns("OriginalValue").Visible = True
            .Columns("OriginalValue").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("OriginalValue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("OriginalValue").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns.Add("NewValue", "NewValue")
            .Columns("NewValue").HeaderText = "New Value"
            .Columns("NewValue").Width = 155
            .Columns("NewValue").ReadOnly = True
            .Columns("NewValue").Visible = True
            .Columns("NewValue").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("NewValue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("NewValue").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        ' Saved grid settings are applied only after all four columns exist, so they have columns
        ' to act on.
        LoadGridSettings(grdMain, True, True, False, "frmWCMFChangesGrid")

    End Sub

    Private Sub LoadData()
    
        ' Any exception stops the filling without a message. Rows already added stay in the grid.
        Try
            ' Count starts at -1 so that the first differing row, once incremented, is written to
            ' grid row 0. For example, if only the second and third table rows differ, they become
            ' grid rows 0 and 1.
            Dim Count As Integer = -1
      

            For Each mrow As DataRow In _DataTable.Rows

                ' The values are compared as text. A row whose two values give the same string,
                ' including two DBNull values that both give an empty string, is skipped.
                If mrow("RecordValue").ToString <> mrow("OriginalRecordValue").ToString Then

                    Count += 1
                    grdMain.AddRow()
                    ' The first argument is the column position, following the order the columns
                    ' are added in FormatMainGrid. A FullDate that is not a valid date shows as a
                    ' blank cell, and the loop goes on with the remaining rows.
                    grdMain.SetCellValue(0, Count, If(IsDate(mrow("FullDate")), getMMDDYYYYDateFromDate(CDate(mrow("FullDate"))), ""))
                    grdMain.SetCellValue(1, Count, mrow("DayOfWeek"))
                    ' Codes that GetDayName does not recognise show as an empty cell.
                    grdMain.SetCellValue(2, Count, GetDayName(mrow("OriginalRecordValue").ToString))
                    grdMain.SetCellValue(3, Count, GetDayName(mrow("RecordValue").ToString))

                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Maps a one-character day code to its label by exact match. Any other value, including an
    ''' empty string or a longer string, returns an empty string.
    ''' </summary>
    Private Function GetDayName(ByVal Value As String) As String
        Try
            Select Case Value
                Case "W"
                    Return "Regular Work Day"
                Case "/"
                    Return "Half Day"
                Case "N"
                    Return "Non-work Day"
                Case "H"
                    Return "Paid Holiday"
                Case "X"
                    Return "Special Non-work Day"
                Case "\"
                    Return "Quarter Day"
                Case "V"
                    Return "Paid Vacation"
                Case Else
                    Return ""
            End Select

        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub SetupToolbar()

        ' Icons are fetched by name from the shared TELTANORGlobal store. The same names are
        ' reused for the matching menu items in SetUpMenuIcons.
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Set up Tool Bar Icons
        tsbClose.ToolTipText = "Close [F12]"
        tsbClose.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbGridOutput.ToolTipText = "Grid Output - Shift + F11 "
        tsbGridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen - F11"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    Private Sub SetUpMenuIcons()

        ' Only the Close menu item gets a tooltip. The grid output and print menu items get images
        ' only.
        tsmClose.ToolTipText = "Close this Form"
        tsmClose.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsmGridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        tsmPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    Private Sub tsmClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmClose.Click
        Me.Close()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both the toolbar and the menu grid output entries call the grid's own OutputGrid, so the
    ''' output follows whatever the grid currently holds.
    ''' </summary>
    Private Sub tsbGridOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGridOutput.Click
        grdMain.OutputGrid()
    End Sub

    Private Sub tsmGridOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmGridOutput.Click
        grdMain.OutputGrid()
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click
        PrintForm()
    End Sub

    Private Sub PrintForm()
        ' Both print entries go through this wrapper, so the toolbar and the menu print the form
        ' with the same two flags.
        TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    Private Sub tsmPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmPrintScreen.Click
        PrintForm()
    End Sub

End Class
