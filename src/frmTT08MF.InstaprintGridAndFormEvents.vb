' Copies a source grid's contents into a new instaprint user control and returns the string form
' of the container holding it, and handles this form's load, closing and paint events.
' BuildInstaprintTable first calls BuildBindPVINSPTable to rebuild a string-typed DataTable whose
' columns mirror the source grid and bind it to the control's grid. It then fills the table row by
' row, appends a blank final row styled as a thin black line, and places the control into
' ccInstaPrintLines. Closing and painting both read the Dirty flag: closing can cancel when data
' changed, and painting adds an asterisk to the caption.
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT08MF
    Inherits System.Windows.Forms.Form

#Region " Build Instaprint Table "

    Private Function BuildInstaprintTable(qg As TELTANORSystem.GUI.Controls.TELTANORGridNET) As String
        'All rows & cols must be visible for this to work NOW
        Dim ucPVInsp As New ucPVInstaprint
        Dim tPVInsp As New DataTable
        Dim fontCol As Font = New Font("Courier New", 8)
        Dim dr As DataRow
        Dim iRowNumbers As Dictionary(Of Integer, Integer)
        Dim RowColors As Dictionary(Of Integer, Color)
        Dim RowFonts As Dictionary(Of Integer, Font)
        Dim fontRow As Font

        Dim i As Integer

        ucPVInsp.grdPVInstaprint.ClearGrid()

        ' The loop below indexes grdPVInstaprint.Columns by the source grid's column positions, so
        ' the table, with one column per source column, must be built and bound first.
        BuildBindPVINSPTable(ucPVInsp.grdPVInstaprint, qg, tPVInsp)

        For i = 0 To qg.ColumnCount - 1
            ucPVInsp.grdPVInstaprint.Columns(i).Visible = qg.Columns(i).Visible
            ucPVInsp.grdPVInstaprint.Columns(i).HeaderText = qg.Columns(i).HeaderText
        Next

        For j As Integer = 0 To qg.RowCount - 1
            dr = tPVInsp.NewRow()
            ' If any cell assignment throws, the rest of that row's cells are skipped, but the row
            ' is still added and the unset cells keep their empty-string default.
            Try
                For k As Integer = 0 To qg.ColumnCount - 1
                    dr.Item(k) = qg.Rows(j).Cells(k).Value
                Next
            Catch ex As Exception
            End Try
            tPVInsp.Rows.Add(dr)
        Next

        'Add a blank row afterwards
        dr = tPVInsp.NewRow()
        tPVInsp.Rows.Add(dr)

        'Build row-level graphic customizations
        'This is neccessary to size rows or alter fonts
        iRowNumbers = New Dictionary(Of Integer, Integer)
        RowColors = New Dictionary(Of Integer, Color)
        RowFonts = New Dictionary(Of Integer, Font)
        fontRow = New Font("Courier New", 8, FontStyle.Bold)

        'Set size & color for the last grid row
        iRowNumbers(ucPVInsp.grdPVInstaprint.Rows.Count - 1) = 3
        RowColors(ucPVInsp.grdPVInstaprint.Rows.Count - 1) = Color.Black

        ucPVInsp.SetRowHeights(iRowNumbers)
        ucPVInsp.SetRowColors(RowColors)

        'Set Label Title Font
        ucPVInsp.grdPVInstaprint.HeaderFont = fontCol

        'Center Column Headers
        ucPVInsp.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Set alignment and fonts for each column (typically)
        ucPVInsp.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInsp.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = fontCol

        ucPVInsp.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInsp.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = fontCol
        ucPVInsp.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucPVInsp.grdPVInstaprint.Columns(1).Width = 100

        ucPVInsp.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInsp.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = fontCol

        ucPVInsp.Width = 10000

        ' The control grows by 15 pixels for each grid row, so 6 rows add 90 to its current
        ' height.
        ucPVInsp.Height += (15 * ucPVInsp.grdPVInstaprint.Rows.Count)

        ucPVInsp.Anchor = (AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right)
        ucPVInsp.BackColor = Color.FromArgb(&HDD, &HE8, &HE8)

        'Need to rebuild Parent Container for addition
        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(ucPVInsp)
        ccInstaPrintLines.BackColor = Color.FromArgb(&HB8, &HB1, &HA3)

        'Return string
        Return ccInstaPrintLines.ToString

    End Function

    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef qgSource As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef dt As DataTable)
        dt.Clear()
        dt.Columns.Clear()

        gGrid.ClearGrid()

        'Not adding datatable into dataset, so I can directly set the Caption member on each DataColumn 
        With dt
            For i As Integer = 0 To qgSource.Columns.Count - 1
                ' Every column is typed String and keyed by the source column's Name. The caption
                ' comes from the header text, and the empty default fills cells that are never
                ' assigned.
                Dim dc As DataColumn = .Columns.Add(qgSource.Columns(i).Name, Type.GetType("System.String"))
                dc.Caption = qgSource.Columns(i).HeaderText
                dc.AllowDBNull = True
                dc.DefaultValue = ""
            Next
        End With

        gGrid.DataSource = dt

        gGrid.AllowAddNew = False
        gGrid.AllowUserToOrderColumns = True
        gGrid.AllowUserToResizeColumns = True
        gGrid.AllowUserToResizeRows = True
        ' This keeps the grid's row count equal to the table's row count, which the last-row
        ' styling in BuildInstaprintTable relies on.
        gGrid.AllowUserToAddRows = False
        gGrid.AllowUserToDeleteRows = False

        gGrid.BackgroundColor = Me.BackColor
        gGrid.RowHeadersVisible = True

        gGrid.Editable = False
        gGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Sub

#End Region

    Private Sub frmTT08MF_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmTT08MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            Dim sDisp As String = ""

            CheckDirties()
            'Code to check dirty flag and prompt if necessary
            If Dirty Then
                ' Answering Yes cancels the close so the user can go back and save. No lets the
                ' form close without saving.
                If MessageBox.Show("The data on this form has been changed." & vbCrLf & _
                    "Do you wish to return and save your changes?", "Confirm Closing " + sDisp, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    'Don't Quit
                    e.Cancel = True
                Else
                    'Quit
                    e.Cancel = False
                End If
            Else
                ' Any exception in this handler is swallowed, and e.Cancel keeps whatever value it
                ' had when the error occurred.
                e.Cancel = False  'Just do it
            End If

        Catch exErr As Exception
        End Try

    End Sub

    Private Sub frmTT08MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The visibility is copied once, at load, from the main form's hidden panel. It does not
        ' follow later changes to that panel.
        TextBox1.Visible = EntryPoint._mainForm.pnlHidden.Visible
    End Sub

    Private Sub frmTT08MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The caption is not rewritten while the form is closing. Otherwise every repaint
        ' refreshes it, adding an asterisk while Dirty is set.
        If Not _FormIsClosing Then
            If Dirty Then
                SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
            Else
                SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            End If
        End If
    End Sub

End Class
