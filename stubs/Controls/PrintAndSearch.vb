' Stands in for the vendor's InstaPrint pieces and search box: TELTANORSystem.GUI.Controls
' .TELTANORControlContainer (rows of controls whose text InstaPrint prints), TELTANORSystem
' .TELTANORInstaPrint (a quick print of text lines), TELTANORSystem.TELTANORSearchBoxWF (the search
' box over frmMain's tree), TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter (Print Screen), and
' their older QSS names. There is no printer here: what would be printed is written into the folder
' named by VELRILIA_PRINT_DIR (else the temp folder) - text as .txt, a form as .png.

Namespace TELTANORSystem.GUI.Controls

    ''' <summary>A panel that stacks controls as rows; ToString gives their text, row by row.</summary>
    Public Class TELTANORControlContainer
        Inherits UserControl

        Private ReadOnly _rows As New List(Of Control)

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Property RowCount As Integer
            Get
                Return _rows.Count
            End Get
            Set(value As Integer)
                While _rows.Count > Math.Max(value, 0)
                    RemoveLastRow()
                End While
            End Set
        End Property

        ''' <summary>Puts a control below the last row.</summary>
        Public Sub AddRow(ByVal Row As Control)
            If Row Is Nothing Then Exit Sub
            Dim top As Integer = 0
            If _rows.Count > 0 Then top = _rows(_rows.Count - 1).Bottom
            Row.Location = New Point(0, top + AutoScrollPosition.Y)
            _rows.Add(Row)
            Controls.Add(Row)
        End Sub

        Public Sub Clear()
            While _rows.Count > 0
                RemoveLastRow()
            End While
        End Sub

        Private Sub RemoveLastRow()
            Dim last As Control = _rows(_rows.Count - 1)
            _rows.RemoveAt(_rows.Count - 1)
            Controls.Remove(last)
        End Sub

        ''' <summary>The text of the rows: grids as tab-separated lines (header first), other controls by their visible text.</summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            For Each row As Control In _rows
                AppendText(sb, row)
            Next
            Return sb.ToString
        End Function

        Private Shared Sub AppendText(sb As StringBuilder, c As Control)
            Dim grid = TryCast(c, DataGridView)
            If grid IsNot Nothing Then
                Dim columns = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(col) col.Visible).OrderBy(Function(col) col.DisplayIndex).ToList
                sb.AppendLine(String.Join(vbTab, columns.Select(Function(col) col.HeaderText)))
                For Each r As DataGridViewRow In grid.Rows
                    If r.IsNewRow Then Continue For
                    sb.AppendLine(String.Join(vbTab, columns.Select(Function(col) Convert.ToString(r.Cells(col.Index).FormattedValue, CultureInfo.CurrentCulture))))
                Next
                Exit Sub
            End If
            If c.Controls.Count = 0 Then
                If Not String.IsNullOrEmpty(c.Text) AndAlso (TypeOf c Is Label OrElse TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox) Then sb.AppendLine(c.Text)
                Exit Sub
            End If
            For Each child As Control In c.Controls.Cast(Of Control).OrderBy(Function(x) x.Top).ThenBy(Function(x) x.Left)
                AppendText(sb, child)
            Next
        End Sub
    End Class

    ''' <summary>The folder files are "printed" to: VELRILIA_PRINT_DIR, else the temp folder.</summary>
    Friend Module PrintFolder

        ''' <summary>The print folder (created when missing).</summary>
        Public Function Resolve() As String
            Dim folder As String = Environment.GetEnvironmentVariable("VELRILIA_PRINT_DIR")
            If String.IsNullOrEmpty(folder) Then folder = Path.GetTempPath
            Directory.CreateDirectory(folder)
            Return folder
        End Function

        ''' <summary>A new file in the print folder, named after what is printed and the time.</summary>
        Public Function NewFile(title As String, extension As String) As String
            If String.IsNullOrEmpty(title) Then title = "Print"
            For Each c As Char In Path.GetInvalidFileNameChars
                title = title.Replace(c, "_"c)
            Next
            Return Path.Combine(Resolve(), title.Replace(" "c, "_"c) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmssfff", CultureInfo.InvariantCulture) & extension)
        End Function

        ''' <summary>A path written with backslashes, as the program writes them, made local.</summary>
        Public Function Local(path As String) As String
            If path Is Nothing Then Return Nothing
            If System.IO.Path.DirectorySeparatorChar <> "\"c Then Return path.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            Return path
        End Function

    End Module

End Namespace

Namespace TELTANORSystem

    ''' <summary>
    ''' Collects lines of text (AddLine) and prints them (ShowInstaPrint): the text is shown in a
    ''' window and written to a .txt file in the print folder.
    ''' </summary>
    Public Class TELTANORInstaPrint
        Inherits UserControl

        Private ReadOnly _lines As New StringBuilder

        Public Property Caption As String
        Public Property FileSaveLocation As String
        Public Property FormHeight As Integer
        Public Property FormLeft As Integer
        Public Property FormTop As Integer
        Public Property FormWidth As Integer
        ''' <summary>Text to print instead of the added lines, when set.</summary>
        Public Property HTMLText As String

        ''' <summary>Adds text (which may hold several lines), indented by Indent spaces.</summary>
        Public Sub AddLine(ByVal Text As String, ByVal Indent As Integer)
            Dim pad As New String(" "c, Math.Max(Indent, 0))
            For Each line As String In If(Text, "").Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
                _lines.Append(pad).AppendLine(line)
            Next
        End Sub

        Public Sub ClearText()
            _lines.Clear()
            HTMLText = Nothing
        End Sub

        ''' <summary>The text InstaPrint prints.</summary>
        Friend Function PrintText() As String
            If Not String.IsNullOrEmpty(HTMLText) Then Return HTMLText
            Return _lines.ToString
        End Function

        ''' <summary>
        ''' Writes the text to the print folder and returns the file; unless PrintOnly, also shows it
        ''' in a window placed by FormLeft/FormTop/FormWidth/FormHeight.
        ''' </summary>
        Public Function ShowInstaPrint(ByVal PrintOnly As Boolean) As String
            Dim title As String = If(String.IsNullOrEmpty(Caption), If(FindForm() IsNot Nothing, FindForm.Text, "InstaPrint"), Caption)
            Dim file As String = PrintFolder.NewFile("InstaPrint_" & title, ".txt")
            System.IO.File.WriteAllText(file, PrintText, Encoding.UTF8)
            If Not PrintOnly Then
                Dim window As New Form
                window.Text = title
                window.StartPosition = FormStartPosition.Manual
                window.Bounds = New Rectangle(FormLeft, FormTop, If(FormWidth > 0, FormWidth, 700), If(FormHeight > 0, FormHeight, 500))
                If FormLeft = 0 AndAlso FormTop = 0 Then window.StartPosition = FormStartPosition.CenterScreen
                Dim box As New TextBox
                box.Multiline = True
                box.ReadOnly = True
                box.ScrollBars = ScrollBars.Both
                box.WordWrap = False
                box.Font = New Font(FontFamily.GenericMonospace, 9.0!)
                box.Dock = DockStyle.Fill
                box.Text = PrintText()
                window.Controls.Add(box)
                window.Show(FindForm)
            End If
            Return file
        End Function
    End Class

    ''' <summary>
    ''' A search box: shows DefaultText until the user types, and raises SearchInvolked with the
    ''' text on every change (DefaultText again when it is emptied).
    ''' </summary>
    Public Class TELTANORSearchBoxWF
        Inherits UserControl

        Public Event SearchInvolked(ByVal Search_Text As String)

        Private ReadOnly _box As New TextBox
        Private _showingDefault As Boolean
        Private _settingText As Boolean

        Public Sub New()
            Padding = New Padding(4)
            _box.Dock = DockStyle.Fill
            Controls.Add(_box)
            AddHandler _box.TextChanged, AddressOf BoxTextChanged
            AddHandler _box.Enter, AddressOf BoxEnter
            AddHandler _box.Leave, AddressOf BoxLeave
            AddHandler _box.KeyDown, AddressOf BoxKeyDown
            ShowDefault()
        End Sub

        ''' <summary>The hint shown while nothing is searched for.</summary>
        Public ReadOnly Property DefaultText As String
            Get
                Return "Search..."
            End Get
        End Property

        ''' <summary>Colour around the box.</summary>
        Public Property PanelColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Private Sub ShowDefault()
            _settingText = True
            Try
                _showingDefault = True
                _box.ForeColor = SystemColors.GrayText
                _box.Text = DefaultText
            Finally
                _settingText = False
            End Try
        End Sub

        Private Sub BoxTextChanged(sender As Object, e As EventArgs)
            If _settingText Then Exit Sub
            _showingDefault = False
            _box.ForeColor = SystemColors.WindowText
            RaiseEvent SearchInvolked(If(_box.Text = "", DefaultText, _box.Text))
        End Sub

        Private Sub BoxEnter(sender As Object, e As EventArgs)
            If _showingDefault Then
                _settingText = True
                Try
                    _box.Text = ""
                    _box.ForeColor = SystemColors.WindowText
                Finally
                    _settingText = False
                End Try
            End If
        End Sub

        Private Sub BoxLeave(sender As Object, e As EventArgs)
            If _box.Text = "" Then ShowDefault()
        End Sub

        Private Sub BoxKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then
                _box.Text = ""
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Enter Then
                RaiseEvent SearchInvolked(If(_box.Text = "" OrElse _showingDefault, DefaultText, _box.Text))
                e.SuppressKeyPress = True
            End If
        End Sub
    End Class

End Namespace

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>Print Screen: the form's image goes to a .png file in the print folder.</summary>
    Public NotInheritable Class TELTANORFormPrinter

        ''' <summary>Writes the form as it looks to a .png file and returns the file. The print options have no effect on the image.</summary>
        Public Shared Function PrintForm(ByVal pForm As Form, ByVal FitToPage As Boolean, ByVal Landscape As Boolean) As String
            If pForm Is Nothing Then Return Nothing
            Dim file As String = PrintFolder.NewFile("PrintScreen_" & pForm.Name, ".png")
            Using image As New Bitmap(Math.Max(pForm.Width, 1), Math.Max(pForm.Height, 1))
                Dim onScreen As Rectangle = Rectangle.Intersect(pForm.Bounds, SystemInformation.VirtualScreen)
                Dim copied As Boolean = False
                If pForm.Visible AndAlso pForm.WindowState <> FormWindowState.Minimized AndAlso onScreen.Width > 0 AndAlso onScreen.Height > 0 Then
                    ' What is on the screen, as Print Screen shows it.
                    pForm.Refresh()
                    Try
                        Using g As Graphics = Graphics.FromImage(image)
                            g.CopyFromScreen(onScreen.Location, New Point(onScreen.X - pForm.Left, onScreen.Y - pForm.Top), onScreen.Size)
                        End Using
                        copied = True
                    Catch ex As InvalidOperationException
                    Catch ex As System.ComponentModel.Win32Exception
                    End Try
                End If
                If Not copied Then pForm.DrawToBitmap(image, New Rectangle(0, 0, image.Width, image.Height))
                image.Save(file, Imaging.ImageFormat.Png)
            End Using
            Return file
        End Function

    End Class

End Namespace

Namespace QSSSystem

    Public Class QSSInstaPrint
        Inherits Global.TELTANORSystem.TELTANORInstaPrint
    End Class

    Public Class QSSSearchBoxWF
        Inherits Global.TELTANORSystem.TELTANORSearchBoxWF
    End Class

End Namespace

Namespace QSSSystem.GUI.Controls

    Public Class QSSControlContainer
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORControlContainer
    End Class

End Namespace

Namespace QSSSystem.QSSNetBase

    Public NotInheritable Class QSSFormPrinter

        Public Shared Function PrintForm(ByVal pForm As Form, ByVal FitToPage As Boolean, ByVal Landscape As Boolean) As String
            Return Global.TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(pForm, FitToPage, Landscape)
        End Function

    End Class

End Namespace
