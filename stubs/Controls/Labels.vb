' Stands in for the vendor's caption label controls: QSSSystem.GUI.Controls.QSSLabel (the one
' implementation), TELTANORControls.TELTANORLabel and TELTANORSystem.GUI.Controls.TELTANORLabel
' (the same label under its later names; designers assign them into each other's fields).

Namespace QSSSystem.GUI.Controls

    ''' <summary>
    ''' A label that draws a border around itself (WillDrawBorder) while it is laid out in the
    ''' designer, so that its bounds show there; at run time it shows as a plain label.
    ''' </summary>
    Public Class QSSLabel
        Inherits Label

        Private _borderColor As Color = Color.Blue
        Private _borderDashStyle As DashStyle = DashStyle.Dash
        Private _borderWidth As Single = 1.0!
        Private _willDrawBorder As Boolean

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderDashStyle As DashStyle
            Get
                Return _borderDashStyle
            End Get
            Set(value As DashStyle)
                _borderDashStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Single
            Get
                Return _borderWidth
            End Get
            Set(value As Single)
                _borderWidth = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Fore colour the label takes while the control it captions has the focus.</summary>
        Public Property OnFocusForeColor As Color = Color.Blue

        Public Property WillDrawBorder As Boolean
            Get
                Return _willDrawBorder
            End Get
            Set(value As Boolean)
                _willDrawBorder = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _willDrawBorder AndAlso _borderWidth > 0 AndAlso DesignMode Then
                Using pen As New Pen(_borderColor, _borderWidth)
                    pen.DashStyle = _borderDashStyle
                    Dim inset As Integer = CInt(Math.Ceiling(_borderWidth / 2))
                    e.Graphics.DrawRectangle(pen, inset, inset, Width - 2 * inset - 1, Height - 2 * inset - 1)
                End Using
            End If
        End Sub
    End Class

End Namespace

Namespace TELTANORControls

    Public Class TELTANORLabel
        Inherits QSSSystem.GUI.Controls.QSSLabel
    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORLabel
        Inherits Global.TELTANORControls.TELTANORLabel
    End Class

End Namespace
