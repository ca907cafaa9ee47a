' Stand-in for the vendor's record classes (TELTANORSystem.Databases.BENMGT):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.BENMGT

    Public Class D_CAP_AMOUNT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_CAP_AMOUNT),
            "BcaDiNo:2 BcaCode:6 BcaDateStart:8 BcaDateEnd:8 BcaBillingBasis:2 BcaCapAmount:12.2 " &
            "BcaCashOutFlag:1 BcaProrateFlag:1 BcaAuditDate:8 BcaAuditId:4 BcaAuditTime:8")

        Public BcaDiNo As String
        Public BcaCode As String
        Public BcaDateStart As Date
        Public BcaDateEnd As Date
        Public BcaBillingBasis As String
        Public BcaCapAmount As Double
        Public BcaCashOutFlag As String
        Public BcaProrateFlag As String
        Public BcaAuditDate As Date
        Public BcaAuditId As String
        Public BcaAuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_CAP_AMOUNT
            Return Read(Of D_CAP_AMOUNT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_LEVEL_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_LEVEL_CODE),
            "BlcDist:2 BlcLevel:4 BlcName:30 BlcNameAbbr:8 BlcLevelType:2 BlcAgeLow:2 BlcAgeHigh:2 " &
            "BlcAuditDate:8 BlcAuditId:4 BlcAuditTime:8")

        Public BlcDist As String
        Public BlcLevel As String
        Public BlcName As String
        Public BlcNameAbbr As String
        Public BlcLevelType As String
        Public BlcAgeLow As String
        Public BlcAgeHigh As String
        Public BlcAuditDate As Date
        Public BlcAuditId As String
        Public BlcAuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_LEVEL_CODE
            Return Read(Of M_LEVEL_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_PKG_ASSIGN
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PKG_ASSIGN),
            "BpaDiNo:2 BpaSsNo:2 BpaPackage:2 BpaAuditDate:8 BpaAuditId:4 BpaAuditTime:8")

        Public BpaDiNo As String
        Public BpaSsNo As String
        Public BpaPackage As String
        Public BpaAuditDate As Date
        Public BpaAuditId As String
        Public BpaAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PKG_ASSIGN
            Return CType(_layout.Read(recordString), M_PKG_ASSIGN)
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
