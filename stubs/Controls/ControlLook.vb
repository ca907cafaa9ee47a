' Stands in for the vendor's shared control behaviour (TELTANORSystem.GUI.Controls): the look that
' its edit controls share - Editable with BackColorOnUnEditable, BackColorOnFocus when
' ChangeBackColorOnFocus, and the associated caption label.

Namespace TELTANORSystem.GUI.Controls

    ''' <summary>Look and caption label of one edit control; each vendor control owns one.</summary>
    Friend NotInheritable Class ControlLook
        Private ReadOnly _owner As Control
        Private _editable As Boolean = True
        Private _normalBackColor As Color = Color.Empty
        Private _hasFocus As Boolean
        Private _applying As Boolean

        Public BackColorOnFocus As Color = Color.FromArgb(240, 248, 255)
        Public BackColorOnUnEditable As Color = Color.FromArgb(255, 250, 205)
        Public ChangeBackColorOnFocus As Boolean
        Public AssociateLabel As Label
        Public AssociateLabelAutoSize As Boolean
        Public AssociateLabelHighlightOnFocus As Boolean
        Public AssociateLabelPadding As Integer
        Public AssociateLabelPosition As Object
        Public AssociateLabelText As String
        Public HasAssociateLabel As Boolean
        Private _labelForeColor As Color = Color.Empty

        Public Sub New(owner As Control)
            _owner = owner
            _normalBackColor = owner.BackColor
            AddHandler owner.GotFocus, Sub() SetFocus(True)
            AddHandler owner.LostFocus, Sub() SetFocus(False)
            AddHandler owner.BackColorChanged, AddressOf OwnerBackColorChanged
            AddHandler owner.ParentChanged, Sub() PlaceLabel()
            AddHandler owner.LocationChanged, Sub() PlaceLabel()
        End Sub

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                Apply()
            End Set
        End Property

        Private Sub OwnerBackColorChanged(sender As Object, e As EventArgs)
            If Not _applying Then _normalBackColor = _owner.BackColor
        End Sub

        Private Sub SetFocus(focused As Boolean)
            _hasFocus = focused
            Apply()
            If AssociateLabelHighlightOnFocus AndAlso AssociateLabel IsNot Nothing Then
                Dim onFocus As Color = Color.Blue
                Dim lbl = TryCast(AssociateLabel, QSSSystem.GUI.Controls.QSSLabel)
                If lbl IsNot Nothing Then onFocus = lbl.OnFocusForeColor
                If focused Then
                    _labelForeColor = AssociateLabel.ForeColor
                    AssociateLabel.ForeColor = onFocus
                ElseIf Not _labelForeColor.IsEmpty Then
                    AssociateLabel.ForeColor = _labelForeColor
                End If
            End If
        End Sub

        ''' <summary>Shows the back colour that belongs to the control's state.</summary>
        Public Sub Apply()
            If _normalBackColor.IsEmpty Then _normalBackColor = _owner.BackColor
            Dim wanted As Color = _normalBackColor
            If Not _editable Then
                wanted = BackColorOnUnEditable
            ElseIf _hasFocus AndAlso ChangeBackColorOnFocus Then
                wanted = BackColorOnFocus
            End If
            _applying = True
            Try
                If _owner.BackColor <> wanted Then _owner.BackColor = wanted
            Finally
                _applying = False
            End Try
        End Sub

        ''' <summary>Puts the caption label to the left of or above the control.</summary>
        Public Sub PlaceLabel()
            If Not HasAssociateLabel OrElse AssociateLabel Is Nothing OrElse _owner.Parent Is Nothing Then Exit Sub
            If AssociateLabelText IsNot Nothing Then AssociateLabel.Text = AssociateLabelText
            AssociateLabel.AutoSize = AssociateLabelAutoSize
            If AssociateLabel.Parent Is Nothing Then _owner.Parent.Controls.Add(AssociateLabel)
            Dim position As String = If(AssociateLabelPosition Is Nothing, "", AssociateLabelPosition.ToString.ToUpperInvariant)
            If position.Contains("TOP") OrElse position.Contains("ABOVE") OrElse position.Contains("NORTH") Then
                AssociateLabel.Location = New Point(_owner.Left, _owner.Top - AssociateLabel.Height - AssociateLabelPadding)
            Else
                AssociateLabel.Location = New Point(_owner.Left - AssociateLabel.Width - AssociateLabelPadding, _owner.Top + (_owner.Height - AssociateLabel.Height) \ 2)
            End If
        End Sub
    End Class

End Namespace
