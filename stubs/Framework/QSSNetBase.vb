' Stands in for the vendor framework's older names (QSSSystem.QSSNetBase): each is the TELTANORSystem class under
' its old name, plus the old date helper (the form printer is in stubs/Controls).
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace QSSSystem.QSSNetBase

    Public Class QSSClass
        Inherits TELTANORSystem.TELTANORNetBase.TELTANORClass
    End Class

    Public Class QSSGlobal
        Inherits TELTANORSystem.TELTANORNetBase.TELTANORGlobal

        Public Shared Function GetQSSIcon(ByVal name As String) As Icon
            Return GetTELTANORIcon(name)
        End Function
    End Class

    Public NotInheritable Class CoreRoutines
        Public Shared Sub SetupFormCaption(ByVal frm As Form, ByVal title As String, ByVal information As String, Optional ByVal systemName As String = "")
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(frm, title, information, systemName)
        End Sub
        Public Shared Function BlankStringValue(ByVal value As String) As Boolean
            Return TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(value)
        End Function
    End Class

    Public Class SaveCustomSettings
        Inherits TELTANORSystem.TELTANORNetBase.SaveCustomSettings
    End Class

    ''' <summary>Base of TELTANORSocketProxy, so that a socket fits a field of the old type.</summary>
    Public MustInherit Class QSSSocketProxy
    End Class

    Public Module QSSRoutines

        ''' <summary>A date as MM/dd/yyyy ("" when it is no date).</summary>
        Public Function FormatQSSDate(ByVal value As Object) As String
            If value Is Nothing OrElse Not IsDate(value) Then Return ""
            Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetDateInStandardTELTANORFormat(CDate(value))
        End Function

    End Module

End Namespace
