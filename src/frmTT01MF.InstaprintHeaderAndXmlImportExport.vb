' Builds the printable "instaprint" output for the tax rate form and moves the form's rate fields
' to and from an XML file. InstaprintHeaderString lays out a fixed 93-column text header from the
' user's district and year and the form's effective date, description and supplemental rate.
' BuildInstaprintTable calls BuildBindPVINSPTable to copy a source grid into a string DataTable
' bound to a new print user control, then places that control in the form's ccInstaPrintLines
' container. The export and import handlers share one format: a DataTable named "dtXMLDatatable"
' whose FieldName/FieldValue rows are keyed by control Name, so ReadXMLFile can read back a file
' written by WriteXMLFile.
Imports System.Text
Imports TELTANORSystem.GUI.Controls
Imports System.Xml
Imports System.IO

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the header as plain text, with each line built in a fresh StringBuilder and then
    ''' added to sbHeader. Any exception returns "" instead of a partial header.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sInstaprintTitle As String = ""
        Dim sbHeader As New StringBuilder
        Dim sTemp As New StringBuilder
        Dim iCounter As Integer = 0
        Dim sPadString As String = ""
        Dim sEOCTitle As String = "Payroll Tax Rate Maintenance"

        Try
            sTemp.Append("District: ")
            sTemp.Append(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo)
            ' The pad makes the title start at column CInt((93 - 28) / 2) = CInt(32.5), which
            ' rounds half to even, giving 32. For example, "District: " (10 chars) plus a 3-char
            ' district needs a pad of 32 - 13 = 19. A prefix longer than 32 gives a negative
            ' count, PadRight throws, and the catch returns "".
            iCounter = CInt((93 - sEOCTitle.Length) / 2) - sTemp.ToString.Length
            sPadString = sPadString.PadRight(iCounter, " ")
            sTemp.Append(sPadString)
            sTemp.Append(sEOCTitle)
            iCounter = 0
            sPadString = ""
            ' This right-aligns "TELTANOR/OASIS" so it ends at column 93. After the centred title
            ' the line is 60 characters long, so the pad is 93 - 60 - 14 = 19.
            iCounter = 93 - sTemp.ToString.Length - "TELTANOR/OASIS".Length
            sPadString = sPadString.PadRight(iCounter, " ")
            sTemp.Append(sPadString)
            sTemp.Append("TELTANOR/OASIS")
            iCounter = 0
            sPadString = ""
            sbHeader.AppendLine(sTemp.ToString)
            sbHeader.AppendLine()

            sTemp = New StringBuilder
            sInstaprintTitle = "Federal Income Tax"
            ' Centres the second title: 93 / 2 = 46.5, minus 18 / 2 = 9, gives 37.5, which CInt
            ' rounds to even, so 38 spaces.
            iCounter = CInt((93 / 2) - (sInstaprintTitle.Length / 2))
            sTemp.Append(Space(iCounter))
            ' The AppendLine here, the AppendLine on sbHeader and the one below together leave two
            ' blank lines after the title.
            sTemp.AppendLine(sInstaprintTitle)
            sbHeader.AppendLine(sTemp.ToString)
            sbHeader.AppendLine()

            sTemp = New StringBuilder
            sTemp.Append("   FY: ")
            sTemp.Append(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
            sbHeader.AppendLine(sTemp.ToString)

            sTemp = New StringBuilder
            sbHeader.AppendLine()
            sTemp.Append("   Effective Date       : ")
            ' The date is written only when the picker's value parses as a date and is not the
            ' zero date; otherwise the label is printed with nothing after it.
            If IsDate(qdpTxfit00EffDate.DateOnScreen) Then
                If Not isZeroDate(qdpTxfit00EffDate.DateOnScreen) Then
                    sTemp.Append(FormatTELTANORDate(qdpTxfit00EffDate.DateOnScreen))
                End If
            End If
            sbHeader.AppendLine(sTemp.ToString)

            sTemp = New StringBuilder
            sTemp.Append("   Description          : ")
            sTemp.Append(qtbTxfit00Comment.Text.Trim)
            sbHeader.AppendLine(sTemp.ToString)

            sTemp = New StringBuilder
            sTemp.Append("   Supplemental tax rate: ")
            ' PadLeft right-aligns the rate in five characters, so "1.5" prints as "  1.5%"; text
            ' of five or more characters is left as it is.
            sTemp.Append(qmbTxfit00SupRate.Text.PadLeft(5, " "))
            sTemp.Append("%")
            sbHeader.AppendLine(sTemp.ToString)

            sTemp = New StringBuilder

            sbHeader.AppendLine()

        Catch ex As Exception
            Return ("")
        End Try

        Return sbHeader.ToString
    End Function
    ''' <summary>
    ''' Copies every row and column of qg into a new print user control, appends a thin black
    ''' separator row, styles the first three columns and makes the control the only row of
    ''' ccInstaPrintLines. qg must have at least three columns, because columns 0 to 2 are styled by
    ''' index outside any Try.
    ''' </summary>
    Private Function BuildInstaprintTable( _
                            ByVal qg As TELTANORGridNET _
                              ) As String

        Dim ucTX01Data As New ucPVInstaprint            ' create the UC as an object
        Dim dt As New DataTable                         ' def working data table
        Dim drRow As DataRow                            ' hold the new data table row
        Dim dicRowHeights As Dictionary(Of Integer, Integer)
        Dim dicFonts As Dictionary(Of Integer, Font)
        Dim drRowColors As Dictionary(Of Integer, Color)

        Dim fntHeader As Font
        Dim fntTotalFont As Font

        Dim qiCol As Integer
        Dim qiRow As Integer

        fntHeader = New System.Drawing.Font("Courier New", 8)

        ' First clear the instaprint grid.
        ucTX01Data.grdPVInstaprint.ClearGrid()

        ' This must run before the loops below, since it builds dt with one string column per
        ' source column and binds it, which creates the grid columns the next loop indexes.
        BuildBindPVINSPTable(ucTX01Data.grdPVInstaprint, qg, dt)
        ' set up the header caption and visibility
        ' of the columns.  The handling of the visbility
        ' was added here so the calling routine could
        ' handle hiding the hidden columns easier
        For qiCol = 0 To qg.ColumnCount - 1
            ucTX01Data.grdPVInstaprint.Columns(qiCol).Visible = qg.Columns(qiCol).Visible
            ucTX01Data.grdPVInstaprint.Columns(qiCol).HeaderText = qg.Columns(qiCol).HeaderText
        Next

        ' Now, copy the col,row values to the datatable 
        ' in the UC.
        For qiRow = 0 To qg.RowCount - 1
            drRow = dt.NewRow()

            ' If one cell fails to copy, that cell keeps the "" default and the rest of the row
            ' is still copied. The row is still added.
            For qiCol = 0 To qg.ColumnCount - 1
                Try
                    drRow(qiCol) = qg.Rows(qiRow).Cells(qiCol).Value
                Catch ex As Exception

                End Try
            Next

            dt.Rows.Add(drRow)
        Next

        ' Adds an empty extra row at the end; the steps below make the last grid row 3 pixels high
        ' and black, so it prints as a rule under the data.
        drRow = dt.NewRow
        dt.Rows.Add(drRow)

        dicRowHeights = New Dictionary(Of Integer, Integer)
        drRowColors = New Dictionary(Of Integer, Color)
        dicFonts = New Dictionary(Of Integer, Font)
        fntTotalFont = New Font("Courier New", 8, FontStyle.Bold)

        ' Index Rows.Count - 1 is the last grid row, which is the empty row just added because the
        ' bound grid has AllowUserToAddRows set to False.
        dicRowHeights(ucTX01Data.grdPVInstaprint.Rows.Count - 1) = 3
        drRowColors(ucTX01Data.grdPVInstaprint.Rows.Count - 1) = Color.Black

        ucTX01Data.SetRowHeights(dicRowHeights)
        ucTX01Data.SetRowColors(drRowColors)
        ucTX01Data.grdPVInstaprint.HeaderFont = fntHeader

        ucTX01Data.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ucTX01Data.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucTX01Data.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = fntHeader

        ucTX01Data.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucTX01Data.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = fntHeader
        ucTX01Data.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ucTX01Data.grdPVInstaprint.Columns(1).Width = 100

        ucTX01Data.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ucTX01Data.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = fntHeader

        ucTX01Data.Width = 10000

        ' Height grows by 15 for each grid row, including the separator; for example, 10 data rows
        ' add 165 to the control's designed height.
        ucTX01Data.Height = ucTX01Data.Height + 15 * ucTX01Data.grdPVInstaprint.Rows.Count

        ucTX01Data.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        ' Create the background color and add the Instaprint gridcell
        ' to the gridcontainer.
        ucTX01Data.BackColor = Color.FromArgb(221, 232, 232)


        ' ccInstaPrintLines is form-level state. Each call clears it, so only the latest table is
        ' kept, and the value returned is that container's ToString.
        ccInstaPrintLines.Clear()
        ccInstaPrintLines.AddRow(ucTX01Data)

        ' now update the control container object containing 
        ' the usercontrol object we created.

        ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)


        Return ccInstaPrintLines.ToString


    End Function
    ''' <summary>
    ''' Resets dt and gGrid, then gives dt one String column per source column, named after the
    ''' source column and captioned with its header text, and binds it to gGrid as a read-only view.
    ''' Duplicate source column names would make Columns.Add throw.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORGridNET, ByRef qgSource As TELTANORGridNET, ByRef dt As DataTable)

        Dim qiCol As Integer
        Dim dcRef As DataColumn

        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()

        With dt

            ' set up padded fields - we are going to use all of 
            ' them no matter what because it's close enough and 
            ' they're short enough
            For qiCol = 0 To qgSource.Columns.Count - 1
                dcRef = .Columns.Add(qgSource.Columns(qiCol).Name, System.Type.GetType("System.String"))
                dcRef.Caption = qgSource.Columns(qiCol).HeaderText
                dcRef.AllowDBNull = True
                ' DefaultValue "" makes new rows start with empty strings, so cells that are never
                ' set show blank instead of DBNull.
                dcRef.DefaultValue = ""
            Next

        End With

        gGrid.DataSource = dt
        gGrid.AllowAddNew = False
        gGrid.AllowUserToOrderColumns = True
        gGrid.AllowUserToResizeColumns = True
        gGrid.AllowUserToResizeRows = True
        gGrid.AllowUserToAddRows = False
        gGrid.AllowUserToDeleteRows = False
        ' The grid takes the form's back color; with Editable False and FullRowSelect the user can
        ' only view and select whole rows.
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
    ''' Lets the user pick a target file, then writes each rate field as a FieldName/FieldValue row
    ''' keyed by control Name. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub WriteXMLFile()
        Dim sFileName As String

        With fsdSave
            .AddExtension = True
            .Filter = "XML Files(*.xml)|*.xml"
            .DefaultExt = "xml"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .RestoreDirectory = True
            .SupportMultiDottedExtensions = True
            .CheckPathExists = True
            If .ShowDialog() = DialogResult.OK Then
                sFileName = .FileName
            Else
                Exit Sub
            End If

        End With

        'Put the control contents into a datatable
        Dim dtGridData As New DataTable("dtXMLDatatable")
        Dim drNewRow As DataRow

        ' The table is named "dtXMLDatatable" to match ReadXMLFile. WriteXml without a schema
        ' names each row element after the table, and ReadXml maps elements back to rows by that
        ' same name.
        dtGridData.Columns.Add("FieldName")
        dtGridData.Columns.Add("FieldValue")
        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qmbTxfit00WhAllow.Name
        drNewRow("FieldValue") = qmbTxfit00WhAllow.Text
        dtGridData.Rows.Add(drNewRow)
        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qmbTxfit002020MAdjust.Name
        drNewRow("FieldValue") = qmbTxfit002020MAdjust.Text
        dtGridData.Rows.Add(drNewRow)
        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qmbTxfit002020SAdjust.Name
        drNewRow("FieldValue") = qmbTxfit002020SAdjust.Text
        dtGridData.Rows.Add(drNewRow)
        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qmbTxfit00SupRate.Name
        drNewRow("FieldValue") = qmbTxfit00SupRate.Text
        dtGridData.Rows.Add(drNewRow)

        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qtbTxfit00Comment.Name
        drNewRow("FieldValue") = qtbTxfit00Comment.Text
        dtGridData.Rows.Add(drNewRow)

        drNewRow = dtGridData.NewRow
        drNewRow("FieldName") = qckTxfit00NeicFlag.Name
        ' The check box is stored as "True" or "False", the text that CBool parses on import.
        drNewRow("FieldValue") = qckTxfit00NeicFlag.Checked.ToString
        dtGridData.Rows.Add(drNewRow)

        ' The controls in each container are tried in turn. A control that is not a
        ' TELTANORMoneyTextBoxControl, such as a label, makes DirectCast throw and is skipped by
        ' the empty Catch. The same pattern repeats for each box below, and rows are written in
        ' loop order.
        For Each ctrl As Control In GroupBox2.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In GroupBox3.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In GroupBox4.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In WitholdSingleOld.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In WitholdSingleNew.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In WitholdMarriedOld.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In WitholdMarriedNew.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next
        For Each ctrl As Control In WitholdHOHOld.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next
        For Each ctrl As Control In WitholdHOHNew.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In GroupBox7.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        For Each ctrl As Control In GroupBox6.Controls
            Try
                Dim qmbField As TELTANORMoneyTextBoxControl = DirectCast(ctrl, TELTANORMoneyTextBoxControl)

                drNewRow = dtGridData.NewRow
                drNewRow("FieldName") = qmbField.Name
                drNewRow("FieldValue") = qmbField.Text

                dtGridData.Rows.Add(drNewRow)
            Catch ex As Exception
            End Try
        Next

        dtGridData.AcceptChanges()

        ' The file holds only the rows and no schema, so the reader must define the FieldName and
        ' FieldValue columns itself.
        dtGridData.WriteXml(sFileName)
        dtGridData = Nothing
    End Sub

    Private Sub tsbImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbImport.Click, mnuImport.Click
        ReadXMLFile()
    End Sub

    ''' <summary>
    ''' Reads a file written by WriteXMLFile and puts each value back into the control with the same
    ''' Name. If the file cannot be read, a message is shown and no control is changed.
    ''' </summary>
    Private Sub ReadXMLFile()
        Dim sFileName As String

        With fsdLoad
            .AddExtension = True
            .Filter = "XML Files(*.xml)|*.xml"
            .DefaultExt = "xml"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .RestoreDirectory = True
            .SupportMultiDottedExtensions = True
            .CheckPathExists = True
            If .ShowDialog() = DialogResult.OK Then
                sFileName = .FileName
            Else
                Exit Sub
            End If
        End With

        Dim dtGridData As New DataTable("dtXMLDatatable")
        Dim drNewRow As DataRow

        ' Defining the two columns before ReadXml lets it fill them by element name; the table
        ' name set above must match the one used on export.
        dtGridData.Columns.Add("FieldName")
        dtGridData.Columns.Add("FieldValue")
        Try
            dtGridData.ReadXml(sFileName)
        Catch ex As Exception
            MessageBox.Show("The selected file could not be read.")
            Exit Sub
        End Try
        ' Containers are searched in a fixed order, and the first one that directly holds a
        ' control of that name gets the value; names found in no container are ignored. A row
        ' whose cast or CBool fails is skipped by the Catch, so the other rows still load.
        For Each drNewRow In dtGridData.Rows
            Try
                If GroupBox2.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(GroupBox2.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf GroupBox3.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(GroupBox3.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf GroupBox4.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(GroupBox4.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdSingleNew.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdSingleNew.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdSingleOld.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdSingleOld.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdMarriedNew.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdMarriedNew.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdMarriedOld.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdMarriedOld.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdHOHNew.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdHOHNew.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf WitholdHOHOld.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(WitholdHOHOld.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                ElseIf GroupBox7.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                    CType(GroupBox7.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                Else
                    ' GroupBox6 and GroupBox1 are checked only when no earlier box matched. The
                    ' check box is restored only through this branch, so only when GroupBox6 holds
                    ' it; a money field found here ends the row with Continue For.
                    If GroupBox6.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                        If drNewRow("FieldName").ToString = "qckTxfit00NeicFlag" Then
                            qckTxfit00NeicFlag.Checked = CBool(drNewRow("FieldValue").ToString)
                        Else
                            CType(GroupBox6.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                            Continue For
                        End If
                    End If
                    ' Reached for names not found in GroupBox6 and after the check box is set. The
                    ' comment field is a TELTANORTextBox, so it needs its own cast; other
                    ' GroupBox1 fields are cast as money controls.
                    If GroupBox1.Controls.ContainsKey(drNewRow("FieldName").ToString) Then
                        If drNewRow("FieldName").ToString = "qtbTxfit00Comment" Then
                            CType(GroupBox1.Controls(drNewRow("FieldName").ToString), TELTANORTextBox).Text = drNewRow("FieldValue").ToString
                        Else
                            CType(GroupBox1.Controls(drNewRow("FieldName").ToString), TELTANORMoneyTextBoxControl).Text = drNewRow("FieldValue").ToString
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
        Try
            ' ValidateChildren runs validation on the form's child controls once all values are
            ' set; any exception it raises is ignored.
            ValidateChildren()
        Catch ex As Exception

        End Try

        dtGridData = Nothing

    End Sub


End Class
