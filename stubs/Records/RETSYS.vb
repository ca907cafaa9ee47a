' Stand-in for the vendor's record classes (TELTANORSystem.Databases.RETSYS):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.RETSYS

    Public Class M_RCA_DISTRICT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_RCA_DISTRICT),
            "MrdDiNo:2 MrdStrsOption:1 MrdPersOption:1")

        Public MrdDiNo As String
        Public MrdStrsOption As String
        Public MrdPersOption As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_RCA_DISTRICT
            Return Read(Of M_RCA_DISTRICT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_RCA_STRS_CODES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_RCA_STRS_CODES),
            "CodeType:2 Code:4 Name:30 NameAbbr:8 UseCode:1 PPPFlag:1 AuditDate:8 AuditId:4 " &
            "AuditTime:8")

        Public CodeType As String
        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public UseCode As String
        Public PPPFlag As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_RCA_STRS_CODES
            Return Read(Of M_RCA_STRS_CODES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
