''' <summary>
''' One row of the masterfile tree definition (the 100-character records of command 02.00): the
''' record type ("G" for a folder) and the masterfile's security id.
''' </summary>
Public Class LinkNode

    Public RecordType As String = ""
    Public SecurityID As String = ""

    Public Shared Function FromString(ByVal pstrData As String) As LinkNode
        Dim ln As New LinkNode
        ln.RecordType = Left(pstrData, 1)
        ln.SecurityID = Mid(pstrData, 2, 4)
        Return ln
    End Function

End Class
