Option Strict On
Option Explicit On
Partial Public Class frmWait
    '-----------------------------------------------------------------------------------------------------
    ' Module:         frmWait
    ' Description:    Displays a wait form during a lengthy process
    '-----------------------------------------------------------------------------------------------------

    Private WithEvents BW As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Shared, so every frmWait shows the same message. Set it before the form paints.
    ''' </summary>
    Private Shared _waitMessage As String = Nothing

    Public Shared Property WaitMessage() As String
        Get
            Return _waitMessage
        End Get
        Set(ByVal value As String)
            _waitMessage = value
            'Show the new image
            Application.DoEvents()
            ' Called through the class name, so Invalidate goes to the default instance of
            ' frmWait. DoEvents first lets pending messages run.
            Call frmWait.Invalidate()
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------
    ' Name:           frmWait Form Event - FormClosing
    '-----------------------------------------------------------------------------------------------------
    Private Sub frmWait_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    '-----------------------------------------------------------------------------------------------------
    ' Name:           frmWait Form Event - Paint
    ' Description:    Puts the message on the screen
    '-----------------------------------------------------------------------------------------------------
    Private Sub frmWait_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Repaints of a hidden form are skipped.
        If Me.Visible = True Then ' Ignore background form
            'Invalidates the PictureBox itself and all child controls
            picMessage.Invalidate()
            picIcon.Invalidate()

            'Allow the paint event to propagate to the PictureBox
            Application.DoEvents()
        End If
    End Sub

    Private Sub picMessage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picMessage.Paint
        ' Draw the wait message text
        Dim SolidBrush As New SolidBrush(Color.BlueViolet)
        Dim StringFormat As New StringFormat()
        StringFormat.Alignment = System.Drawing.StringAlignment.Center
        StringFormat.LineAlignment = System.Drawing.StringAlignment.Center

        Dim GraphPath As New System.Drawing.Drawing2D.GraphicsPath

        ' Style 1 is FontStyle.Bold. Size 14 is in world units, pixels by default. The text is
        ' centred both ways in picMessage.
        If Not String.IsNullOrEmpty(_waitMessage) Then
            GraphPath.AddString(_waitMessage, Me.Font.FontFamily, 1, 14, picMessage.ClientRectangle, StringFormat)
        End If

        'Run the message loop first, thereby ensuring that the screen is completely updated
        'before drawing the message.
        Application.DoEvents()

        'You have to fill the path and not draw it
        e.Graphics.FillPath(SolidBrush, GraphPath)

        GraphPath.Dispose()
        StringFormat.Dispose()
        SolidBrush.Dispose()

    End Sub

    '-----------------------------------------------------------------------------------------------------
    ' Name:           frmWait Form Event - Load
    '-----------------------------------------------------------------------------------------------------
    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Raised on the UI thread, so LoadGif can add controls directly.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted
        ' Gif is set to not animate; in order to animate, it must be copied to a new picturebox
        Call LoadGif()
    End Sub

    Private picAnimated As PictureBox

    ''' <summary>
    ''' The first completed run adds one PictureBox over picIcon; later runs keep it. It takes
    ''' picIcon's image, location and size.
    ''' </summary>
    Private Sub LoadGif()
        If picAnimated IsNot Nothing Then Return
        picAnimated = New PictureBox
        picAnimated.Image = Me.picIcon.Image
        picAnimated.Location = Me.picIcon.Location
        picAnimated.Size = Me.picIcon.Size
        Me.Controls.Add(picAnimated)
        picAnimated.BringToFront()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    ' Name:           frmWait Form Event - VisibleChanged
    ' Description:    Starts loading the animated icon once the form is shown
    '-----------------------------------------------------------------------------------------------------
    Private Sub frmWait_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True AndAlso Not BW.IsBusy Then
            ' Skipped while the worker is still busy, e.g. hidden and shown again quickly; its
            ' pending completion still loads the icon.
            BW.RunWorkerAsync()
        End If
    End Sub
End Class
