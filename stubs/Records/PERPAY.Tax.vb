' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.PERPAY

    Public Class TXAZRET
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXAZRET),
            "TxazretACRRate:6 TxazretAuditDate:8 TxazretAuditId:10 TxazretCeRate:11.2 TxazretComment:10 " &
            "TxazretCrRate:6 TxazretEffDate:8 TxazretLtdERate:6 TxazretLtdRRate:6")

        Public TxazretACRRate As Integer
        Public TxazretAuditDate As Date
        Public TxazretAuditId As String
        Public TxazretCeRate As Double
        Public TxazretComment As String
        Public TxazretCrRate As Integer
        Public TxazretEffDate As Date
        Public TxazretLtdERate As Integer
        Public TxazretLtdRRate As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXAZRET
            Return Read(Of TXAZRET)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXCAPERS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXCAPERS),
            "TxcapersAuditDate:8 TxcapersAuditId:10 TxcapersComment:10 TxcapersEeDeduct:11.2 " &
            "TxcapersEeMinGross:11.2 TxcapersEeMinRate:11.2 TxcapersEeRate:11.2 TxcapersEffDate:8 " &
            "TxcapersErRate:11.2 TxcapersNewEeMaxNoa:11.2 TxcapersNewEeMaxOa:11.2 " &
            "TxcapersNewEeRate:11.2 TxcapersNewErMaxNoa:11.2 TxcapersNewErMaxOa:11.2 " &
            "TxcapersNewErRate:11.2 TxcapersNewRlRate:11.2 TxcapersNewRlRedRate:11.2 " &
            "TxcapersNewSurvBen:11.2 TxcapersRlRate:11.2 TxcapersRlRedRate:11.2 TxcapersSurvBen:11.2 " &
            "TxcapersVersionFlag:1")

        Public TxcapersAuditDate As Date
        Public TxcapersAuditId As String
        Public TxcapersComment As String
        Public TxcapersEeDeduct As Double
        Public TxcapersEeMinGross As Double
        Public TxcapersEeMinRate As Double
        Public TxcapersEeRate As Double
        Public TxcapersEffDate As Date
        Public TxcapersErRate As Double
        Public TxcapersNewEeMaxNoa As Double
        Public TxcapersNewEeMaxOa As Double
        Public TxcapersNewEeRate As Double
        Public TxcapersNewErMaxNoa As Double
        Public TxcapersNewErMaxOa As Double
        Public TxcapersNewErRate As Double
        Public TxcapersNewRlRate As Double
        Public TxcapersNewRlRedRate As Double
        Public TxcapersNewSurvBen As Double
        Public TxcapersRlRate As Double
        Public TxcapersRlRedRate As Double
        Public TxcapersSurvBen As Double
        Public TxcapersVersionFlag As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCAPERS
            Return Read(Of TXCAPERS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXCARS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXCARS),
            "TxcarsAuditDate:8 TxcarsAuditId:10 TxcarsComment:10 TxcarsEffDate:8 TxcarsPersPayroll:6 " &
            "TxcarsPersReporting:6 TxcarsStrsPayroll:6 TxcarsStrsReporting:6")

        Public TxcarsAuditDate As Date
        Public TxcarsAuditId As String
        Public TxcarsComment As String
        Public TxcarsEffDate As Date
        Public TxcarsPersPayroll As Integer
        Public TxcarsPersReporting As Integer
        Public TxcarsStrsPayroll As Integer
        Public TxcarsStrsReporting As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCARS
            Return Read(Of TXCARS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXCASTRH
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXCASTRH),
            "TxcastrhAuditDate:8 TxcastrhAuditId:10 TxcastrhDbsEeRate:10*10 TxcastrhDbsErRate:10*10 " &
            "TxcastrhDesc:30 TxcastrhEeRate:10*10 TxcastrhEffDate:8 TxcastrhEoErRate:10*10 " &
            "TxcastrhErRate:10*10 TxcastrhNewDbsEeRate:10*10 TxcastrhNewDbsErRate:10*10 " &
            "TxcastrhNewEeRate:10*10 TxcastrhNewEoErRate:10*10 TxcastrhNewErRate:10*10 " &
            "TxcastrhNewRwErRate:10*10 TxcastrhRfu:10 TxcastrhRfuRate1:10*10 TxcastrhRfuRate2:10*10 " &
            "TxcastrhRfuRate3:10*10 TxcastrhRfuRate4:10*10 TxcastrhRwErRate:10*10 TxcastrhServBeg:10*10 " &
            "TxcastrhServEnd:10*10")

        Public TxcastrhAuditDate As Date
        Public TxcastrhAuditId As String
        Public TxcastrhDbsEeRate() As String
        Public TxcastrhDbsErRate() As String
        Public TxcastrhDesc As String
        Public TxcastrhEeRate() As String
        Public TxcastrhEffDate As Date
        Public TxcastrhEoErRate() As String
        Public TxcastrhErRate() As String
        Public TxcastrhNewDbsEeRate() As String
        Public TxcastrhNewDbsErRate() As String
        Public TxcastrhNewEeRate() As String
        Public TxcastrhNewEoErRate() As String
        Public TxcastrhNewErRate() As String
        Public TxcastrhNewRwErRate() As String
        Public TxcastrhRfu As String
        Public TxcastrhRfuRate1() As String
        Public TxcastrhRfuRate2() As String
        Public TxcastrhRfuRate3() As String
        Public TxcastrhRfuRate4() As String
        Public TxcastrhRwErRate() As String
        Public TxcastrhServBeg() As String
        Public TxcastrhServEnd() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCASTRH
            Return Read(Of TXCASTRH)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXCASTRS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXCASTRS),
            "TxcastrsAuditDate:8 TxcastrsAuditId:10 TxcastrsComment:10 TxcastrsDbsEeRate:11.2 " &
            "TxcastrsDbsErRate:11.2 TxcastrsEeRate:11.2 TxcastrsEffDate:8 TxcastrsEoRate:11.2 " &
            "TxcastrsErRate:11.2 TxcastrsNewDbsEeRate:11.2 TxcastrsNewDbsErRate:11.2 " &
            "TxcastrsNewEeMax:11.2 TxcastrsNewEeRate:11.2 TxcastrsNewEoRate:11.2 TxcastrsNewErMax:11.2 " &
            "TxcastrsNewErRate:11.2 TxcastrsNewRwRate:11.2 TxcastrsRwRate:11.2 TxcastrsVersionFlag:1")

        Public TxcastrsAuditDate As Date
        Public TxcastrsAuditId As String
        Public TxcastrsComment As String
        Public TxcastrsDbsEeRate As Decimal
        Public TxcastrsDbsErRate As Decimal
        Public TxcastrsEeRate As Decimal
        Public TxcastrsEffDate As Date
        Public TxcastrsEoRate As Decimal
        Public TxcastrsErRate As Decimal
        Public TxcastrsNewDbsEeRate As Decimal
        Public TxcastrsNewDbsErRate As Decimal
        Public TxcastrsNewEeMax As Decimal
        Public TxcastrsNewEeRate As Decimal
        Public TxcastrsNewEoRate As Decimal
        Public TxcastrsNewErMax As Decimal
        Public TxcastrsNewErRate As Decimal
        Public TxcastrsNewRwRate As Decimal
        Public TxcastrsRwRate As Decimal
        Public TxcastrsVersionFlag As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCASTRS
            Return Read(Of TXCASTRS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXFICA
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXFICA),
            "TxficaAuditDate:8 TxficaAuditId:10 TxficaComment:10 TxficaEffDate:8 TxficaMediGrossMax:10 " &
            "TxficaMediRateBo:10 TxficaMediRateEe:10 TxficaMediRateEr:10 TxficaOasdiGrossMax:10 " &
            "TxficaOasdiRateBo:10 TxficaOasdiRateEe:10 TxficaOasdiRateEr:10 TxficaPlusMediBase:10 " &
            "TxficaPlusMediRateBo:10 TxficaPlusMediRateEe:10 TxficaPlusMediRateEr:10")

        Public TxficaAuditDate As Date
        Public TxficaAuditId As String
        Public TxficaComment As String
        Public TxficaEffDate As Date
        Public TxficaMediGrossMax As String
        Public TxficaMediRateBo As String
        Public TxficaMediRateEe As String
        Public TxficaMediRateEr As String
        Public TxficaOasdiGrossMax As String
        Public TxficaOasdiRateBo As String
        Public TxficaOasdiRateEe As String
        Public TxficaOasdiRateEr As String
        Public TxficaPlusMediBase As String
        Public TxficaPlusMediRateBo As String
        Public TxficaPlusMediRateEe As String
        Public TxficaPlusMediRateEr As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXFICA
            Return Read(Of TXFICA)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXFIT00
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXFIT00),
            "Txfit002020MAdjust:10 Txfit002020SAdjust:10 Txfit0020WCMStat:10*10 " &
            "Txfit0020WCNotOver:11.2*10 Txfit0020WCOver:11.2*10 Txfit0020WCTaxBase:11.2*10 " &
            "Txfit0020WCTaxPct:11.2*10 Txfit0020WCWageExcd:11.2*10 Txfit0020WHFlag:1 " &
            "Txfit0020WSMStat:10*10 Txfit0020WSNotOver:11.2*10 Txfit0020WSOver:11.2*10 " &
            "Txfit0020WSTaxBase:11.2*10 Txfit0020WSTaxPct:11.2*10 Txfit0020WSWageExcd:11.2*10 " &
            "Txfit00AuditDate:8 Txfit00AuditId:10 Txfit00Comment:10 Txfit00EffDate:8 " &
            "Txfit00EicAMax:11.2 Txfit00EicAMaxAmt:11.2 Txfit00EicAMaxPct:11.2 Txfit00EicAMin:11.2 " &
            "Txfit00EicAMinPct:11.2 Txfit00EicBMax:11.2 Txfit00EicBMaxAmt:11.2 Txfit00EicBMaxPct:11.2 " &
            "Txfit00EicBMin:11.2 Txfit00EicBMinPct:11.2 Txfit00MStat:10*10 Txfit00NeicAMax:11.2 " &
            "Txfit00NeicAMaxAmt:11.2 Txfit00NeicAMaxPct:11.2 Txfit00NeicAMin:11.2 " &
            "Txfit00NeicAMinPct:11.2 Txfit00NeicBMax:11.2 Txfit00NeicBMaxAmt:11.2 " &
            "Txfit00NeicBMaxPct:11.2 Txfit00NeicBMin:11.2 Txfit00NeicBMinPct:11.2 Txfit00NeicCMax:11.2 " &
            "Txfit00NeicCMaxAmt:11.2 Txfit00NeicCMaxPct:11.2 Txfit00NeicCMin:11.2 " &
            "Txfit00NeicCMinPct:11.2 Txfit00NeicFlag:1 Txfit00NotOver:11.2*10 Txfit00Nra2020WageAdj:10 " &
            "Txfit00NraFlag:1 Txfit00NraNotOver:11.2*10 Txfit00NraOver:11.2*10 Txfit00NraSupRate:11.2 " &
            "Txfit00NraTaxBase:11.2*10 Txfit00NraTaxPct:11.2*10 Txfit00NraWageAdj:11.2 " &
            "Txfit00Over:11.2*10 Txfit00SupRate:11.2 Txfit00TaxBase:11.2*10 Txfit00TaxPct:11.2*10 " &
            "Txfit00WhAllow:11.2")

        Public Txfit002020MAdjust As String
        Public Txfit002020SAdjust As String
        Public Txfit0020WCMStat() As String
        Public Txfit0020WCNotOver() As Double
        Public Txfit0020WCOver() As Double
        Public Txfit0020WCTaxBase() As Double
        Public Txfit0020WCTaxPct() As Double
        Public Txfit0020WCWageExcd() As Double
        Public Txfit0020WHFlag As String
        Public Txfit0020WSMStat() As String
        Public Txfit0020WSNotOver() As Double
        Public Txfit0020WSOver() As Double
        Public Txfit0020WSTaxBase() As Double
        Public Txfit0020WSTaxPct() As Double
        Public Txfit0020WSWageExcd() As Double
        Public Txfit00AuditDate As Date
        Public Txfit00AuditId As String
        Public Txfit00Comment As String
        Public Txfit00EffDate As Date
        Public Txfit00EicAMax As Double
        Public Txfit00EicAMaxAmt As Double
        Public Txfit00EicAMaxPct As Double
        Public Txfit00EicAMin As Double
        Public Txfit00EicAMinPct As Double
        Public Txfit00EicBMax As Double
        Public Txfit00EicBMaxAmt As Double
        Public Txfit00EicBMaxPct As Double
        Public Txfit00EicBMin As Double
        Public Txfit00EicBMinPct As Double
        Public Txfit00MStat() As String
        Public Txfit00NeicAMax As Double
        Public Txfit00NeicAMaxAmt As Double
        Public Txfit00NeicAMaxPct As Double
        Public Txfit00NeicAMin As Double
        Public Txfit00NeicAMinPct As Double
        Public Txfit00NeicBMax As Double
        Public Txfit00NeicBMaxAmt As Double
        Public Txfit00NeicBMaxPct As Double
        Public Txfit00NeicBMin As Double
        Public Txfit00NeicBMinPct As Double
        Public Txfit00NeicCMax As Double
        Public Txfit00NeicCMaxAmt As Double
        Public Txfit00NeicCMaxPct As Double
        Public Txfit00NeicCMin As Double
        Public Txfit00NeicCMinPct As Double
        Public Txfit00NeicFlag As String
        Public Txfit00NotOver() As Double
        Public Txfit00Nra2020WageAdj As String
        Public Txfit00NraFlag As String
        Public Txfit00NraNotOver() As Double
        Public Txfit00NraOver() As Double
        Public Txfit00NraSupRate As Double
        Public Txfit00NraTaxBase() As Double
        Public Txfit00NraTaxPct() As Double
        Public Txfit00NraWageAdj As Double
        Public Txfit00Over() As Double
        Public Txfit00SupRate As Double
        Public Txfit00TaxBase() As Double
        Public Txfit00TaxPct() As Double
        Public Txfit00WhAllow As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXFIT00
            Return Read(Of TXFIT00)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXSDI05
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXSDI05),
            "Txsdi05AuditDate:8 Txsdi05AuditId:10 Txsdi05Comment:10 Txsdi05EffDate:8 " &
            "Txsdi05GrossMax:11.2 Txsdi05Rate:11.2")

        Public Txsdi05AuditDate As Date
        Public Txsdi05AuditId As String
        Public Txsdi05Comment As String
        Public Txsdi05EffDate As Date
        Public Txsdi05GrossMax As Double
        Public Txsdi05Rate As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSDI05
            Return Read(Of TXSDI05)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXSIT03
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXSIT03),
            "Txsit03AuditDate:8 Txsit03AuditId:10 Txsit03Comment:10 Txsit03EffDate:8 " &
            "Txsit03Rate:11.2*10 Txsit03RtSize:6")

        Public Txsit03AuditDate As Date
        Public Txsit03AuditId As String
        Public Txsit03Comment As String
        Public Txsit03EffDate As Date
        Public Txsit03Rate() As Double
        Public Txsit03RtSize As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT03
            Return Read(Of TXSIT03)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXSIT05
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXSIT05),
            "Txsit05AuditDate:8 Txsit05AuditId:10 Txsit05Comment:10 Txsit05EffDate:8 Txsit05EstDed:11.2 " &
            "Txsit05LowIncH:11.2 Txsit05LowIncM1:11.2 Txsit05LowIncM2:11.2 Txsit05LowIncS:11.2 " &
            "Txsit05MStat:10*10 Txsit05NotOver:11.2*10 Txsit05Over:11.2*10 Txsit05StdDedH:11.2 " &
            "Txsit05StdDedM1:11.2 Txsit05StdDedM2:11.2 Txsit05StdDedS:11.2 Txsit05SupRate:10 " &
            "Txsit05TaxBase:11.2*10 Txsit05TaxCredit:11.2 Txsit05TaxPct:11.2*10")

        Public Txsit05AuditDate As Date
        Public Txsit05AuditId As String
        Public Txsit05Comment As String
        Public Txsit05EffDate As Date
        Public Txsit05EstDed As Double
        Public Txsit05LowIncH As Double
        Public Txsit05LowIncM1 As Double
        Public Txsit05LowIncM2 As Double
        Public Txsit05LowIncS As Double
        Public Txsit05MStat() As String
        Public Txsit05NotOver() As Double
        Public Txsit05Over() As Double
        Public Txsit05StdDedH As Double
        Public Txsit05StdDedM1 As Double
        Public Txsit05StdDedM2 As Double
        Public Txsit05StdDedS As Double
        Public Txsit05SupRate As String
        Public Txsit05TaxBase() As Double
        Public Txsit05TaxCredit As Double
        Public Txsit05TaxPct() As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT05
            Return Read(Of TXSIT05)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXSIT45
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXSIT45),
            "Txsit4505MBaseTax:11.2 Txsit4505MCrFactor:11.2 Txsit4505MCrWageBase:11.2 Txsit4505MWh:11.2 " &
            "Txsit4505MWhBase:11.2 Txsit4505SBaseTax:11.2 Txsit4505SCrFactor:11.2 " &
            "Txsit4505SCrWageBase:11.2 Txsit4505SegValid:10 Txsit4505SWh:11.2 Txsit4505SWhBase:11.2 " &
            "Txsit45AuditDate:8 Txsit45AuditId:10 Txsit45Comment:10 Txsit45EffDate:8 Txsit45MStat:10*10 " &
            "Txsit45NotOver:11.2*10 Txsit45Over:11.2*10 Txsit45SupRate:10 Txsit45TaxBase:11.2*10 " &
            "Txsit45TaxPct:11.2*10 Txsit45WhMarried:11.2 Txsit45WhSingle:11.2")

        Public Txsit4505MBaseTax As Double
        Public Txsit4505MCrFactor As Double
        Public Txsit4505MCrWageBase As Double
        Public Txsit4505MWh As Double
        Public Txsit4505MWhBase As Double
        Public Txsit4505SBaseTax As Double
        Public Txsit4505SCrFactor As Double
        Public Txsit4505SCrWageBase As Double
        Public Txsit4505SegValid As String
        Public Txsit4505SWh As Double
        Public Txsit4505SWhBase As Double
        Public Txsit45AuditDate As Date
        Public Txsit45AuditId As String
        Public Txsit45Comment As String
        Public Txsit45EffDate As Date
        Public Txsit45MStat() As String
        Public Txsit45NotOver() As Double
        Public Txsit45Over() As Double
        Public Txsit45SupRate As String
        Public Txsit45TaxBase() As Double
        Public Txsit45TaxPct() As Double
        Public Txsit45WhMarried As Decimal
        Public Txsit45WhSingle As Decimal

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT45
            Return Read(Of TXSIT45)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXSUI05
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXSUI05), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSUI05
            Return Read(Of TXSUI05)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXUTRET
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXUTRET),
            "TxutretAuditDate:8 TxutretAuditId:10 TxutretCeRate:11.2 TxutretComment:10 " &
            "TxutretCrRate:11.2 TxutretEffDate:8 TxutretNeRate:11.2 TxutretNr401kRate:11.2 " &
            "TxutretNrRate:11.2 TxutretRateTableValid:10 TxutretX401kRate:11.2*10 " &
            "TxutretX457Rate:11.2*10 TxutretXBoRate:11.2*10 TxutretXEeRate:11.2*10 TxutretXEeTs:10*10 " &
            "TxutretXErRate:11.2*10 TxutretXFund:10*10 TxutretXOthRate:11.2*10 TxutretXRs:10*10 " &
            "TxutretXSded:10*10 TxutretXUsrsType:1*10")

        Public TxutretAuditDate As Date
        Public TxutretAuditId As String
        Public TxutretCeRate As Decimal
        Public TxutretComment As String
        Public TxutretCrRate As Decimal
        Public TxutretEffDate As Date
        Public TxutretNeRate As Decimal
        Public TxutretNr401kRate As Decimal
        Public TxutretNrRate As Decimal
        Public TxutretRateTableValid As String
        Public TxutretX401kRate() As Double
        Public TxutretX457Rate() As Double
        Public TxutretXBoRate() As Double
        Public TxutretXEeRate() As Double
        Public TxutretXEeTs() As String
        Public TxutretXErRate() As Double
        Public TxutretXFund() As String
        Public TxutretXOthRate() As Double
        Public TxutretXRs() As String
        Public TxutretXSded() As String
        Public TxutretXUsrsType() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXUTRET
            Return Read(Of TXUTRET)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class TXWCMP
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(TXWCMP),
            "TxwcmpAuditDate:8 TxwcmpAuditId:10 TxwcmpCapFlag:1*10 TxwcmpComment:10 TxwcmpEffDate:8 " &
            "TxwcmpMaxAmt:11.2*10 TxwcmpRate:11.2*10")

        Public TxwcmpAuditDate As Date
        Public TxwcmpAuditId As String
        Public TxwcmpCapFlag() As String
        Public TxwcmpComment As String
        Public TxwcmpEffDate As Date
        Public TxwcmpMaxAmt() As Double
        Public TxwcmpRate() As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXWCMP
            Return Read(Of TXWCMP)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
