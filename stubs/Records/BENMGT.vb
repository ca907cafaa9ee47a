' Stand-in for the vendor's record classes (TELTANORSystem.Databases.BENMGT): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.BENMGT

    Public Class D_CAP_AMOUNT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_CAP_AMOUNT),
            "BcaAuditDate:8 BcaAuditId:10 BcaAuditTime:6 BcaBillingBasis:10 BcaCapAmount:11.2 " &
            "BcaCashOutFlag:1 BcaCode:4 BcaDateEnd:8 BcaDateStart:8 BcaDiNo:2 BcaProrateFlag:1")

        Public BcaAuditDate As Date
        Public BcaAuditId As String
        Public BcaAuditTime As Integer
        Public BcaBillingBasis As String
        Public BcaCapAmount As Double
        Public BcaCashOutFlag As String
        Public BcaCode As String
        Public BcaDateEnd As Date
        Public BcaDateStart As Date
        Public BcaDiNo As String
        Public BcaProrateFlag As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_LEVEL_CODE),
            "BlcAgeHigh:10 BlcAgeLow:10 BlcAuditDate:8 BlcAuditId:10 BlcAuditTime:6 BlcDist:2 " &
            "BlcLevel:10 BlcLevelType:1 BlcName:30 BlcNameAbbr:8")

        Public BlcAgeHigh As String
        Public BlcAgeLow As String
        Public BlcAuditDate As Date
        Public BlcAuditId As String
        Public BlcAuditTime As Integer
        Public BlcDist As String
        Public BlcLevel As String
        Public BlcLevelType As String
        Public BlcName As String
        Public BlcNameAbbr As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_LEVEL_CODE
            Return Read(Of M_LEVEL_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PKG_ASSIGN
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PKG_ASSIGN),
            "BpaAuditDate:8 BpaAuditId:10 BpaAuditTime:6 BpaDiNo:2 BpaPackage:10 BpaSsNo:10")

        Public BpaAuditDate As Date
        Public BpaAuditId As String
        Public BpaAuditTime As Integer
        Public BpaDiNo As String
        Public BpaPackage As String
        Public BpaSsNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PKG_ASSIGN
            Return Read(Of M_PKG_ASSIGN)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
