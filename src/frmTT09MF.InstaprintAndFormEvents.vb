' Produces plain-text print output for the payroll tax rate form and handles the form's load,
' paint and closing events. InstaprintHeaderString builds a fixed-width header 93 columns wide
' from the district, title, fiscal year, effective date and description. InstaprintDetailString
' lists the rate labels and values in two groups, padding each label so the values line up.
' BuildInstaprintTable copies a source grid into a string-only DataTable that is bound to a new
' print user control, and BuildBindPVINSPTable prepares that table. When closing, the user is
' asked whether to go back and save if the form is dirty.
Imports System.Text
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines


Partial Public Class frmTT09MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Instaprint"
    ''' <summary>
    ''' Each rate line is the label left-padded to 42 characters, a space, the text box value and
    ''' "%". For example, a 10-character label gets 32 leading spaces, so every value starts in
    ''' column 44.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sHead As New StringBuilder
        Dim sPrint As New StringBuilder
        sHead.Append(grpCurrentClassic.Text & ":")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsEeRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsEeRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsErRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsErRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsRwRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsRwRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsEORate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsEORate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        ' Both DBSE rates share one line. The second label is padded to 42 again and follows the
        ' first "%" directly, so the second pair starts at the next character.
        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsDBSEERate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsDBSEERate, TextBox).Text)
        sHead.Append("%")
        sHead.Append(CType(qlTxcastrsDBSERRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsDBSERRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        ' A blank line separates the current group from the NEW group.
        sPrint.AppendLine()
        sHead.Append(grpCurrentNEW.Text & ":")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsNEWEeRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWEeRate, TextBox).Text)
        sHead.Append("%")
        ' "$" goes in front of the label text, not the value. The pair is padded to 15 and follows
        ' the rate's "%" on the same line, with no "%" after the maximum.
        sHead.Append(("$" & CType(qlTxcastrsNewEeMax, Label).Text).PadLeft(15) & " " & CType(qmbTxcastrsNewEeMax, TextBox).Text)
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsNEWErRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWErRate, TextBox).Text)
        sHead.Append("%")
        sHead.Append(("$" & CType(qlTxcastrsNewErMax, Label).Text).PadLeft(15) & " " & CType(qmbTxcastrsNewErMax, TextBox).Text)
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsNEWRwRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWRwRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsNEWEORate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWEORate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        sHead = New StringBuilder
        sHead.Append(CType(qlTxcastrsNEWDBSEERate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWDBSEERate, TextBox).Text)
        sHead.Append("%")
        sHead.Append(CType(qlTxcastrsNEWDBSERRate, Label).Text.PadLeft(42) & " " & CType(qmbTxcastrsNEWDBSERRate, TextBox).Text)
        sHead.Append("%")
        sPrint.AppendLine(sHead.ToString)

        Return sPrint.ToString

    End Function


    ''' <summary>
    ''' Line one is the district at the left, the title starting at column 32 and "TELTANOR/OASIS"
    ''' ending at column 93. A centred table name, the fiscal year, the effective date and the
    ''' description follow.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sOut As String = ""
        Dim sHead As New StringBuilder
        Dim Appender As New StringBuilder
        Dim spacesneeded As Integer = 0
        Dim sSpaces As String = ""
        Dim sTitleLine As String = "Payroll Tax Rate Maintenance"
        Try
            Appender.Append("District: ")
            Appender.Append(TELTANORClass.UserDiNo)

            ' The title is 28 long, so (93 - 28) / 2 = 32.5, which CInt rounds to 32. The district
            ' prefix length is then subtracted. For "District: 0123" (14 characters) this gives 18
            ' spaces, so the title starts at column 32.
            spacesneeded = CInt((93 - sTitleLine.Length) / 2) - (Appender.ToString.Length)
            ' If the district text is longer than 32 characters the count is negative and PadRight
            ' throws. The Catch below then returns an empty header.
            sSpaces = sSpaces.PadRight(spacesneeded, " "c)
            Appender.Append(sSpaces)

            Appender.Append(sTitleLine)


            spacesneeded = 0
            sSpaces = ""
            ' Right-justifies "TELTANOR/OASIS" (14 characters) so it ends at column 93. After the
            ' title the line is 60 long, so 93 - 60 - 14 = 19 spaces.
            spacesneeded = 93 - Appender.ToString.Length - ("TELTANOR/OASIS").Length
            sSpaces = sSpaces.PadRight(spacesneeded, " "c)

            Appender.Append(sSpaces)
            Appender.Append("TELTANOR/OASIS")

            spacesneeded = 0
            sSpaces = ""


            sHead.AppendLine(Appender.ToString)
            sHead.AppendLine()



            Appender = New StringBuilder

            sOut = "California STRS Table"


            ' The table name is 21 long: 46.5 - 10.5 = 36 leading spaces, which centres it in the
            ' 93-column width.
            spacesneeded = CInt(46.5 - (sOut.Length / 2))

            Appender.Append(Space(spacesneeded))
            Appender.AppendLine(sOut)
            sHead.AppendLine(Appender.ToString)
            sHead.AppendLine()


            Appender = New StringBuilder
            Appender.Append("   FY: ")
            Appender.Append(TELTANORClass.UserYear)
            sHead.AppendLine(Appender.ToString)

            Appender = New StringBuilder
            sHead.AppendLine()
            Appender.Append("   Effective Date: ")
            ' The date is printed only when it parses and is not a zero date. Otherwise the label
            ' appears with nothing after it.
            If IsDate(qdpTxcastrsEffDate.DateOnScreen) AndAlso isZeroDate(qdpTxcastrsEffDate.DateOnScreen) = False Then
                Appender.Append(FormatTELTANORDate(qdpTxcastrsEffDate.DateOnScreen))
            End If
            sHead.AppendLine(Appender.ToString)
            Appender = New StringBuilder()
            Appender.Append("   Description   : ")
            Appender.Append(qtbTxcastrsComment.Text.Trim)
            sHead.AppendLine(Appender.ToString)

            sHead.AppendLine()

        Catch ex As Exception

            ' Any failure gives an empty header rather than a partial one.
            Return ""

        End Try
        Return sHead.ToString

    End Function
    ''' <summary>
    ''' The source grid's rows go into a DataTable bound to a new print control. The control is
    ''' styled, sized by its row count and made the only row of ccInstaPrintLines.
    ''' </summary>
    Private Function BuildInstaprintTable(ByVal qg As TELTANORSystem.GUI.Controls.TELTANORGridNET) As String
        'create new user control
        Dim uc As New ucPVInstaprint
        Dim dt As New DataTable
        Dim f As New Font("Courier New", 8)
        ' The font stays in use by the grid's header and column styles, so it is disposed only
        ' when the control itself is disposed.
        AddHandler uc.Disposed, Sub(s As Object, ev As EventArgs) f.Dispose()

        uc.grdPVInstaprint.ClearGrid()
        ' The table gets exactly one column per source column, so the loop below can match columns
        ' by index.
        BuildBindPVINSPTable(uc.grdPVInstaprint, qg, dt)
        For idx As Integer = 0 To qg.ColumnCount - 1
            uc.grdPVInstaprint.Columns(idx).Visible = qg.Columns(idx).Visible
            uc.grdPVInstaprint.Columns(idx).HeaderText = qg.Columns(idx).HeaderText
        Next

        'add in dgrid data
        Dim drRow As DataRow

        For irow As Integer = 0 To qg.RowCount - 1
            drRow = dt.NewRow()
            ' If a cell copy throws, the remaining cells keep their "" default and the row is
            ' still added.
            Try
                For icol As Integer = 0 To qg.ColumnCount - 1
                    drRow(icol) = (qg.Rows(irow).Cells(icol).Value)
                Next
            Catch ex As Exception

            End Try
            dt.Rows.Add(drRow)
        Next

        'add blank row for page length/spacing
        drRow = dt.NewRow
        ' This trailing empty row is the one that the height and colour settings below target.
        dt.Rows.Add(drRow)

        Dim dictRowHeights As New Dictionary(Of Integer, Integer)
        Dim dictRowColors As New Dictionary(Of Integer, System.Drawing.Color)
        Dim dictRowFonts As New Dictionary(Of Integer, Font)
        ' Count - 1 is the trailing blank row, because BuildBindPVINSPTable turns off the grid's
        ' new-row line.
        dictRowHeights(uc.grdPVInstaprint.Rows.Count - 1) = 3
        dictRowColors(uc.grdPVInstaprint.Rows.Count - 1) = Color.Black
        uc.SetRowHeights(dictRowHeights)
        uc.SetRowColors(dictRowColors)
        uc.grdPVInstaprint.HeaderFont = f
        With uc.grdPVInstaprint
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).DefaultCellStyle.Font = f

            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Font = f
            .Columns(1).DefaultCellStyle.Format = "N"
            .Columns(1).Width = 100


            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Font = f


        End With
        uc.Width = 10000
        ' The height grows by 15 for each grid row, including the blank one.
        uc.Height += 15 * uc.grdPVInstaprint.Rows.Count
        uc.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

        uc.BackColor = Color.FromArgb(221, 232, 232)


        Me.ccInstaPrintLines.Clear()
        Me.ccInstaPrintLines.AddRow(uc)
        Me.ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)
        Return ccInstaPrintLines.ToString()
    End Function
    ''' <summary>
    ''' The table's rows and columns are cleared first, so a reused table starts empty. Each column
    ''' is a String named after the source column and captioned with its header text. Its "" default
    ''' means NewRow gives empty strings for any cell not copied.
    ''' </summary>
    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORGridNET, ByRef qgSource As TELTANORGridNET, ByRef dt As DataTable)
        'binds a datatable (of just column headers to start) to given grid
        'Build Data tables columns - control headertext with captions
        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()


        Dim dtOB As DataTable = dt
        For ix As Integer = 0 To qgSource.Columns.Count - 1
            Dim qcoldc As DataColumn = dtOB.Columns.Add(qgSource.Columns(ix).Name,
                                                        System.Type.GetType("System.String"))
            qcoldc.Caption = qgSource.Columns(ix).HeaderText
            qcoldc.AllowDBNull = True
            qcoldc.DefaultValue = ""
        Next

        dtOB = Nothing

        gGrid.DataSource = dt

        gGrid.AllowAddNew = False
        gGrid.AllowUserToOrderColumns = True
        gGrid.AllowUserToResizeColumns = True
        gGrid.AllowUserToResizeRows = True
        gGrid.AllowUserToAddRows = False
        gGrid.AllowUserToDeleteRows = False

        ' The grid background takes the form's own colour.
        gGrid.BackgroundColor = MyBase.BackColor
        gGrid.RowHeadersVisible = True
        gGrid.Editable = False
        gGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub
#End Region

    Private Sub frmTT09MF_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Choosing Yes (go back to save) cancels the close, and No lets it go ahead. Exceptions are
    ''' swallowed, leaving e.Cancel as it already was.
    ''' </summary>
    Private Sub frmTT09MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim sOut As String = ""


            ' CheckDirties runs just before Dirty is read, so the prompt reflects the current
            ' state.
            Call Me.CheckDirties()
            If Dirty Then
                If MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?" _
                                   , "Confirm Closing " & sOut, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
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

    Private Sub frmTT09MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TextBox1 is shown only while the main form's pnlHidden panel is visible.
        TextBox1.Visible = EntryPoint._mainForm.pnlHidden.Visible
    End Sub

#Region "Form Wide Information"
#End Region

    Private Sub frmTT09MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The caption is reset on every paint, except once the form is closing.
        If _FormIsClosing = False Then
            Call SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub
End Class
