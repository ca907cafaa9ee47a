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

    Public Structure M_RCA_STRS_CODES
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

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

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_RCA_STRS_CODES
            Return CType(_layout.Read(recordString), M_RCA_STRS_CODES)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function

        Public Function AsString(serverDataType As String) As String
            Return _layout.Write(Me)
        End Function

        Public Function RetrieveFromString(recordString As String, serverDataType As String) As TELTANORSystem.TELTANORNetBase.IMasterfileRetriever Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveFromString
            Return FromString(recordString, serverDataType)
        End Function

        Public Function RetrieveAsString(serverDataType As String) As String Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveAsString
            Return _layout.Write(Me)
        End Function

        Public Function RetrieveFieldValue(fieldName As String) As String Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveFieldValue
            Return _layout.FieldText(Me, fieldName)
        End Function
    End Structure

End Namespace
