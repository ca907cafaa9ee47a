' Finds the nearest visual of the given type by climbing WPF visual parents, starting with the
' visual itself.
Imports System.Windows

Class Utilities
    Public Shared Function FindVisualAncestor(ByVal ancestorType As Type, ByVal [visual] As System.Windows.Media.Visual) As FrameworkElement
        While [visual] IsNot Nothing
            If ancestorType.IsInstanceOfType([visual]) Then Exit While
            [visual] = DirectCast(Media.VisualTreeHelper.GetParent([visual]), Media.Visual)
        End While
        ' Returns Nothing when the root is passed without a match; a match that is not a
        ' FrameworkElement makes this cast throw.
        Return DirectCast([visual], FrameworkElement)
    End Function
End Class
