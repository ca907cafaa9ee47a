' Stand-in for the vendor's record classes (TELTANORSystem.Databases.RETSYS): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.RETSYS

    Public Class M_RCA_DISTRICT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_RCA_DISTRICT),
            "MrdDiNo:2 MrdPersOption:10 MrdStrsOption:10")

        Public MrdDiNo As String
        Public MrdPersOption As String
        Public MrdStrsOption As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_RCA_STRS_CODES),
            "AuditDate:8 AuditId:10 AuditTime:6 Code:4 CodeType:1 Name:30 NameAbbr:8 PPPFlag:1 " &
            "UseCode:4")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Code As String
        Public CodeType As String
        Public Name As String
        Public NameAbbr As String
        Public PPPFlag As String
        Public UseCode As String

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
