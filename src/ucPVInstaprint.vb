' Hosts a data grid and turns its contents into a plain-text report block. Callers pass in per-row
' heights, back colors and fonts through the Set methods, and the Load handler applies them by row
' index. The second constructor takes eight column indices, replacing the defaults 0 through 7.
' ToString sizes each visible column to its widest text, right-aligns every header and cell into
' space-separated lines, and ends with a dashed rule.
Imports TELTANORSystem.GUI
Partial Public Class ucPVInstaprint

    ''' <summary>
    ''' Row index to pixel height, replaced as a whole by SetRowHeights and applied only in the Load
    ''' handler.
    ''' </summary>
    Private _Heights As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private _RowColors As Dictionary(Of Integer, Color) = New Dictionary(Of Integer, Color)
    Private _RowFonts As Dictionary(Of Integer, Font) = New Dictionary(Of Integer, Font)
    ''' <summary>
    ''' Column position of each field, 0 through 7 by default; the array constructor overwrites all
    ''' eight.
    ''' </summary>
    Private _FLDI_ACCT_CLASS As Integer = 0
    Private _FLDI_PAYMENT As Integer = 1
    Private _FLDI_DESCRIPTION As Integer = 2
    Private _FLDI_USETAXFLAG As Integer = 3
    Private _FLDI_1099FLAG As Integer = 4
    Private _FLDI_DISCOUNTFLAG As Integer = 5
    Private _FLDI_NETPYMT As Integer = 6
    Private _FLDI_BDGTBALANCE As Integer = 7

    ''' <summary>
    ''' Keeps the caller's dictionary object itself, so later edits by the caller show up; colors
    ''' take effect only when Load runs.
    ''' </summary>
    Public Sub SetRowColors(ByVal Colors As Dictionary(Of Integer, Color))
        _RowColors = Colors
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' iFLDI must hold at least eight entries, read in order 0 to 7, or the indexing throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Sub New(ByVal iFLDI() As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _FLDI_ACCT_CLASS = iFLDI(0)
        _FLDI_PAYMENT = iFLDI(1)
        _FLDI_DESCRIPTION = iFLDI(2)
        _FLDI_USETAXFLAG = iFLDI(3)
        _FLDI_1099FLAG = iFLDI(4)
        _FLDI_DISCOUNTFLAG = iFLDI(5)
        _FLDI_NETPYMT = iFLDI(6)
        _FLDI_BDGTBALANCE = iFLDI(7)
    End Sub

    ''' <summary>
    ''' A Nothing map here makes the Load handler exit before any colors or fonts are applied, even
    ''' if those were set.
    ''' </summary>
    Public Sub SetRowHeights(ByVal Heights As Dictionary(Of Integer, Integer))
        _Heights = Heights
    End Sub

    Public Sub SetRowFonts(ByVal Fonts As Dictionary(Of Integer, Font))
        _RowFonts = Fonts
    End Sub

    Public Overrides Function ToString() As String
        Dim sResults As New System.Text.StringBuilder

        Dim sNewRow As New System.Text.StringBuilder

        ' Holds widths only for visible column indices; hidden columns get no entry and are
        ' skipped by every later loop, so lookups never miss.
        Dim colLength As New SortedList(Of Integer, Integer)

        'Loops through columns finding longest row in column
        For iCol As Integer = 0 To Me.grdPVInstaprint.Columns.Count - 1
            ' Width is the longest of the header and every formatted cell, e.g. header Payment (7)
            ' with a cell 1,234.50 (8) gives width 8.
            If Me.grdPVInstaprint.Columns(iCol).Visible = True Then
                colLength(iCol) = 0
                If Me.grdPVInstaprint.Columns(iCol).HeaderText.Length > colLength(iCol) Then
                    colLength(iCol) = Me.grdPVInstaprint.Columns(iCol).HeaderText.Length
                End If
                ' The header text is put in Tag and read back from there when the header line is
                ' built.
                Me.grdPVInstaprint.Columns(iCol).Tag = Me.grdPVInstaprint.Columns(iCol).HeaderText

                For iRow As Integer = 0 To Me.grdPVInstaprint.Rows.Count - 1
                    If Me.grdPVInstaprint.Rows(iRow).Cells(iCol).FormattedValue.ToString.Length > colLength(iCol) Then
                        colLength(iCol) = Me.grdPVInstaprint.Rows(iRow).Cells(iCol).FormattedValue.ToString.Length
                    End If
                Next
            End If
        Next

        'Sets up column headers for subheader in report
        For iCol As Integer = 0 To Me.grdPVInstaprint.Columns.Count - 1
            If Me.grdPVInstaprint.Columns(iCol).Visible = True Then
                ' Each column takes width plus two characters: a leading space, the left-padded
                ' text and a trailing space, so values line up on the right.
                sNewRow.Append(" " & Me.grdPVInstaprint.Columns(iCol).Tag.ToString.PadLeft(colLength(iCol), " "c) & " ")
            End If
        Next
        Dim length As Integer = sNewRow.ToString.Length
        sNewRow.AppendLine()

        For iRow As Integer = 0 To Me.grdPVInstaprint.Rows.Count - 1
            For iCol As Integer = 0 To Me.grdPVInstaprint.Columns.Count - 1
                If Me.grdPVInstaprint.Columns(iCol).Visible = True Then
                    ' FormattedValue gives the same text the grid shows, which is also what the
                    ' widths were measured on.
                    sNewRow.Append(" " & Me.grdPVInstaprint.Rows(iRow).Cells(iCol).FormattedValue.ToString.PadLeft(colLength(iCol), " "c) & " ")
                End If
            Next
            sNewRow.AppendLine()
        Next

        ' These two breaks leave two blank lines between the last data row and the rule.
        sNewRow.AppendLine()

        sNewRow.AppendLine()

        sResults.Append(sNewRow.ToString)
        ' The rule is always 93 dashes, whatever the computed table width is.
        sResults.AppendLine("".PadRight(93, "-"c))

        Return sResults.ToString
    End Function

    Private Sub ucPVInstaprint_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        grdPVInstaprint.AllowAddNew = False

        Me.grdPVInstaprint.AllowUserToOrderColumns = True
        Me.grdPVInstaprint.AllowUserToResizeColumns = True
        Me.grdPVInstaprint.AllowUserToResizeRows = False
        Me.grdPVInstaprint.AllowUserToAddRows = False
        Me.grdPVInstaprint.AllowUserToDeleteRows = False

        ' Maps are applied in order and a Nothing map ends the handler, so the later maps are
        ' skipped; keys at or past the row count are ignored.
        If _Heights Is Nothing Then Exit Sub
        For Each Row In _Heights
            If Row.Key < grdPVInstaprint.Rows.Count Then
                grdPVInstaprint.Rows(Row.Key).Height = Row.Value
            End If
        Next

        If _RowColors Is Nothing Then Exit Sub
        For Each Row In _RowColors
            If Row.Key < grdPVInstaprint.Rows.Count Then
                grdPVInstaprint.Rows(Row.Key).DefaultCellStyle.BackColor = Row.Value
            End If
        Next

        If _RowFonts Is Nothing Then Exit Sub
        For Each Row In _RowFonts
            If Row.Key < grdPVInstaprint.Rows.Count Then
                grdPVInstaprint.Rows(Row.Key).DefaultCellStyle.Font = Row.Value
            End If
        Next

    End Sub
End Class
