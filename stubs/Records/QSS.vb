' Stand-in for the vendor's record classes (QSSSystem.Databases.BENMGT, QSSSystem.Databases.PERPAY): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace QSSSystem.Databases.BENMGT

    Public Class D_PLAN_LEVEL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PLAN_LEVEL),
            "BplDist:2 BplEmprAmount:10 BplEmprAmtFlag:1")

        Public BplDist As String
        Public BplEmprAmount As String
        Public BplEmprAmtFlag As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_BEN_FTE_TBL),
            "BftAllocExt:10 BftAllocOpt:10 BftAuditDate:8 BftAuditId:10 BftAuditTime:6 " &
            "BftBenEmpeAmt:11.2*10 BftBenEmprAmt:11.2*10 BftBenFteHi:11.2*10 BftBenFteLo:11.2*10 " &
            "BftBuNo:10 BftDateStart:8 BftDist:2 BftEmpxAmtFlag:1 BftLevel:10 BftPlan:10 BftType:1")

        Public BftAllocExt As String
        Public BftAllocOpt As String
        Public BftAuditDate As Date
        Public BftAuditId As String
        Public BftAuditTime As Integer
        Public BftBenEmpeAmt() As Double
        Public BftBenEmprAmt() As Double
        Public BftBenFteHi() As Double
        Public BftBenFteLo() As Double
        Public BftBuNo As String
        Public BftDateStart As Date
        Public BftDist As String
        Public BftEmpxAmtFlag As String
        Public BftLevel As String
        Public BftPlan As String
        Public BftType As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BEN_FTE_TBL
            Return Read(Of M_BEN_FTE_TBL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PACKAGE_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PACKAGE_CODE),
            "BpkAuditDate:8 BpkAuditId:10 BpkAuditTime:6 BpkDftCobra:10 BpkDftEmpxRule:10 " &
            "BpkDftFteCalc:10 BpkDftFteLock:10 BpkDftLevel:10 BpkDftPrimary:10 BpkDftSalCalc:10 " &
            "BpkDftSalLock:10 BpkDftSection125:10 BpkDftUserFieldD:10 BpkDftUserFieldM:10 BpkDist:2 " &
            "BpkName:30 BpkNameAbbr:8 BpkPackage:10 BpkPlan:10*10")

        Public BpkAuditDate As Date
        Public BpkAuditId As String
        Public BpkAuditTime As Integer
        Public BpkDftCobra As String
        Public BpkDftEmpxRule As String
        Public BpkDftFteCalc As String
        Public BpkDftFteLock As String
        Public BpkDftLevel As String
        Public BpkDftPrimary As String
        Public BpkDftSalCalc As String
        Public BpkDftSalLock As String
        Public BpkDftSection125 As String
        Public BpkDftUserFieldD As String
        Public BpkDftUserFieldM As String
        Public BpkDist As String
        Public BpkName As String
        Public BpkNameAbbr As String
        Public BpkPackage As String
        Public BpkPlan() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PACKAGE_CODE
            Return Read(Of M_PACKAGE_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace

Namespace QSSSystem.Databases.PERPAY

    Public Class D_CRED_EXP_DESC
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_CRED_EXP_DESC),
            "CdedDesc:30 CdedSeqNo:10")

        Public CdedDesc As String
        Public CdedSeqNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_CRED_EXP_DESC
            Return Read(Of D_CRED_EXP_DESC)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_ABT_INDICES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ABT_INDICES),
            "AbiAddlIndFlag:1*10 AbiAddlIndices:6*10 AbiArNo:10 AbiAuditDate:8 AbiAuditId:10 " &
            "AbiAuditTime:6 AbiDiNo:2 AbiDockRateSource:10 AbiIndices:10*10 AbiLeaveGroup:10")

        Public AbiAddlIndFlag() As String
        Public AbiAddlIndices() As Integer
        Public AbiArNo As String
        Public AbiAuditDate As Date
        Public AbiAuditId As String
        Public AbiAuditTime As Integer
        Public AbiDiNo As String
        Public AbiDockRateSource As String
        Public AbiIndices() As String
        Public AbiLeaveGroup As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_INDICES
            Return Read(Of M_ABT_INDICES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_ABT_LV_GROUP
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ABT_LV_GROUP),
            "LvgBucketName:30*10 LvgHrsDysFlag:1 LvgHrsPerDay:10 LvgSyCode:4*10 LvgSyFrom:10*10 " &
            "LvgSyTo:10*10")

        Public LvgBucketName() As String
        Public LvgHrsDysFlag As String
        Public LvgHrsPerDay As String
        Public LvgSyCode() As String
        Public LvgSyFrom() As String
        Public LvgSyTo() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_LV_GROUP
            Return Read(Of M_ABT_LV_GROUP)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_BOARD_DATES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_BOARD_DATES),
            "MbdAuditDate:8 MbdAuditId:10 MbdAuditTime:6 MbdBoardDate:8*10 MbdDiNo:2 MbdYrNo:10")

        Public MbdAuditDate As Date
        Public MbdAuditId As String
        Public MbdAuditTime As Integer
        Public MbdBoardDate() As Date
        Public MbdDiNo As String
        Public MbdYrNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BOARD_DATES
            Return Read(Of M_BOARD_DATES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_CRED_MASTERS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_CRED_MASTERS),
            "CrmAuditDate:8 CrmAuditId:10 CrmAuditTime:6 CrmAutoLoadFlag:1 CrmCode:4 CrmLockNameFlag:1 " &
            "CrmName:30 CrmNameAbbr:8 CrmRfuFlag:1 CrmType:1")

        Public CrmAuditDate As Date
        Public CrmAuditId As String
        Public CrmAuditTime As Integer
        Public CrmAutoLoadFlag As String
        Public CrmCode As String
        Public CrmLockNameFlag As String
        Public CrmName As String
        Public CrmNameAbbr As String
        Public CrmRfuFlag As String
        Public CrmType As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_CRED_MASTERS
            Return Read(Of M_CRED_MASTERS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAY_SCHEDULE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAY_SCHEDULE),
            "MpsAuditDate:8 MpsAuditId:10 MpsAuditTime:6 MpsClass:10 MpsDateEnd:8*10 MpsDatePaid:8*10 " &
            "MpsDateStart:8*10 MpsPayCycle:10 MpsPayDays:11.2*10 MpsPayDefer:10*10 MpsPayHours:11.2*10 " &
            "MpsPayroll:10*10 MpsPaySched:10 MpsPaySchedDesc:30 MpsPayWeeks:11.2*10 MpsSeqNo:10 " &
            "MpsSTRSPayPeriod:10 MpsUseCycleForTax:10 MpsUserField:10*10 MpsVdNo1:10 MpsVdNo2:10 " &
            "MpsYrNo:10")

        Public MpsAuditDate As Date
        Public MpsAuditId As String
        Public MpsAuditTime As Integer
        Public MpsClass As String
        Public MpsDateEnd() As Date
        Public MpsDatePaid() As Date
        Public MpsDateStart() As Date
        Public MpsPayCycle As String
        Public MpsPayDays() As Double
        Public MpsPayDefer() As String
        Public MpsPayHours() As Double
        Public MpsPayroll() As String
        Public MpsPaySched As String
        Public MpsPaySchedDesc As String
        Public MpsPayWeeks() As Double
        Public MpsSeqNo As String
        Public MpsSTRSPayPeriod As String
        Public MpsUseCycleForTax As String
        Public MpsUserField() As String
        Public MpsVdNo1 As String
        Public MpsVdNo2 As String
        Public MpsYrNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_SCHEDULE
            Return Read(Of M_PAY_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class VOLDED_FREQ
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(VOLDED_FREQ),
            "Abbr:8 AuditDate:8 AuditId:10 AuditTime:6 Freq:10 Name:30 PeriodFlags:10*10")

        Public Abbr As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Freq As String
        Public Name As String
        Public PeriodFlags() As String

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
