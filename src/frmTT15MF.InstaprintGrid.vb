' Copies a source grid's contents into a string-typed DataTable bound to a new instaprint control,
' styles that control's grid and places it as the only row of ccInstaPrintLines.
' BuildInstaprintTable calls BuildBindPVINSPTable first, so the table schema and binding exist
' before it mirrors column visibility and headers and copies values. It then appends a blank row
' drawn as a thin black separator and returns the container's ToString result.
Imports System.Data.SqlClient
Imports TELTANORSystem.Windows.Forms
Imports TELTANORSystem.DirectoryServices
Imports posHRControls
Imports TELTANORSystem.Resources
Imports TELTANORSystem.Win32API
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Data.Tools.ObjectModel
Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Private Function BuildInstaprintTable(ByVal qg As TELTANORGridNET) As String

        Dim NewInstPrnt As New ucPVInstaprint
        Dim NewDt As New DataTable
        Dim GridRow As DataRow
        Dim RowHeights As Dictionary(Of Integer, Integer)
        Dim GridFont As New Font("Courier New", 8)

        NewInstPrnt.grdPVInstaprint.ClearGrid()
        ' Columns are created here from qg, so the loops below can index both grids by the same
        ' column number.
        BuildBindPVINSPTable(NewInstPrnt.grdPVInstaprint, qg, NewDt)
        For I As Integer = 0 To qg.ColumnCount - 1
            NewInstPrnt.grdPVInstaprint.Columns(I).Visible = qg.Columns(I).Visible
            NewInstPrnt.grdPVInstaprint.Columns(I).HeaderText = qg.Columns(I).HeaderText
        Next
        For x As Integer = 0 To qg.RowCount - 1
            GridRow = NewDt.NewRow()
            ' If any cell assignment throws, the rest of that row keeps its "" default and the row
            ' is still added below.
            Try
                For I As Integer = 0 To qg.ColumnCount - 1
                    ' Null cell values are stored as DBNull; other values go into String columns.
                    GridRow(I) = If(qg.Rows(x).Cells(I).Value, DBNull.Value)
                Next
            Catch ex As Exception

            End Try
            NewDt.Rows.Add(GridRow)
        Next
        ' Blank trailing row used as a separator: with 4 source rows the grid holds 5, and index 4
        ' gets height 3 and black below.
        GridRow = NewDt.NewRow()
        NewDt.Rows.Add(GridRow)

        RowHeights = New Dictionary(Of Integer, Integer)
        Dim rowColors As New Dictionary(Of Integer, System.Drawing.Color)

        RowHeights(NewInstPrnt.grdPVInstaprint.Rows.Count - 1) = 3
        rowColors(NewInstPrnt.grdPVInstaprint.Rows.Count - 1) = System.Drawing.Color.Black
        NewInstPrnt.SetRowHeights(RowHeights)
        NewInstPrnt.SetRowColors(rowColors)

        NewInstPrnt.grdPVInstaprint.HeaderFont = GridFont
        NewInstPrnt.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Columns 0 to 2 are styled by fixed index, so this expects at least three source columns.
        NewInstPrnt.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        NewInstPrnt.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = GridFont
        NewInstPrnt.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        NewInstPrnt.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = GridFont
        NewInstPrnt.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        NewInstPrnt.grdPVInstaprint.Columns(1).Width = 100
        NewInstPrnt.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        NewInstPrnt.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = GridFont
        NewInstPrnt.Width = 10000
        ' Height grows by 15 per row, so 5 rows add 75.
        NewInstPrnt.Height += (15 * NewInstPrnt.grdPVInstaprint.Rows.Count)
        NewInstPrnt.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        NewInstPrnt.BackColor = Color.FromArgb(221, 232, 232)
        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(NewInstPrnt)

        ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)
        Return ccInstaPrintLines.ToString

    End Function


    ''' <summary>
    ''' Resets both the table's data and schema, then builds one nullable String column per source
    ''' column, named and captioned from it.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORGridNET, ByRef qgSource As TELTANORGridNET, ByRef dt As DataTable)
        Dim objColumn As DataColumn
        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()
        With dt
            For x As Integer = 0 To qgSource.Columns.Count - 1
                objColumn = .Columns.Add(qgSource.Columns(x).Name, System.Type.GetType("System.String"))
                objColumn.Caption = qgSource.Columns(x).HeaderText
                objColumn.AllowDBNull = True
                objColumn.DefaultValue = ""
            Next
        End With
        ' Bound after the columns exist, so the grid's columns follow the table's order.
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

    ''' <summary>
    ''' Handler has no body, so content clicks on qgrdSingle have no effect.
    ''' </summary>
    Private Sub qgrdSingle_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdSingle.CellContentClick

    End Sub

End Class
