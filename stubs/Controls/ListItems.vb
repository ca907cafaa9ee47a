' Stands in for the vendor's list items: TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem
' (text shown in a list with a tag behind it) and QSSSystem.GUI.Controls.SharedClasses.QSSListItem
' (the same item under its older name).
Namespace TELTANORSystem.GUI.Controls.SharedClasses

    ''' <summary>An entry of a combo box: shows ListItemObject, carries ListItemTag.</summary>
    Public Class TELTANORListItem
        Private ReadOnly _object As Object
        Private ReadOnly _tag As Object

        ''' <summary>An item whose tag is its own text.</summary>
        Public Sub New(ByVal item As Object)
            Me.New(item, item)
        End Sub

        Public Sub New(ByVal item As Object, ByVal tag As Object)
            _object = item
            _tag = tag
        End Sub

        Public ReadOnly Property ListItemObject As Object
            Get
                Return _object
            End Get
        End Property

        Public ReadOnly Property ListItemTag As Object
            Get
                Return _tag
            End Get
        End Property

        Public Overrides Function ToString() As String
            If _object Is Nothing Then Return ""
            Return _object.ToString
        End Function
    End Class

End Namespace

Namespace QSSSystem.GUI.Controls.SharedClasses

    Public Class QSSListItem
        Inherits Global.TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem

        Public Sub New(ByVal item As Object)
            MyBase.New(item)
        End Sub

        Public Sub New(ByVal item As Object, ByVal tag As Object)
            MyBase.New(item, tag)
        End Sub
    End Class

End Namespace
