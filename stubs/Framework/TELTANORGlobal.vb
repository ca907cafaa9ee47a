' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.TELTANORGlobal: command-line dictionary,
' callback registration, progress and status windows, icons and global paths of the running program.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace TELTANORSystem.TELTANORNetBase

    Public Class TELTANORGlobal

        Private Shared _socketCallBack As ITELTANORSocketCallBack
        Private Shared _xdsCallBack As ITELTANORXDSCallBack
        Private Shared _serverTimerCallBack As ITELTANORServerTimerCallBack
        Private Shared _serverStatusCallBack As ITELTANORServerStatusCallBack
        Private Shared _terminator As ITerminator
        Private Shared _progress As Form
        Private Shared _progressIcon As Icon
        Private Shared ReadOnly _statusLines As New List(Of String)
        Private Shared ReadOnly _icons As New Dictionary(Of String, Icon)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>KEY=VALUE pairs of the command line (keys case-insensitive).</summary>
        Public Shared CmdLineDictionary As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Shared Property ApplicationFriendlyName As String = ""

        ''' <summary>Whether the user may write at all (session value GlobalWriteAccess = "Y").</summary>
        Public Shared ReadOnly Property GlobalWriteAccess As Boolean
            Get
                Return UiThread.SessionValue("GlobalWriteAccess").Trim.ToUpperInvariant = "Y"
            End Get
        End Property

        ''' <summary>The user's data directory (under the temp directory).</summary>
        Public Shared ReadOnly Property TELTANORPathDataQCCUser As String
            Get
                Return Path.Combine(Path.GetTempPath(), "TELTANOR")
            End Get
        End Property

        Public Shared Sub RegisterSocketCallBack(ByVal callBack As ITELTANORSocketCallBack)
            _socketCallBack = callBack
        End Sub

        Public Shared Sub RegisterXDSCallBack(ByVal callBack As ITELTANORXDSCallBack)
            _xdsCallBack = callBack
        End Sub

        Public Shared Sub RegisterServerTimerCallBack(ByVal callBack As ITELTANORServerTimerCallBack)
            _serverTimerCallBack = callBack
        End Sub

        Public Shared Sub RegisterClientServerStatusCallBack(ByVal callBack As ITELTANORServerStatusCallBack)
            _serverStatusCallBack = callBack
        End Sub

        Public Shared Sub RegisterTerminator(ByVal terminator As ITerminator)
            _terminator = terminator
        End Sub

        Friend Shared ReadOnly Property SocketCallBack As ITELTANORSocketCallBack
            Get
                Return _socketCallBack
            End Get
        End Property

        Friend Shared ReadOnly Property XDSCallBack As ITELTANORXDSCallBack
            Get
                Return _xdsCallBack
            End Get
        End Property

        Friend Shared ReadOnly Property Terminator As ITerminator
            Get
                Return _terminator
            End Get
        End Property

        ''' <summary>A string resource of the installation: the environment variable TELTANOR_&lt;name&gt; ("" when unset).</summary>
        Public Shared Function GetTELTANORStringRes(ByVal name As String) As String
            Return If(Environment.GetEnvironmentVariable("TELTANOR_" & name), "")
        End Function

        ''' <summary>Shows (or updates) the progress window.</summary>
        Public Shared Sub ShowProgress(ByVal title As String, ByVal message As String, ByVal percent As Integer, ByVal showWindow As Boolean, ByVal showCancel As Boolean, ByVal level As Integer)
            If _progress Is Nothing OrElse _progress.IsDisposed Then
                _progress = New Form With {.FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                    .ClientSize = New Size(420, 70), .ControlBox = False, .ShowInTaskbar = False, .TopMost = True}
                _progress.Controls.Add(New Label With {.Name = "lblMessage", .Location = New Point(10, 10), .Size = New Size(400, 20)})
                _progress.Controls.Add(New ProgressBar With {.Name = "pbPercent", .Location = New Point(10, 38), .Size = New Size(400, 20)})
                If _progressIcon IsNot Nothing Then _progress.Icon = _progressIcon
            End If
            _progress.Text = title
            _progress.Controls("lblMessage").Text = message
            CType(_progress.Controls("pbPercent"), ProgressBar).Value = Math.Max(0, Math.Min(100, percent))
            If showWindow AndAlso Not _progress.Visible Then _progress.Show()
            _progress.Refresh()
        End Sub

        Public Shared Sub CloseProgress()
            If _progress IsNot Nothing Then
                _progress.Close()
                _progress.Dispose()
                _progress = Nothing
            End If
        End Sub

        Public Shared Sub UpdateProgressIcon(ByVal icon As Icon)
            _progressIcon = icon
            If _progress IsNot Nothing Then _progress.Icon = icon
        End Sub

        ''' <summary>Adds a line to the status list (ShowStatus shows it).</summary>
        Public Shared Sub AddStatus(ByVal level As Integer, ByVal text As String)
            _statusLines.Add(New String(" "c, Math.Max(0, level - 1) * 2) & text)
        End Sub

        Public Shared Sub ShowStatus()
            Dim frm As New Form With {.Text = ApplicationFriendlyName & " - Status", .Size = New Size(480, 320), .StartPosition = FormStartPosition.CenterScreen}
            Dim lst As New ListBox With {.Dock = DockStyle.Fill}
            lst.Items.AddRange(_statusLines.ToArray())
            frm.Controls.Add(lst)
            frm.Show()
        End Sub

        ''' <summary>The named icon (16 or 24 pixels as the name ends; "_D" = disabled, grey). The vendor's icon
        ''' library is absent: each name gets its own drawn icon.</summary>
        Public Shared Function GetTELTANORIcon(ByVal name As String) As Icon
            If name Is Nothing Then name = ""
            Dim icon As Icon = Nothing
            If _icons.TryGetValue(name, icon) Then Return icon
            icon = DrawIcon(name)
            _icons(name) = icon
            Return icon
        End Function

        Private Shared Function DrawIcon(ByVal name As String) As Icon
            Dim disabled As Boolean = name.EndsWith("_D", StringComparison.OrdinalIgnoreCase)
            Dim baseName As String = If(disabled, name.Substring(0, name.Length - 2), name)
            Dim size As Integer = If(baseName.EndsWith("24"), 24, If(baseName.EndsWith("32"), 32, 16))
            Dim letters As String = baseName
            If letters.StartsWith("ico", StringComparison.OrdinalIgnoreCase) Then letters = letters.Substring(3)
            letters = If(letters.Length > 0, letters.Substring(0, 1).ToUpperInvariant, "?")
            Dim hash As Integer = 0
            For Each c As Char In baseName.ToUpperInvariant
                hash = (hash * 31 + AscW(c)) And &HFFFFFF
            Next
            Dim back As Color = Color.FromArgb(255, 64 + (hash And &H7F), 64 + ((hash >> 8) And &H7F), 64 + ((hash >> 16) And &H7F))
            If disabled Then
                Dim g As Integer = CInt(back.R * 0.3 + back.G * 0.59 + back.B * 0.11)
                back = Color.FromArgb(255, g, g, g)
            End If
            Using bmp As New Bitmap(size, size, Imaging.PixelFormat.Format32bppArgb)
                Using gr As Graphics = Graphics.FromImage(bmp)
                    gr.Clear(Color.Transparent)
                    Using br As New SolidBrush(back)
                        gr.FillRectangle(br, 1, 1, size - 2, size - 2)
                    End Using
                    Using f As New Font(FontFamily.GenericSansSerif, size * 0.45F, FontStyle.Bold, GraphicsUnit.Pixel)
                        Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                        gr.DrawString(letters, f, Brushes.White, New RectangleF(0, 0, size, size), sf)
                    End Using
                End Using
                Return IconFromBitmap(bmp)
            End Using
        End Function

        ''' <summary>Writes the bitmap as a 32-bit .ico in memory and loads it.</summary>
        Private Shared Function IconFromBitmap(ByVal bmp As Bitmap) As Icon
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim maskStride As Integer = ((w + 31) \ 32) * 4
            Dim imageSize As Integer = 40 + w * h * 4 + maskStride * h
            Using ms As New MemoryStream(), bw As New BinaryWriter(ms)
                bw.Write(CShort(0)) : bw.Write(CShort(1)) : bw.Write(CShort(1))
                bw.Write(CByte(w)) : bw.Write(CByte(h)) : bw.Write(CByte(0)) : bw.Write(CByte(0))
                bw.Write(CShort(1)) : bw.Write(CShort(32)) : bw.Write(imageSize) : bw.Write(22)
                bw.Write(40) : bw.Write(w) : bw.Write(h * 2) : bw.Write(CShort(1)) : bw.Write(CShort(32))
                bw.Write(0) : bw.Write(w * h * 4 + maskStride * h) : bw.Write(0) : bw.Write(0) : bw.Write(0) : bw.Write(0)
                For y As Integer = h - 1 To 0 Step -1
                    For x As Integer = 0 To w - 1
                        Dim c As Color = bmp.GetPixel(x, y)
                        bw.Write(c.B) : bw.Write(c.G) : bw.Write(c.R) : bw.Write(c.A)
                    Next
                Next
                bw.Write(New Byte(maskStride * h - 1) {})
                bw.Flush()
                ms.Position = 0
                Return New Icon(ms)
            End Using
        End Function

    End Class

End Namespace
