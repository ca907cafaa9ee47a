' Turns the tax rate maintenance screen into printable and exchangeable forms.
' InstaprintHeaderString lays out a fixed-width text header on a 93-column line.
' BuildInstaprintTable copies a source grid into a new ucPVInstaprint preview through a
' string-typed DataTable that BuildBindPVINSPTable prepares, then places that preview in
' ccInstaPrintLines. The export and import handlers share an XML layout of FieldName/FieldValue
' rows keyed by control Name, so a file written by WriteXMLFile maps back onto the same controls
' in ReadXMLFile. The fsdSave, fsdLoad and ccInstaPrintLines fields are reused on every call.
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Instaprint"

    ''' <summary>
    ''' Builds the header from the district and fiscal year in TELTANORClass plus the effective
    ''' date, comment and supplemental rate controls. Any exception, including a negative pad width,
    ''' discards the partial text and returns an empty string.
    ''' </summary>
    Private Function InstaprintHeaderString() As String

        Dim sDate As String = ""
        Dim sbBuffer As New Text.StringBuilder()
        Dim sbTemp As New Text.StringBuilder()
        Dim iCount As Integer = 0
        Dim sTemp As String = ""
        Dim sTitle1 As String = ""

        'Build title - Centered on Page
        sTitle1 = "Payroll Tax Rate Maintenance"

        Try
            sbTemp.Append("District: ")
            sbTemp.Append(TELTANORClass.UserDiNo)

            ' Add in correct spacing for the title line
            iCount = CInt((93 - sTitle1.Length) / 2) - sbTemp.ToString.Length
            ' The title is 28 characters, so (93 - 28) / 2 = 32.5, which CInt rounds to even as
            ' 32. The width of "District: " plus the district number is then subtracted. A prefix
            ' longer than 32 characters gives a negative count, and PadRight throws, so the catch
            ' returns "".
            sTemp = sTemp.PadRight(iCount, " "c)
            sbTemp.Append(sTemp)
            sbTemp.Append(sTitle1)

            ' Add in correct spacing after the title line
            iCount = 0
            sTemp = ""

            ' This right-aligns "TELTANOR/OASIS" so it ends at column 93. With the 60 characters
            ' already written (32 of prefix and padding plus the 28-character title), this pads 93
            ' - 60 - 14 = 19 spaces.
            iCount = 93 - sbTemp.ToString.Length - "TELTANOR/OASIS".Length
            sTemp = sTemp.PadRight(iCount, " "c)
            sbTemp.Append(sTemp)
            sbTemp.Append("TELTANOR/OASIS")

            iCount = 0
            sTemp = ""

            sbBuffer.AppendLine(sbTemp.ToString)
            sbBuffer.AppendLine()

            sbTemp = New Text.StringBuilder

            sDate = "California State Income Tax"

            ' The subtitle is 27 characters: 46.5 - 13.5 = 33, so 33 leading spaces are added.
            ' Halves are used so odd lengths still centre.
            iCount = CInt((93 / 2) - (sDate.Length / 2))
            'get half of the white space length and add to the center text offset to actually center it

            sbTemp.Append(Space(iCount))
            sbTemp.AppendLine(sDate)
            sbBuffer.AppendLine(sbTemp.ToString)
            sbBuffer.AppendLine()

            sbTemp = New Text.StringBuilder
            sbTemp.Append("   FY: ")
            sbTemp.Append(TELTANORClass.UserYear)

            sbBuffer.AppendLine(sbTemp.ToString)
            sbTemp = New Text.StringBuilder

            sbBuffer.AppendLine()
            sbTemp.Append("   Effective Date       : ")
            ' The label is always written, but the date follows only when it parses and is not the
            ' zero date, so an unset date leaves the label with nothing after it.
            If IsDate(qdpTxsit05EffDate.DateOnScreen) AndAlso Not isZeroDate(qdpTxsit05EffDate.DateOnScreen) Then
                sbTemp.Append(FormatTELTANORDate(qdpTxsit05EffDate.DateOnScreen))
            End If
            sbBuffer.AppendLine(sbTemp.ToString)

            sbTemp = New Text.StringBuilder
            sbTemp.Append("   Description          : ")
            sbTemp.Append(qtbTxsit05Comment.Text.Trim)
            sbBuffer.AppendLine(sbTemp.ToString)

            sbTemp = New Text.StringBuilder
            sbTemp.Append("   Supplemental tax rate: ")
            ' PadLeft right-aligns the rate in a 5-character field, for example "7.5" becomes "
            ' 7.5". Longer text is kept whole, not cut.
            sbTemp.Append(qmbTxsit05SupRate.Text.PadLeft(5, " "c))
            sbTemp.Append("%")
            sbBuffer.AppendLine(sbTemp.ToString)

            sbTemp = New Text.StringBuilder
            sbBuffer.AppendLine()
        Catch ex As Exception
            Return ""
        End Try
        Return sbBuffer.ToString
    End Function

    ''' <summary>
    ''' Expects qg to have at least three columns, because columns 0 to 2 are styled by index below.
    ''' Returns the text of ccInstaPrintLines after it holds only the new preview.
    ''' </summary>
    Private Function BuildInstaprintTable(ByVal qg As TELTANORSystem.GUI.Controls.TELTANORGridNET) As String

        Dim ucPVInstaprint As New ucPVInstaprint
        Dim dtPreview As New DataTable
        Dim fnt As New Font("Courier New", 8)
        Dim iRow As Integer
        Dim drNewRow As DataRow
        Dim dOldRowHeights As Dictionary(Of Integer, Integer)
        Dim dOldRowColors As Dictionary(Of Integer, Color)
        Dim dOldFonts As Dictionary(Of Integer, Font)

        ucPVInstaprint.grdPVInstaprint.ClearGrid()
        With ucPVInstaprint
            ' Runs first so dtPreview and the preview grid have one column per source column
            ' before visibility and headers are copied by index.
            BuildBindPVINSPTable(.grdPVInstaprint, qg, dtPreview)
        End With

        ' Indexes line up because BuildBindPVINSPTable created the table columns in the same order
        ' as qg.
        For i = 0 To qg.ColumnCount - 1
            ucPVInstaprint.grdPVInstaprint.Columns(i).Visible = qg.Columns(i).Visible
            ucPVInstaprint.grdPVInstaprint.Columns(i).HeaderText = qg.Columns(i).HeaderText
        Next

        'Add the Amounts
        For iRow = 0 To qg.RowCount - 1
            drNewRow = dtPreview.NewRow
            ' If a cell read or conversion fails, the remaining cells of that row are skipped. The
            ' row is still added, and the skipped cells keep the "" default.
            Try
                For i = 0 To qg.ColumnCount - 1
                    ' Only column 1 is number-formatted. "N" uses the current culture with two
                    ' decimals, so 1234.5 becomes "1,234.50". Non-numeric values are copied
                    ' unchanged.
                    If i = 1 AndAlso IsNumeric(qg.Rows(iRow).Cells(i).Value) Then
                        drNewRow(i) = CDec(qg.Rows(iRow).Cells(i).Value).ToString("N")
                    Else
                        drNewRow(i) = qg.Rows(iRow).Cells(i).Value
                    End If
                Next
            Catch ex As Exception

            End Try
            dtPreview.Rows.Add(drNewRow)
        Next

        ' A trailing row of all "" defaults acts as a separator under the data.
        drNewRow = dtPreview.NewRow

        dtPreview.Rows.Add(drNewRow)

        dOldRowHeights = New Dictionary(Of Integer, Integer)
        dOldRowColors = New Dictionary(Of Integer, Color)
        dOldFonts = New Dictionary(Of Integer, Font)
        Dim fntBold As New Font("Courier New", 8, FontStyle.Bold)

        ' Rows.Count - 1 is that trailing row, since AllowUserToAddRows is False and no
        ' placeholder row exists. It is drawn 3 pixels high in black as a rule line.
        dOldRowHeights(ucPVInstaprint.grdPVInstaprint.Rows.Count - 1) = 3
        dOldRowColors(ucPVInstaprint.grdPVInstaprint.Rows.Count - 1) = Color.Black

        ucPVInstaprint.SetRowHeights(dOldRowHeights)
        ucPVInstaprint.SetRowColors(dOldRowColors)

        'Set fonts of columns
        ucPVInstaprint.grdPVInstaprint.HeaderFont = fnt
        ucPVInstaprint.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ucPVInstaprint.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInstaprint.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = fnt
        ucPVInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = fnt
        ucPVInstaprint.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucPVInstaprint.grdPVInstaprint.Columns(1).Width = 100
        ucPVInstaprint.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucPVInstaprint.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = fnt

        ucPVInstaprint.Width = 10000
        ' Height grows by 15 per row, including the separator row, so the preview fits every line.
        ucPVInstaprint.Height += (15 * ucPVInstaprint.grdPVInstaprint.Rows.Count)
        ucPVInstaprint.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ucPVInstaprint.BackColor = Color.FromArgb(221, 232, 232)
        ' Clearing first keeps repeated builds from stacking old previews.
        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(ucPVInstaprint)
        ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)
        Return ccInstaPrintLines.ToString()
    End Function

    ''' <summary>
    ''' Makes every column a string with a "" default, so formatted text and blank cells both fit.
    ''' Column names and captions come from the source grid. The preview grid is set to read-only,
    ''' full-row selection.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef qgSource As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByRef dt As DataTable)
        Dim dcColumn As DataColumn
        'Reset table
        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()
        With dt
            For i = 0 To qgSource.Columns.Count - 1
                dcColumn = .Columns.Add(qgSource.Columns(i).Name, System.Type.GetType("System.String"))
                dcColumn.Caption = qgSource.Columns(i).HeaderText
                dcColumn.AllowDBNull = True
                dcColumn.DefaultValue = ""
            Next i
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

    ''' <summary>
    ''' The toolbar button and the menu item share this handler.
    ''' </summary>
    Private Sub tsbExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExport.Click, mnuExport.Click
        WriteXMLFile()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog returns before any table is built or file written.
    ''' </summary>
    Private Sub WriteXMLFile()
        Dim csSaveFileTo As String
        Dim resString As String
        Dim dt As DataTable
        Dim dr As DataRow

        With fsdSave
            .AddExtension = True
            .Filter = "XML Files(*.xml)|*.xml"
            .DefaultExt = "xml"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .RestoreDirectory = True
            .SupportMultiDottedExtensions = True
            .CheckPathExists = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                csSaveFileTo = .FileName
            Else
                csSaveFileTo = Nothing
                Exit Sub
            End If
        End With
        'Make the XML file here

        dt = New DataTable("dtXMLDatatable")
        ' These names must match the columns ReadXMLFile creates, or imported rows will not map
        ' back to controls.
        dt.Columns.Add("FieldName")
        dt.Columns.Add("FieldValue")

        ' The supplemental rate and the comment are written first, ahead of the group box fields.
        dr = dt.NewRow
        dr("FieldName") = qmbTxsit05SupRate.Name
        dr("FieldValue") = qmbTxsit05SupRate.Text
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("FieldName") = qtbTxsit05Comment.Name
        dr("FieldValue") = qtbTxsit05Comment.Text
        dt.Rows.Add(dr)

        Dim txtCurrent As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl

        ' Only money textboxes are exported. For any other child control the cast throws before
        ' NewRow, so nothing is added for it.
        For Each c As Control In GroupBox2.Controls
            Try
                txtCurrent = CType(c, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                dr = dt.NewRow
                dr("FieldName") = txtCurrent.Name
                dr("FieldValue") = txtCurrent.Text
                dt.Rows.Add(dr)
            Catch ex As Exception

            End Try

        Next

        For Each c As Control In GroupBox3.Controls
            Try
                txtCurrent = CType(c, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                dr = dt.NewRow
                dr("FieldName") = txtCurrent.Name
                dr("FieldValue") = txtCurrent.Text
                dt.Rows.Add(dr)
            Catch ex As Exception

            End Try
        Next

        For Each c As Control In GroupBox4.Controls
            Try
                txtCurrent = CType(c, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                dr = dt.NewRow
                dr("FieldName") = txtCurrent.Name
                dr("FieldValue") = txtCurrent.Text
                dt.Rows.Add(dr)
            Catch ex As Exception

            End Try
        Next

        For Each c As Control In GroupBox5.Controls
            Try
                txtCurrent = CType(c, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                dr = dt.NewRow
                dr("FieldName") = txtCurrent.Name
                dr("FieldValue") = txtCurrent.Text
                dt.Rows.Add(dr)
            Catch ex As Exception

            End Try
        Next

        For Each c As Control In GroupBox6.Controls
            Try
                txtCurrent = CType(c, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                dr = dt.NewRow
                dr("FieldName") = txtCurrent.Name
                dr("FieldValue") = txtCurrent.Text
                dt.Rows.Add(dr)
            Catch ex As Exception

            End Try
        Next

        ' WriteXml writes the rows under the table name "dtXMLDatatable", which ReadXMLFile
        ' expects.
        dt.AcceptChanges()
        Dim sw As New IO.StringWriter
        dt.WriteXml(csSaveFileTo)
        dt = Nothing
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler.
    ''' </summary>
    Private Sub tsbImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbImport.Click, mnuImport.Click
        ReadXMLFile()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog returns without touching the form.
    ''' </summary>
    Private Sub ReadXMLFile()
        Dim csSaveFileTo As String
        With fsdLoad
            .AddExtension = True
            .Filter = "XML Files(*.xml)|*.xml"
            .DefaultExt = "xml"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .RestoreDirectory = True
            .SupportMultiDottedExtensions = True
            .CheckPathExists = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                csSaveFileTo = .FileName
            Else
                csSaveFileTo = Nothing
                Exit Sub
            End If
        End With

        ' Predefining the two columns gives ReadXml the FieldName/FieldValue layout that
        ' WriteXMLFile produces.
        Dim newt = New DataTable("dtXMLDatatable")
        newt.Columns.Add("FieldName")
        newt.Columns.Add("FieldValue")
        Try
            ' If the file cannot be read, a message is shown and no control is changed.
            newt.ReadXml(csSaveFileTo)
        Catch ex As Exception
            MessageBox.Show("The selected file could not be read.")
            Exit Sub
        End Try
        ' Rows are matched by name in a fixed order: rate, comment, GroupBox2 to GroupBox6, then
        ' GroupBox1. The first match wins, and unknown names are ignored.
        For Each r As DataRow In newt.Rows
            Try
                If r("FieldName").ToString = qmbTxsit05SupRate.Name Then
                    qmbTxsit05SupRate.Text = r("FieldValue").ToString
                ElseIf r("FieldName").ToString = qtbTxsit05Comment.Name Then
                    qtbTxsit05Comment.Text = r("FieldValue").ToString

                ElseIf GroupBox2.Controls.ContainsKey(r("FieldName").ToString) Then
                    ' ContainsKey looks only at direct children of the group box. If the named
                    ' control is not a money textbox, DirectCast throws and the catch skips that
                    ' row.
                    DirectCast(GroupBox2.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString

                ElseIf GroupBox3.Controls.ContainsKey(r("FieldName").ToString) Then
                    DirectCast(GroupBox3.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString

                ElseIf GroupBox4.Controls.ContainsKey(r("FieldName").ToString) Then
                    DirectCast(GroupBox4.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString
                ElseIf GroupBox5.Controls.ContainsKey(r("FieldName").ToString) Then
                    DirectCast(GroupBox5.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString
                ElseIf GroupBox6.Controls.ContainsKey(r("FieldName").ToString) Then
                    DirectCast(GroupBox6.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString
                ElseIf GroupBox1.Controls.ContainsKey(r("FieldName").ToString) Then
                    DirectCast(GroupBox1.Controls(r("FieldName").ToString), TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).Text = r("FieldValue").ToString

                End If
            Catch ex As Exception

            End Try
        Next
        Try
            ' Runs the form's validation over the imported values. Any exception it raises is
            ' swallowed.
            Me.ValidateChildren()
        Catch ex As Exception

        End Try
        newt = Nothing
    End Sub

#End Region

End Class
