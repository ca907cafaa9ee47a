' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.PERPAY

    Public Structure TXAZRET
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXAZRET),
            "TxazretEffDate:8 TxazretComment:30 TxazretCeRate:10.6 TxazretCrRate:10.6 " &
            "TxazretLtdERate:10.6 TxazretLtdRRate:10.6 TxazretACRRate:10.6 TxazretAuditDate:8 " &
            "TxazretAuditId:4")

        Public TxazretEffDate As Date
        Public TxazretComment As String
        Public TxazretCeRate As Double
        Public TxazretCrRate As Double
        Public TxazretLtdERate As Double
        Public TxazretLtdRRate As Double
        Public TxazretACRRate As Double
        Public TxazretAuditDate As Date
        Public TxazretAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXAZRET
            Return CType(_layout.Read(recordString), TXAZRET)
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

    Public Structure TXCAPERS
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXCAPERS),
            "TxcapersEffDate:8 TxcapersComment:30 TxcapersVersionFlag:4 TxcapersEeRate:10.6 " &
            "TxcapersErRate:10.6 TxcapersSurvBen:12.2 TxcapersRlRate:10.6 TxcapersRlRedRate:10.6 " &
            "TxcapersEeDeduct:12.2 TxcapersEeMinGross:12.2 TxcapersEeMinRate:10.6 " &
            "TxcapersNewEeRate:10.6 TxcapersNewErRate:10.6 TxcapersNewSurvBen:12.2 " &
            "TxcapersNewRlRate:10.6 TxcapersNewRlRedRate:10.6 TxcapersNewEeMaxOa:12.2 " &
            "TxcapersNewErMaxOa:12.2 TxcapersNewEeMaxNoa:12.2 TxcapersNewErMaxNoa:12.2 " &
            "TxcapersAuditDate:8 TxcapersAuditId:4")

        Public TxcapersEffDate As Date
        Public TxcapersComment As String
        Public TxcapersVersionFlag As String
        Public TxcapersEeRate As Double
        Public TxcapersErRate As Double
        Public TxcapersSurvBen As Double
        Public TxcapersRlRate As Double
        Public TxcapersRlRedRate As Double
        Public TxcapersEeDeduct As Double
        Public TxcapersEeMinGross As Double
        Public TxcapersEeMinRate As Double
        Public TxcapersNewEeRate As Double
        Public TxcapersNewErRate As Double
        Public TxcapersNewSurvBen As Double
        Public TxcapersNewRlRate As Double
        Public TxcapersNewRlRedRate As Double
        Public TxcapersNewEeMaxOa As Double
        Public TxcapersNewErMaxOa As Double
        Public TxcapersNewEeMaxNoa As Double
        Public TxcapersNewErMaxNoa As Double
        Public TxcapersAuditDate As Date
        Public TxcapersAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCAPERS
            Return CType(_layout.Read(recordString), TXCAPERS)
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

    Public Structure TXCARS
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXCARS),
            "TxcarsEffDate:8 TxcarsComment:30 TxcarsPersPayroll:8 TxcarsPersReporting:8 " &
            "TxcarsStrsPayroll:8 TxcarsStrsReporting:8 TxcarsAuditDate:8 TxcarsAuditId:4")

        Public TxcarsEffDate As Date
        Public TxcarsComment As String
        Public TxcarsPersPayroll As String
        Public TxcarsPersReporting As String
        Public TxcarsStrsPayroll As String
        Public TxcarsStrsReporting As String
        Public TxcarsAuditDate As Date
        Public TxcarsAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCARS
            Return CType(_layout.Read(recordString), TXCARS)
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

    Public Structure TXCASTRH
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXCASTRH),
            "TxcastrhEffDate:8 TxcastrhDesc:30 TxcastrhRfu:10 TxcastrhServBeg:8*12 " &
            "TxcastrhServEnd:8*12 TxcastrhEeRate:10.6*12 TxcastrhErRate:10.6*12 " &
            "TxcastrhRwErRate:10.6*12 TxcastrhEoErRate:10.6*12 TxcastrhDbsEeRate:10.6*12 " &
            "TxcastrhDbsErRate:10.6*12 TxcastrhNewEeRate:10.6*12 TxcastrhNewErRate:10.6*12 " &
            "TxcastrhNewRwErRate:10.6*12 TxcastrhNewEoErRate:10.6*12 TxcastrhNewDbsEeRate:10.6*12 " &
            "TxcastrhNewDbsErRate:10.6*12 TxcastrhRfuRate1:10.6*12 TxcastrhRfuRate2:10.6*12 " &
            "TxcastrhRfuRate3:10.6*12 TxcastrhRfuRate4:10.6*12 TxcastrhAuditDate:8 TxcastrhAuditId:4")

        Public TxcastrhEffDate As Date
        Public TxcastrhDesc As String
        Public TxcastrhRfu As String
        Public TxcastrhServBeg() As Integer
        Public TxcastrhServEnd() As Integer
        Public TxcastrhEeRate() As Object
        Public TxcastrhErRate() As Object
        Public TxcastrhRwErRate() As Object
        Public TxcastrhEoErRate() As Object
        Public TxcastrhDbsEeRate() As Object
        Public TxcastrhDbsErRate() As Object
        Public TxcastrhNewEeRate() As Object
        Public TxcastrhNewErRate() As Object
        Public TxcastrhNewRwErRate() As Object
        Public TxcastrhNewEoErRate() As Object
        Public TxcastrhNewDbsEeRate() As Object
        Public TxcastrhNewDbsErRate() As Object
        Public TxcastrhRfuRate1() As Object
        Public TxcastrhRfuRate2() As Object
        Public TxcastrhRfuRate3() As Object
        Public TxcastrhRfuRate4() As Object
        Public TxcastrhAuditDate As Date
        Public TxcastrhAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCASTRH
            Return CType(_layout.Read(recordString), TXCASTRH)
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

    Public Structure TXCASTRS
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXCASTRS),
            "TxcastrsEffDate:8 TxcastrsComment:30 TxcastrsVersionFlag:4 TxcastrsEeRate:10.6 " &
            "TxcastrsErRate:10.6 TxcastrsRwRate:10.6 TxcastrsEoRate:10.6 TxcastrsDbsEeRate:10.6 " &
            "TxcastrsDbsErRate:10.6 TxcastrsNewEeRate:10.6 TxcastrsNewErRate:10.6 " &
            "TxcastrsNewRwRate:10.6 TxcastrsNewEoRate:10.6 TxcastrsNewDbsEeRate:10.6 " &
            "TxcastrsNewDbsErRate:10.6 TxcastrsNewEeMax:12.2 TxcastrsNewErMax:12.2 " &
            "TxcastrsAuditDate:8 TxcastrsAuditId:4")

        Public TxcastrsEffDate As Date
        Public TxcastrsComment As String
        Public TxcastrsVersionFlag As String
        Public TxcastrsEeRate As Double
        Public TxcastrsErRate As Double
        Public TxcastrsRwRate As Double
        Public TxcastrsEoRate As Double
        Public TxcastrsDbsEeRate As Double
        Public TxcastrsDbsErRate As Double
        Public TxcastrsNewEeRate As Double
        Public TxcastrsNewErRate As Double
        Public TxcastrsNewRwRate As Double
        Public TxcastrsNewEoRate As Double
        Public TxcastrsNewDbsEeRate As Double
        Public TxcastrsNewDbsErRate As Double
        Public TxcastrsNewEeMax As Double
        Public TxcastrsNewErMax As Double
        Public TxcastrsAuditDate As Date
        Public TxcastrsAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXCASTRS
            Return CType(_layout.Read(recordString), TXCASTRS)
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

    Public Structure TXFICA
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXFICA),
            "TxficaEffDate:8 TxficaComment:30 TxficaOasdiGrossMax:12.2 TxficaOasdiRateEe:10.6 " &
            "TxficaOasdiRateEr:10.6 TxficaOasdiRateBo:10.6 TxficaMediGrossMax:12.2 " &
            "TxficaMediRateEe:10.6 TxficaMediRateEr:10.6 TxficaMediRateBo:10.6 " &
            "TxficaPlusMediBase:12.2 TxficaPlusMediRateEe:10.6 TxficaPlusMediRateEr:10.6 " &
            "TxficaPlusMediRateBo:10.6 TxficaAuditDate:8 TxficaAuditId:4")

        Public TxficaEffDate As Date
        Public TxficaComment As String
        Public TxficaOasdiGrossMax As Double
        Public TxficaOasdiRateEe As Double
        Public TxficaOasdiRateEr As Double
        Public TxficaOasdiRateBo As Double
        Public TxficaMediGrossMax As Double
        Public TxficaMediRateEe As Double
        Public TxficaMediRateEr As Double
        Public TxficaMediRateBo As Double
        Public TxficaPlusMediBase As Double
        Public TxficaPlusMediRateEe As Double
        Public TxficaPlusMediRateEr As Double
        Public TxficaPlusMediRateBo As Double
        Public TxficaAuditDate As Date
        Public TxficaAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXFICA
            Return CType(_layout.Read(recordString), TXFICA)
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

    Public Structure TXFIT00
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXFIT00),
            "Txfit00EffDate:8 Txfit00Comment:30 Txfit00EicAMax:12.2 Txfit00EicAMaxAmt:12.2 " &
            "Txfit00EicAMaxPct:10.6 Txfit00EicAMin:12.2 Txfit00EicAMinPct:10.6 Txfit00EicBMax:12.2 " &
            "Txfit00EicBMaxAmt:12.2 Txfit00EicBMaxPct:10.6 Txfit00EicBMin:12.2 Txfit00EicBMinPct:10.6 " &
            "Txfit00NeicFlag:2 Txfit00NeicAMax:12.2 Txfit00NeicAMaxAmt:12.2 Txfit00NeicAMaxPct:10.6 " &
            "Txfit00NeicAMin:12.2 Txfit00NeicAMinPct:10.6 Txfit00NeicBMax:12.2 " &
            "Txfit00NeicBMaxAmt:12.2 Txfit00NeicBMaxPct:10.6 Txfit00NeicBMin:12.2 " &
            "Txfit00NeicBMinPct:10.6 Txfit00NeicCMax:12.2 Txfit00NeicCMaxAmt:12.2 " &
            "Txfit00NeicCMaxPct:10.6 Txfit00NeicCMin:12.2 Txfit00NeicCMinPct:10.6 Txfit00WhAllow:12.2 " &
            "Txfit00SupRate:10.6 Txfit00MStat:1*30 Txfit00NotOver:12.2*30 Txfit00Over:12.2*30 " &
            "Txfit00TaxBase:12.2*30 Txfit00TaxPct:10.6*30 Txfit00NraFlag:2 Txfit00NraWageAdj:12.2 " &
            "Txfit00Nra2020WageAdj:12.2 Txfit00NraSupRate:10.6 Txfit00NraNotOver:12.2*10 " &
            "Txfit00NraOver:12.2*10 Txfit00NraTaxBase:12.2*10 Txfit00NraTaxPct:10.6*10 " &
            "Txfit0020WHFlag:2 Txfit002020SAdjust:12.2 Txfit002020MAdjust:12.2 Txfit0020WSMStat:1*30 " &
            "Txfit0020WSNotOver:12.2*30 Txfit0020WSOver:12.2*30 Txfit0020WSTaxBase:12.2*30 " &
            "Txfit0020WSTaxPct:10.6*30 Txfit0020WSWageExcd:12.2*30 Txfit0020WCMStat:1*30 " &
            "Txfit0020WCNotOver:12.2*30 Txfit0020WCOver:12.2*30 Txfit0020WCTaxBase:12.2*30 " &
            "Txfit0020WCTaxPct:10.6*30 Txfit0020WCWageExcd:12.2*30 Txfit00AuditDate:8 " &
            "Txfit00AuditId:4")

        Public Txfit00EffDate As Date
        Public Txfit00Comment As String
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
        Public Txfit00NeicFlag As String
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
        Public Txfit00WhAllow As Double
        Public Txfit00SupRate As Double
        Public Txfit00MStat() As String
        Public Txfit00NotOver() As Double
        Public Txfit00Over() As Double
        Public Txfit00TaxBase() As Double
        Public Txfit00TaxPct() As Double
        Public Txfit00NraFlag As String
        Public Txfit00NraWageAdj As Double
        Public Txfit00Nra2020WageAdj As Double
        Public Txfit00NraSupRate As Double
        Public Txfit00NraNotOver() As Double
        Public Txfit00NraOver() As Double
        Public Txfit00NraTaxBase() As Double
        Public Txfit00NraTaxPct() As Object
        Public Txfit0020WHFlag As String
        Public Txfit002020SAdjust As Double
        Public Txfit002020MAdjust As Double
        Public Txfit0020WSMStat() As String
        Public Txfit0020WSNotOver() As Double
        Public Txfit0020WSOver() As Double
        Public Txfit0020WSTaxBase() As Double
        Public Txfit0020WSTaxPct() As Double
        Public Txfit0020WSWageExcd() As Double
        Public Txfit0020WCMStat() As String
        Public Txfit0020WCNotOver() As Double
        Public Txfit0020WCOver() As Double
        Public Txfit0020WCTaxBase() As Double
        Public Txfit0020WCTaxPct() As Double
        Public Txfit0020WCWageExcd() As Double
        Public Txfit00AuditDate As Date
        Public Txfit00AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXFIT00
            Return CType(_layout.Read(recordString), TXFIT00)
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

    Public Structure TXSDI05
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXSDI05),
            "Txsdi05EffDate:8 Txsdi05Comment:30 Txsdi05GrossMax:12.2 Txsdi05Rate:10.6 " &
            "Txsdi05AuditDate:8 Txsdi05AuditId:4")

        Public Txsdi05EffDate As Date
        Public Txsdi05Comment As String
        Public Txsdi05GrossMax As Double
        Public Txsdi05Rate As Double
        Public Txsdi05AuditDate As Date
        Public Txsdi05AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSDI05
            Return CType(_layout.Read(recordString), TXSDI05)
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

    Public Structure TXSIT03
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXSIT03),
            "Txsit03EffDate:8 Txsit03Comment:30 Txsit03RtSize:2 Txsit03Rate:10.6*11 " &
            "Txsit03AuditDate:8 Txsit03AuditId:4")

        Public Txsit03EffDate As Date
        Public Txsit03Comment As String
        Public Txsit03RtSize As Integer
        Public Txsit03Rate() As Double
        Public Txsit03AuditDate As Date
        Public Txsit03AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT03
            Return CType(_layout.Read(recordString), TXSIT03)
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

    Public Class TXSIT05
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXSIT05),
            "Txsit05EffDate:8 Txsit05Comment:30 Txsit05LowIncS:12.2 Txsit05LowIncM1:12.2 " &
            "Txsit05LowIncM2:12.2 Txsit05LowIncH:12.2 Txsit05StdDedS:12.2 Txsit05StdDedM1:12.2 " &
            "Txsit05StdDedM2:12.2 Txsit05StdDedH:12.2 Txsit05EstDed:12.2 Txsit05TaxCredit:12.2 " &
            "Txsit05SupRate:10.6 Txsit05MStat:1*30 Txsit05NotOver:12.2*30 Txsit05Over:12.2*30 " &
            "Txsit05TaxBase:12.2*30 Txsit05TaxPct:10.6*30 Txsit05AuditDate:8 Txsit05AuditId:4")

        Public Txsit05EffDate As Date
        Public Txsit05Comment As String
        Public Txsit05LowIncS As Double
        Public Txsit05LowIncM1 As Double
        Public Txsit05LowIncM2 As Double
        Public Txsit05LowIncH As Double
        Public Txsit05StdDedS As Double
        Public Txsit05StdDedM1 As Double
        Public Txsit05StdDedM2 As Double
        Public Txsit05StdDedH As Double
        Public Txsit05EstDed As Double
        Public Txsit05TaxCredit As Double
        Public Txsit05SupRate As Double
        Public Txsit05MStat() As String
        Public Txsit05NotOver() As Double
        Public Txsit05Over() As Double
        Public Txsit05TaxBase() As Double
        Public Txsit05TaxPct() As Double
        Public Txsit05AuditDate As Date
        Public Txsit05AuditId As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT05
            Return Read(Of TXSIT05)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure TXSIT45
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXSIT45),
            "Txsit45EffDate:8 Txsit45Comment:30 Txsit45WhSingle:12.2 Txsit45WhMarried:12.2 " &
            "Txsit45SupRate:10.6 Txsit45MStat:1*30 Txsit45NotOver:12.2*30 Txsit45Over:12.2*30 " &
            "Txsit45TaxBase:12.2*30 Txsit45TaxPct:10.6*30 Txsit4505SegValid:2 Txsit4505SWh:12.2 " &
            "Txsit4505SWhBase:12.2 Txsit4505SBaseTax:12.4 Txsit4505SCrWageBase:12.2 " &
            "Txsit4505SCrFactor:10.6 Txsit4505MWh:12.2 Txsit4505MWhBase:12.2 Txsit4505MBaseTax:12.4 " &
            "Txsit4505MCrWageBase:12.2 Txsit4505MCrFactor:10.6 Txsit45AuditDate:8 Txsit45AuditId:4")

        Public Txsit45EffDate As Date
        Public Txsit45Comment As String
        Public Txsit45WhSingle As Double
        Public Txsit45WhMarried As Double
        Public Txsit45SupRate As Double
        Public Txsit45MStat() As String
        Public Txsit45NotOver() As Double
        Public Txsit45Over() As Double
        Public Txsit45TaxBase() As Double
        Public Txsit45TaxPct() As Double
        Public Txsit4505SegValid As String
        Public Txsit4505SWh As Double
        Public Txsit4505SWhBase As Double
        Public Txsit4505SBaseTax As Double
        Public Txsit4505SCrWageBase As Double
        Public Txsit4505SCrFactor As Double
        Public Txsit4505MWh As Double
        Public Txsit4505MWhBase As Double
        Public Txsit4505MBaseTax As Double
        Public Txsit4505MCrWageBase As Double
        Public Txsit4505MCrFactor As Double
        Public Txsit45AuditDate As Date
        Public Txsit45AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSIT45
            Return CType(_layout.Read(recordString), TXSIT45)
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

    Public Structure TXSUI05
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXSUI05),
            "Txsui05EffDate:8 Txsui05Comment:30 Txsui05GrossMax:12.2 Txsui05Rate:10.6 " &
            "Txsui05AuditDate:8 Txsui05AuditId:4")

        Public Txsui05EffDate As Date
        Public Txsui05Comment As String
        Public Txsui05GrossMax As Double
        Public Txsui05Rate As Double
        Public Txsui05AuditDate As Date
        Public Txsui05AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXSUI05
            Return CType(_layout.Read(recordString), TXSUI05)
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

    Public Structure TXUTRET
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXUTRET),
            "TxutretEffDate:8 TxutretComment:30 TxutretRateTableValid:2 TxutretCeRate:10.6 " &
            "TxutretCrRate:10.6 TxutretNeRate:10.6 TxutretNrRate:10.6 TxutretNr401kRate:10.6 " &
            "TxutretXRs:2*11 TxutretXSded:4*11 TxutretXEeRate:10.6*11 TxutretXEeTs:1*11 " &
            "TxutretXBoRate:10.6*11 TxutretXErRate:10.6*11 TxutretX401kRate:10.6*11 " &
            "TxutretX457Rate:10.6*11 TxutretXOthRate:10.6*11 TxutretXFund:4*11 TxutretXUsrsType:1*11 " &
            "TxutretAuditDate:8 TxutretAuditId:4")

        Public TxutretEffDate As Date
        Public TxutretComment As String
        Public TxutretRateTableValid As String
        Public TxutretCeRate As Double
        Public TxutretCrRate As Double
        Public TxutretNeRate As Double
        Public TxutretNrRate As Double
        Public TxutretNr401kRate As Double
        Public TxutretXRs() As String
        Public TxutretXSded() As String
        Public TxutretXEeRate() As Double
        Public TxutretXEeTs() As String
        Public TxutretXBoRate() As Double
        Public TxutretXErRate() As Double
        Public TxutretX401kRate() As Double
        Public TxutretX457Rate() As Double
        Public TxutretXOthRate() As Double
        Public TxutretXFund() As String
        Public TxutretXUsrsType() As String
        Public TxutretAuditDate As Date
        Public TxutretAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXUTRET
            Return CType(_layout.Read(recordString), TXUTRET)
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

    Public Structure TXWCMP
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(TXWCMP),
            "TxwcmpEffDate:8 TxwcmpComment:30 TxwcmpRate:10.6*6 TxwcmpMaxAmt:12.2*6 TxwcmpCapFlag:1*6 " &
            "TxwcmpAuditDate:8 TxwcmpAuditId:4")

        Public TxwcmpEffDate As Date
        Public TxwcmpComment As String
        Public TxwcmpRate() As Double
        Public TxwcmpMaxAmt() As Double
        Public TxwcmpCapFlag() As String
        Public TxwcmpAuditDate As Date
        Public TxwcmpAuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As TXWCMP
            Return CType(_layout.Read(recordString), TXWCMP)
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
