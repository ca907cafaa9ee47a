' Copies a source grid into a read-only, print-styled grid held in ccInstaPrintLines, and handles
' the form's closing, load and paint events. BuildInstaprintTable has BuildBindPVINSPTable rebuild
' a DataTable with one string column per source column and bind it to a new ucPVInstaprint grid.
' It then copies every source cell into that table, adds a thin black closing row, styles the
' first three columns and returns the container's text. The closing handler and the paint handler
' both read Dirty: one can cancel the close, the other adds an asterisk to the caption.
Imports System.Windows.Controls
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports QSSSystem.QSSNetBase

Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Private Function BuildInstaprintTable(qg As QSSSystem.GUI.Controls.QSSGridNET) As String

        Dim ucInsta As New ucPVInstaprint
        Dim dt As New DataTable
        Dim TTFont As New Drawing.Font("Courier New", 8)

        ucInsta.grdPVInstaprint.ClearGrid()
        BuildBindPVINSPTable(ucInsta.grdPVInstaprint, qg, dt)

        For i As Integer = 0 To qg.ColumnCount - 1
            ' Columns line up by index because the bound table was built with one column per
            ' source column, in the same order.
            ucInsta.grdPVInstaprint.Columns(i).Visible = qg.Columns(i).Visible
            ucInsta.grdPVInstaprint.Columns(i).HeaderText = qg.Columns(i).HeaderText
        Next

        Dim nr As DataRow
        For iRow As Integer = 0 To qg.RowCount - 1
            nr = dt.NewRow
            ' If reading a cell throws, the row's remaining cells keep their default empty string,
            ' and the partly filled row is still added.
            Try
                For i As Integer = 0 To qg.ColumnCount - 1
                    nr(i) = qg.Rows(iRow).Cells(i).Value
                Next
            Catch ex As Exception
            End Try

            dt.Rows.Add(nr)
        Next
        ' A blank row goes after the data rows; with 5 source rows the grid holds 6 rows, and
        ' index 5 is the one given height 3 and black below.
        nr = dt.NewRow
        dt.Rows.Add(nr)

        Dim rhts As New Dictionary(Of Integer, Integer)
        Dim rclrs As New Dictionary(Of Integer, Drawing.Color)
        Dim rfonts As New Dictionary(Of Integer, Drawing.Font)
        Dim boldfont As New Drawing.Font("Courier New", 8, System.Drawing.FontStyle.Bold)

        rhts(ucInsta.grdPVInstaprint.Rows.Count - 1) = 3
        rclrs(ucInsta.grdPVInstaprint.Rows.Count - 1) = Drawing.Color.Black

        ucInsta.SetRowHeights(rhts)
        ucInsta.SetRowColors(rclrs)

        ucInsta.grdPVInstaprint.HeaderFont = TTFont
        ucInsta.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Columns 0 to 2 are styled directly, so the source grid needs at least three columns or
        ' these lines throw.
        ucInsta.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucInsta.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = TTFont
        ucInsta.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucInsta.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = TTFont
        ucInsta.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucInsta.grdPVInstaprint.Columns(1).Width = 100
        ucInsta.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucInsta.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = TTFont

        ucInsta.Width = 10000
        ' Height grows by 15 pixels for each row, including the closing row.
        ucInsta.Height += ucInsta.grdPVInstaprint.Rows.Count * 15
        ucInsta.Anchor = System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        ucInsta.BackColor = System.Drawing.Color.FromArgb(221, 232, 232)

        ' The container is cleared first so it holds only this one control when its text is
        ' returned.
        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(ucInsta)
        ccInstaPrintLines.BackColor = System.Drawing.Color.FromArgb(184, 177, 163)

        Return ccInstaPrintLines.ToString

    End Function
    ''' <summary>
    ''' Clears dt's rows and columns and the grid, then adds nullable string columns that default to
    ''' an empty string, so unset cells show blank. The bound grid allows no adding, deleting or
    ''' editing, but allows column reordering and resizing.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As QSSSystem.GUI.Controls.QSSGridNET, ByRef qgSource As QSSSystem.GUI.Controls.QSSGridNET, ByRef dt As DataTable)

        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()
        With dt
            Dim c As DataColumn
            For i As Integer = 0 To qgSource.Columns.Count - 1
                c = .Columns.Add(qgSource.Columns(i).Name, Type.GetType("System.String"))
                c.Caption = qgSource.Columns(i).HeaderText
                c.AllowDBNull = True
                c.DefaultValue = ""
            Next
            c = Nothing
        End With

        gGrid.DataSource = dt
        gGrid.AllowAddNew = False
        gGrid.AllowUserToOrderColumns = True
        gGrid.AllowUserToResizeColumns = True
        gGrid.AllowUserToResizeRows = True
        gGrid.AllowUserToAddRows = False
        gGrid.AllowUserToDeleteRows = False
        gGrid.BackgroundColor = Me.BackColor
        gGrid.RowHeadersVisible = True
        gGrid.Editable = False

        gGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub frmTT03MF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim mStr As String = ""
            CheckDirties()
            If Dirty Then
                ' Answering Yes cancels the close so the user can go back and save. No, or a clean
                ' form, lets the close go ahead.
                If System.Windows.Forms.MessageBox.Show("The data on this form has been changed." & vbNewLine & "Do you wish to return and save your changes?",
                                   "Confirm Closing " + mStr, MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmTT03MF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At load time, TextBox1 takes the same visibility as the main form's pnlHidden panel.
        TextBox1.Visible = _mainForm.pnlHidden.Visible
    End Sub

    Private Sub frmTT03MF_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' While the form is closing, paint leaves the caption unchanged.
        If _FormIsClosing Then
            Return
        End If

        If Dirty Then
            SetupFormCaption(Me, Header, DistStr, "Contoso/OASIS *")
        Else
            SetupFormCaption(Me, Header, DistStr, "Contoso/OASIS")
        End If
    End Sub

End Class
