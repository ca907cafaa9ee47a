' Stands in for the vendor's check box (QSSSystem.GUI.Controls.QSSCheckBox, the one implementation,
' and TELTANORSystem.GUI.Controls.TELTANORCheckBox, its later name) and command button
' (TELTANORSystem.GUI.Controls.TELTANORCommandButton).

Namespace QSSSystem.GUI.Controls

    ''' <summary>A check box that the user cannot change while it is not Editable.</summary>
    Public Class QSSCheckBox
        Inherits CheckBox

        Private _editable As Boolean = True

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                AutoCheck = value
            End Set
        End Property
    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORCheckBox
        Inherits QSSSystem.GUI.Controls.QSSCheckBox
    End Class

    ''' <summary>
    ''' A button that shows EnabledImage or DisabledImage (or the images in the named files) as it
    ''' is enabled, and can draw a highlight rectangle while the mouse is over it.
    ''' </summary>
    Public Class TELTANORCommandButton
        Inherits Button

        Private _disabledImage As Image
        Private _enabledImage As Image
        Private _disabledImageFileName As String
        Private _enabledImageFileName As String
        Private _hover As Boolean

        Public Property DisabledImage As Image
            Get
                Return _disabledImage
            End Get
            Set(value As Image)
                _disabledImage = value
                ShowImage()
            End Set
        End Property

        Public Property DisabledImageFileName As String
            Get
                Return _disabledImageFileName
            End Get
            Set(value As String)
                _disabledImageFileName = value
                If Not String.IsNullOrEmpty(value) AndAlso System.IO.File.Exists(value) Then _disabledImage = Image.FromFile(value)
                ShowImage()
            End Set
        End Property

        Public Property EnabledImage As Image
            Get
                Return _enabledImage
            End Get
            Set(value As Image)
                _enabledImage = value
                ShowImage()
            End Set
        End Property

        Public Property EnabledImageFileName As String
            Get
                Return _enabledImageFileName
            End Get
            Set(value As String)
                _enabledImageFileName = value
                If Not String.IsNullOrEmpty(value) AndAlso System.IO.File.Exists(value) Then _enabledImage = Image.FromFile(value)
                ShowImage()
            End Set
        End Property

        Public Property HighlightColor As Color = Color.Blue

        Public Property HighlightOnMouseHover As Boolean

        Public Property HighlightPattern As DashStyle = DashStyle.DashDotDot

        Public Property HighlightRectOffset As Integer = 5

        Public Property HighlightWidth As Single = 1.0!

        Private Sub ShowImage()
            If _enabledImage Is Nothing AndAlso _disabledImage Is Nothing Then Exit Sub
            Image = If(Enabled, If(_enabledImage, _disabledImage), If(_disabledImage, _enabledImage))
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            ShowImage()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True
            If HighlightOnMouseHover Then Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False
            If HighlightOnMouseHover Then Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If HighlightOnMouseHover AndAlso _hover AndAlso Enabled Then
                Using pen As New Pen(HighlightColor, HighlightWidth)
                    pen.DashStyle = HighlightPattern
                    pevent.Graphics.DrawRectangle(pen, HighlightRectOffset, HighlightRectOffset, Width - 2 * HighlightRectOffset - 1, Height - 2 * HighlightRectOffset - 1)
                End Using
            End If
        End Sub
    End Class

End Namespace
