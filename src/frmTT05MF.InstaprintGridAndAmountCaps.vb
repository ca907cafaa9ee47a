' Renders the rows of a source grid into a new read-only grid control placed in the
' ccInstaPrintLines container, and caps six maximum-amount boxes at MAX_GROSSMAX and six rate
' boxes at MAX_RATE. BuildInstaprintTable calls BuildBindPVINSPTable to build and bind a
' string-typed table, then copies rows, styles them and replaces the container's content. The
' Validating handler clamps one box when it loses focus, while ValidateQmbs clamps all twelve at
' once. InitWCMPTable resets the _txwcmp record and sizes its three arrays to the same six slots
' the boxes use.
Imports Microsoft.VisualBasic.CompilerServices
Imports VelriLia.ucPVInstaprint
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.GEMSControls
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class frmTT05MF
    Inherits System.Windows.Forms.Form

#Region "Object Declarations"
#End Region

#Region "Code for printing the ciirbar"

    ''' <summary>
    ''' Rebuilds the container from scratch, so any earlier content of ccInstaPrintLines is lost. qg
    ''' must have at least three columns, because columns 0 to 2 are styled by index below.
    ''' </summary>
    Private Function BuildInstaprintTable(ByVal qg As TELTANORGridNET) As String
        Dim ucpvInstaprint As ucPVInstaprint = New ucPVInstaprint()
        Dim dt As System.Data.DataTable = New System.Data.DataTable()
        Dim font As Font = New Font("Courier New", 8)

        'Clear the grid on the ucPVInstaprint
        ucpvInstaprint.grdPVInstaprint.ClearGrid()
        ' Must run before the loops, because it creates dt's columns and binds dt to the grid, so
        ' the grid's columns exist when visibility and headers are copied.
        BuildBindPVINSPTable(ucpvInstaprint.grdPVInstaprint, qg, dt)

        ' Column i of the new grid matches column i of qg because BuildBindPVINSPTable added dt's
        ' columns in qg's order.
        For i As Integer = 0 To qg.ColumnCount - 1
            ucpvInstaprint.grdPVInstaprint.Columns(i).Visible = qg.Columns(i).Visible
            ucpvInstaprint.grdPVInstaprint.Columns(i).HeaderText = qg.Columns(i).HeaderText
        Next

        For j As Integer = 0 To qg.RowCount - 1
            Dim dr As DataRow = dt.NewRow()
            ' An exception stops the copy partway through a row, but the row is still added; cells
            ' not reached keep the empty-string default set on each column.
            Try
                For i As Integer = 0 To qg.ColumnCount - 1
                    dr(i) = qg.Rows(j).Cells(i).Value
                Next
            Catch ex As Exception
                'This means that the last row is flat, so just ignore it!
            End Try
            dt.Rows.Add(dr)

        Next

        'Create a new row with nothing in it
        Dim row As DataRow = dt.NewRow()
        ' This blank row at the end is the one styled as a separator line below.
        dt.Rows.Add(row)

        'This is for after all the rows have been added.  I create a row height dictionary 
        'which tells which row height to use for that particular row.
        Dim rowHeights As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
        Dim rowColors As Dictionary(Of Integer, Color) = New Dictionary(Of Integer, Color)
        Dim rowFonts As Dictionary(Of Integer, Font) = New Dictionary(Of Integer, Font)
        Dim headerFontBold = New Font("Courier New", 8, FontStyle.Bold)
        ' Rows.Count - 1 is the index of that blank row, since the grid is bound to dt. With three
        ' source rows, dt holds four rows and index 3 gets height 3 and black fill, which draws a
        ' thin line under the data.
        rowHeights(ucpvInstaprint.grdPVInstaprint.Rows.Count - 1) = 3
        rowColors(ucpvInstaprint.grdPVInstaprint.Rows.Count - 1) = Color.Black
        ucpvInstaprint.SetRowHeights(rowHeights)
        ucpvInstaprint.SetRowColors(rowColors)
        ucpvInstaprint.grdPVInstaprint.HeaderFont = font

        ucpvInstaprint.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ucpvInstaprint.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucpvInstaprint.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = font
        ucpvInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucpvInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = font
        ucpvInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucpvInstaprint.grdPVInstaprint.Columns(1).Width = 100
        ucpvInstaprint.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucpvInstaprint.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = font


        ucpvInstaprint.Width = 10000
        ' Grows the control by 15 per grid row, so four rows add 60 to its starting height.
        ucpvInstaprint.Height = ucpvInstaprint.Height + (15 * ucpvInstaprint.grdPVInstaprint.Rows.Count)
        ucpvInstaprint.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        ucpvInstaprint.BackColor = Color.FromArgb(221, 232, 232)
        'Clear the line.  This is a big deal since we use clear and add to put row and then columns in.
        ccInstaPrintLines.Clear()

        'Add a row in to the container
        'This is for the data lines
        ccInstaPrintLines.AddRow(ucpvInstaprint)
        ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)
        Return ccInstaPrintLines.ToString()

    End Function

    ''' <summary>
    ''' Empties dt of both rows and columns and rebuilds it with one string column per source
    ''' column, whatever type the source cells hold. Each column takes its caption from the header
    ''' text and uses "" as its default.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORGridNET, ByRef qgSource As TELTANORGridNET, ByRef dt As System.Data.DataTable)
        Dim dc As DataColumn

        dt.Clear()
        dt.Columns.Clear()

        gGrid.ClearGrid()

        With dt
            For i = 0 To qgSource.Columns.Count - 1
                ' The column name comes from the source column's Name, so name lookups on dt match
                ' qg.
                dc = .Columns.Add(qgSource.Columns(i).Name, Type.GetType("System.String"))
                dc.Caption = qgSource.Columns(i).HeaderText
                dc.AllowDBNull = True
                dc.DefaultValue = ""
            Next
        End With
        ' Binding after the columns exist makes the grid show one column per dt column. The
        ' settings that follow turn the grid into a read-only display with full-row selection.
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
#End Region
    ''' <summary>
    ''' Runs when any of the twelve boxes loses focus. e.Cancel is never set, so a value over the
    ''' cap is replaced rather than rejected, and focus still moves on.
    ''' </summary>
    Private Sub qmb_Validating(sender As Object, e As CancelEventArgs) Handles qmbTxwcmpMaxAmt0.Validating, qmbTxwcmpRate2.Validating, qmbTxwcmpRate1.Validating, qmbTxwcmpRate0.Validating, qmbTxwcmpMaxAmt5.Validating, qmbTxwcmpMaxAmt2.Validating, qmbTxwcmpMaxAmt4.Validating, qmbTxwcmpMaxAmt1.Validating, qmbTxwcmpMaxAmt3.Validating, qmbTxwcmpRate5.Validating, qmbTxwcmpRate4.Validating, qmbTxwcmpRate3.Validating
        Dim qmb As TELTANORMoneyTextBoxControl = DirectCast(sender, TELTANORMoneyTextBoxControl)
        If qmb.Equals(qmbTxwcmpMaxAmt0) Then
            ' Prefixing "0" makes an empty box read as 0 and leaves a number's value unchanged;
            ' for example, "250" becomes "0250", which is 250.
            If CDbl("0" & qmbTxwcmpMaxAmt0.Text) > MAX_GROSSMAX Then
                ' Overwrites the entry with the cap itself, so a box never holds more than
                ' MAX_GROSSMAX after validation.
                qmbTxwcmpMaxAmt0.ClipText = MAX_GROSSMAX.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpMaxAmt1) Then
            If CDbl("0" & qmbTxwcmpMaxAmt1.Text) > MAX_GROSSMAX Then
                qmbTxwcmpMaxAmt1.ClipText = MAX_GROSSMAX.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpMaxAmt2) Then
            If CDbl("0" & qmbTxwcmpMaxAmt2.Text) > MAX_GROSSMAX Then
                qmbTxwcmpMaxAmt2.ClipText = MAX_GROSSMAX.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpMaxAmt3) Then
            If CDbl("0" & qmbTxwcmpMaxAmt3.Text) > MAX_GROSSMAX Then
                qmbTxwcmpMaxAmt3.ClipText = MAX_GROSSMAX.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpMaxAmt4) Then
            If CDbl("0" & qmbTxwcmpMaxAmt4.Text) > MAX_GROSSMAX Then
                qmbTxwcmpMaxAmt4.ClipText = MAX_GROSSMAX.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpMaxAmt5) Then
            If CDbl("0" & qmbTxwcmpMaxAmt5.Text) > MAX_GROSSMAX Then
                qmbTxwcmpMaxAmt5.ClipText = MAX_GROSSMAX.ToString()
            End If

        ElseIf qmb.Equals(qmbTxwcmpRate0) Then
            ' The rate boxes follow the same pattern but compare against MAX_RATE instead of
            ' MAX_GROSSMAX.
            If CDbl("0" & qmbTxwcmpRate0.Text) > MAX_RATE Then
                qmbTxwcmpRate0.ClipText = MAX_RATE.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpRate1) Then
            If CDbl("0" & qmbTxwcmpRate1.Text) > MAX_RATE Then
                qmbTxwcmpRate1.ClipText = MAX_RATE.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpRate2) Then
            If CDbl("0" & qmbTxwcmpRate2.Text) > MAX_RATE Then
                qmbTxwcmpRate2.ClipText = MAX_RATE.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpRate3) Then
            If CDbl("0" & qmbTxwcmpRate3.Text) > MAX_RATE Then
                qmbTxwcmpRate3.ClipText = MAX_RATE.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpRate4) Then
            If CDbl("0" & qmbTxwcmpRate4.Text) > MAX_RATE Then
                qmbTxwcmpRate4.ClipText = MAX_RATE.ToString()
            End If
        ElseIf qmb.Equals(qmbTxwcmpRate5) Then
            If CDbl("0" & qmbTxwcmpRate5.Text) > MAX_RATE Then
                qmbTxwcmpRate5.ClipText = MAX_RATE.ToString()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same caps as qmb_Validating to all twelve boxes in one pass, without depending
    ''' on which box raised an event.
    ''' </summary>
    Private Sub ValidateQmbs()
        If CDbl("0" & qmbTxwcmpMaxAmt0.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt0.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpMaxAmt1.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt1.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpMaxAmt2.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt2.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpMaxAmt3.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt3.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpMaxAmt4.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt4.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpMaxAmt5.Text) > MAX_GROSSMAX Then
            qmbTxwcmpMaxAmt5.ClipText = MAX_GROSSMAX.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate0.Text) > MAX_RATE Then
            qmbTxwcmpRate0.ClipText = MAX_RATE.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate1.Text) > MAX_RATE Then
            qmbTxwcmpRate1.ClipText = MAX_RATE.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate2.Text) > MAX_RATE Then
            qmbTxwcmpRate2.ClipText = MAX_RATE.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate3.Text) > MAX_RATE Then
            qmbTxwcmpRate3.ClipText = MAX_RATE.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate4.Text) > MAX_RATE Then
            qmbTxwcmpRate4.ClipText = MAX_RATE.ToString()
        End If
        If CDbl("0" & qmbTxwcmpRate5.Text) > MAX_RATE Then
            qmbTxwcmpRate5.ClipText = MAX_RATE.ToString()
        End If
    End Sub

    ''' <summary>
    ''' ReDim with upper bound 5 gives each array six elements, indices 0 to 5, which matches the
    ''' six MaxAmt and six Rate boxes. Without Preserve, the old contents are discarded, so amounts
    ''' and rates return to their element type's default.
    ''' </summary>
    Private Sub InitWCMPTable()
        With _txwcmp
            .TxwcmpAuditId = ""
            .TxwcmpComment = ""
            .TxwcmpEffDate = Nothing
            .TxwcmpAuditDate = Nothing
            ReDim .TxwcmpCapFlag(5)
            ReDim .TxwcmpMaxAmt(5)
            ReDim .TxwcmpRate(5)
            For i = 0 To 5
                ' Only the cap flags get an explicit starting value, a single space in each of the
                ' six slots.
                .TxwcmpCapFlag(i) = " "

            Next
        End With
    End Sub

End Class
