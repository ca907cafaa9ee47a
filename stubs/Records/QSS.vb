' Stand-in for the vendor's record classes (QSSSystem.Databases.BENMGT, QSSSystem.Databases.PERPAY):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace QSSSystem.Databases.BENMGT

    Public Class D_PLAN_LEVEL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PLAN_LEVEL),
            "BplDist:2 BplEmprAmtFlag:1 BplEmprAmount:12.2")

        Public BplDist As String
        Public BplEmprAmtFlag As String
        Public BplEmprAmount As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PLAN_LEVEL
            Return Read(Of D_PLAN_LEVEL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_BEN_FTE_TBL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_BEN_FTE_TBL),
            "BftDist:2 BftPlan:4 BftLevel:4 BftBuNo:2 BftAllocOpt:2 BftAllocExt:2 BftDateStart:8 " &
            "BftType:1 BftEmpxAmtFlag:1 BftBenFteLo:9.4*21 BftBenFteHi:9.4*21 BftBenEmpeAmt:12.2*21 " &
            "BftBenEmprAmt:12.2*21 BftAuditDate:8 BftAuditId:4 BftAuditTime:8")

        Public BftDist As String
        Public BftPlan As String
        Public BftLevel As String
        Public BftBuNo As String
        Public BftAllocOpt As String
        Public BftAllocExt As String
        Public BftDateStart As Date
        Public BftType As String
        Public BftEmpxAmtFlag As String
        Public BftBenFteLo() As Double
        Public BftBenFteHi() As Double
        Public BftBenEmpeAmt() As Double
        Public BftBenEmprAmt() As Double
        Public BftAuditDate As Date
        Public BftAuditId As String
        Public BftAuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BEN_FTE_TBL
            Return Read(Of M_BEN_FTE_TBL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_PACKAGE_CODE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PACKAGE_CODE),
            "BpkDist:2 BpkPackage:2 BpkName:30 BpkNameAbbr:8 BpkPlan:4*21 BpkDftLevel:4 BpkDftCobra:1 " &
            "BpkDftEmpxRule:1 BpkDftFteCalc:1 BpkDftFteLock:1 BpkDftPrimary:1 BpkDftSalCalc:1 " &
            "BpkDftSalLock:1 BpkDftSection125:1 BpkDftUserFieldM:2 BpkDftUserFieldD:2 BpkAuditDate:8 " &
            "BpkAuditId:4 BpkAuditTime:8")

        Public BpkDist As String
        Public BpkPackage As String
        Public BpkName As String
        Public BpkNameAbbr As String
        Public BpkPlan() As String
        Public BpkDftLevel As String
        Public BpkDftCobra As String
        Public BpkDftEmpxRule As String
        Public BpkDftFteCalc As String
        Public BpkDftFteLock As String
        Public BpkDftPrimary As String
        Public BpkDftSalCalc As String
        Public BpkDftSalLock As String
        Public BpkDftSection125 As String
        Public BpkDftUserFieldM As String
        Public BpkDftUserFieldD As String
        Public BpkAuditDate As Date
        Public BpkAuditId As String
        Public BpkAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PACKAGE_CODE
            Return CType(_layout.Read(recordString), M_PACKAGE_CODE)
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

Namespace QSSSystem.Databases.PERPAY

    Public Structure D_CRED_EXP_DESC
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        ' A description line is read after its key: 12 characters where the server data type is QDBI, else 10.
        Private Shared ReadOnly _layoutQdbi As New TELTANORSystem.Databases.RecordLayout(GetType(D_CRED_EXP_DESC),
            "CdedKey:12 CdedSeqNo:2 CdedDesc:60")
        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_CRED_EXP_DESC),
            "CdedKey:10 CdedSeqNo:2 CdedDesc:60")

        Private CdedKey As String
        Public CdedSeqNo As String
        Public CdedDesc As String

        Private Shared Function LayoutOf(serverDataType As String) As TELTANORSystem.Databases.RecordLayout
            Return If(serverDataType = "QDBI", _layoutQdbi, _layout)
        End Function

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_CRED_EXP_DESC
            Return CType(LayoutOf(serverDataType).Read(recordString), D_CRED_EXP_DESC)
        End Function

        Public Function AsString(serverDataType As String) As String
            Return LayoutOf(serverDataType).Write(Me)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return LayoutOf(serverDataType).Size
        End Function

        Public Function RetrieveFromString(recordString As String, serverDataType As String) As TELTANORSystem.TELTANORNetBase.IMasterfileRetriever Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveFromString
            Return FromString(recordString, serverDataType)
        End Function

        Public Function RetrieveAsString(serverDataType As String) As String Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveAsString
            Return LayoutOf(serverDataType).Write(Me)
        End Function

        Public Function RetrieveFieldValue(fieldName As String) As String Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever.RetrieveFieldValue
            Return _layout.FieldText(Me, fieldName)
        End Function
    End Structure

    Public Structure M_ABT_INDICES
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ABT_INDICES),
            "AbiDiNo:2 AbiArNo:4 AbiLeaveGroup:4 AbiDockRateSource:1 AbiIndices:2*11 " &
            "AbiAddlIndFlag:1*2 AbiAddlIndices:2*91 AbiAuditDate:8 AbiAuditId:4 AbiAuditTime:8")

        Public AbiDiNo As String
        Public AbiArNo As String
        Public AbiLeaveGroup As String
        Public AbiDockRateSource As String
        Public AbiIndices() As String
        Public AbiAddlIndFlag() As String
        Public AbiAddlIndices() As Integer
        Public AbiAuditDate As Date
        Public AbiAuditId As String
        Public AbiAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_INDICES
            Return CType(_layout.Read(recordString), M_ABT_INDICES)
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

    Public Class M_ABT_LV_GROUP
        Inherits TELTANORSystem.Databases.PERPAY.M_ABT_LV_GROUP

        Public Sub New()
        End Sub

        Public Shared Shadows Function FromString(recordString As String, serverDataType As String) As M_ABT_LV_GROUP
            Return Read(Of M_ABT_LV_GROUP)(recordString)
        End Function
    End Class

    Public Structure M_BOARD_DATES
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_BOARD_DATES),
            "MbdDiNo:2 MbdYrNo:2 MbdBoardDate:8*51 MbdAuditDate:8 MbdAuditId:4 MbdAuditTime:8")

        Public MbdDiNo As String
        Public MbdYrNo As String
        Public MbdBoardDate() As Date
        Public MbdAuditDate As Date
        Public MbdAuditId As String
        Public MbdAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BOARD_DATES
            Return CType(_layout.Read(recordString), M_BOARD_DATES)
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

    Public Structure M_CRED_MASTERS
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_CRED_MASTERS),
            "CrmType:2 CrmCode:4 CrmName:30 CrmNameAbbr:8 CrmLockNameFlag:1 CrmAutoLoadFlag:1 " &
            "CrmRfuFlag:1 CrmAuditDate:8 CrmAuditId:4 CrmAuditTime:8")

        Public CrmType As String
        Public CrmCode As String
        Public CrmName As String
        Public CrmNameAbbr As String
        Public CrmLockNameFlag As String
        Public CrmAutoLoadFlag As String
        Public CrmRfuFlag As String
        Public CrmAuditDate As Date
        Public CrmAuditId As String
        Public CrmAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_CRED_MASTERS
            Return CType(_layout.Read(recordString), M_CRED_MASTERS)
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

    Public Structure M_PAY_SCHEDULE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAY_SCHEDULE),
            "MpsDiNo:2 MpsYrNo:2 MpsPaySched:6 MpsSeqNo:2 MpsPaySchedDesc:30 MpsClass:1 MpsPayCycle:2 " &
            "MpsUseCycleForTax:1 MpsSTRSPayPeriod:4 MpsVdNo1:4 MpsVdNo2:4 MpsPayroll:2*14 " &
            "MpsDateStart:8*14 MpsDateEnd:8*14 MpsDatePaid:8*14 MpsPayDays:6.2*14 MpsPayHours:7.2*14 " &
            "MpsPayWeeks:6.2*14 MpsPayDefer:1*14 MpsUserField:1*14 MpsAuditDate:8 MpsAuditId:4 " &
            "MpsAuditTime:8")

        Public MpsDiNo As String
        Public MpsYrNo As String
        Public MpsPaySched As String
        Public MpsSeqNo As String
        Public MpsPaySchedDesc As String
        Public MpsClass As String
        Public MpsPayCycle As String
        Public MpsUseCycleForTax As String
        Public MpsSTRSPayPeriod As String
        Public MpsVdNo1 As String
        Public MpsVdNo2 As String
        Public MpsPayroll() As String
        Public MpsDateStart() As Date
        Public MpsDateEnd() As Date
        Public MpsDatePaid() As Date
        Public MpsPayDays() As Double
        Public MpsPayHours() As Double
        Public MpsPayWeeks() As Double
        Public MpsPayDefer() As String
        Public MpsUserField() As String
        Public MpsAuditDate As Date
        Public MpsAuditId As String
        Public MpsAuditTime As Integer

        ' A record with every text field "" and every array allocated (New() leaves them Nothing).
        Public Sub New(initialValue As String)
            MpsDiNo = ""
            MpsYrNo = ""
            MpsPaySched = ""
            MpsSeqNo = ""
            MpsPaySchedDesc = ""
            MpsClass = ""
            MpsPayCycle = ""
            MpsUseCycleForTax = ""
            MpsSTRSPayPeriod = ""
            MpsVdNo1 = ""
            MpsVdNo2 = ""
            MpsPayroll = New String(13) {}
            For i As Integer = 0 To 13 : MpsPayroll(i) = "" : Next
            MpsDateStart = New Date(13) {}
            MpsDateEnd = New Date(13) {}
            MpsDatePaid = New Date(13) {}
            MpsPayDays = New Double(13) {}
            MpsPayHours = New Double(13) {}
            MpsPayWeeks = New Double(13) {}
            MpsPayDefer = New String(13) {}
            For i As Integer = 0 To 13 : MpsPayDefer(i) = "" : Next
            MpsUserField = New String(13) {}
            For i As Integer = 0 To 13 : MpsUserField(i) = "" : Next
            MpsAuditId = ""
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_SCHEDULE
            Return CType(_layout.Read(recordString), M_PAY_SCHEDULE)
        End Function

        Public Function AsString(serverDataType As String) As String
            Return _layout.Write(Me)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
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

    Public Class VOLDED_FREQ
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(VOLDED_FREQ),
            "Freq:2 Name:30 Abbr:8 PeriodFlags:1*52 AuditDate:8 AuditId:4 AuditTime:8")

        Public Freq As String
        Public Name As String
        Public Abbr As String
        Public PeriodFlags() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As VOLDED_FREQ
            Return Read(Of VOLDED_FREQ)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
