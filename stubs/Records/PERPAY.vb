' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.PERPAY

    Public Structure BENEFIT_CTL
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(BENEFIT_CTL),
            "Key:2 Bcname:8*12 DiSig:1*101 DiSig1:1*101 AuditDate:8 AuditId:4 AuditTime:8")

        Public Key As String
        Public Bcname() As String
        Public DiSig() As String
        Public DiSig1() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As BENEFIT_CTL
            Return CType(_layout.Read(recordString), BENEFIT_CTL)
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

    Public Class DISTRICT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(DISTRICT),
            "No:2 Name:30 Addr1:30 Addr2:30 City:18 State:2 Zip:10 SuiId:8 SitId:14 FicaId:14 " &
            "WorkCompRate:6.4 StrsOption:1 PersOption:1 StrsPercent:6.4 PersPercent:6.4 AuditDate:8 " &
            "AuditId:4 AuditTime:8")

        Public No As String
        Public Name As String
        Public Addr1 As String
        Public Addr2 As String
        Public City As String
        Public State As String
        Public Zip As String
        Public SuiId As String
        Public SitId As String
        Public FicaId As String
        Public WorkCompRate As Double
        Public StrsOption As String
        Public PersOption As String
        Public StrsPercent As Double
        Public PersPercent As Double
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As DISTRICT
            Return Read(Of DISTRICT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure LOCATION
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(LOCATION),
            "DiNo:2 No:4 Name:30 NameAbbr:8 Street:30 City:18 State:2 ZipCode:10 AreaCode:3 PhoneNo:7 " &
            "PhoneExt:6 Contact:20 UseFlag:1 Filler:1 LastAllowableUseDate:8 AuditDate:8 AuditId:4 " &
            "AuditTime:8")

        Public DiNo As String
        Public No As String
        Public Name As String
        Public NameAbbr As String
        Public Street As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public AreaCode As Integer
        Public PhoneNo As Integer
        Public PhoneExt As String
        Public Contact As String
        Public UseFlag As String
        Public Filler As String
        Public LastAllowableUseDate As Date
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As LOCATION
            Return CType(_layout.Read(recordString), LOCATION)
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

    Public Structure M_ABT_AC_RULES
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ABT_AC_RULES),
            "AcrDiNo:2 AcrLvg:4 AcrSy:4 AcrCalcFte:2*11 AcrFteCode:2*11 AcrRate:10.4*11 " &
            "AcrMax:10.4*11 AcrCarryover:10.4*11 AcrProbVal:10.4*11 AcrResVal:10.4*11 AcrResRule:2*11 " &
            "AcrOverflow:2*11 AcrRollCode:2*11 AcrWorkCal:4*11 AcrWorkDay:2*21 AcrMoInd:1*121 " &
            "AcrAuditDate:8 AcrAuditId:4 AcrAuditTime:8")

        Public AcrDiNo As String
        Public AcrLvg As String
        Public AcrSy As String
        Public AcrCalcFte() As String
        Public AcrFteCode() As String
        Public AcrRate() As Double
        Public AcrMax() As Double
        Public AcrCarryover() As Double
        Public AcrProbVal() As Double
        Public AcrResVal() As Double
        Public AcrResRule() As String
        Public AcrOverflow() As String
        Public AcrRollCode() As String
        Public AcrWorkCal() As String
        Public AcrWorkDay() As Integer
        Public AcrMoInd() As String
        Public AcrAuditDate As Date
        Public AcrAuditId As String
        Public AcrAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_AC_RULES
            Return CType(_layout.Read(recordString), M_ABT_AC_RULES)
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

    Public Structure M_ABT_AC_SCHED
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ABT_AC_SCHED),
            "AcsDiNo:2 AcsCode:2 AcsName:30 AcsAbbrName:8 AcsRollCode:2 AcsLvgrp:4*21 " &
            "AcsMonthInd:1*13 AcsAuditDate:8 AcsAuditId:4 AcsAuditTime:8")

        Public AcsDiNo As String
        Public AcsCode As String
        Public AcsName As String
        Public AcsAbbrName As String
        Public AcsRollCode As String
        Public AcsLvgrp() As String
        Public AcsMonthInd() As String
        Public AcsAuditDate As Date
        Public AcsAuditId As String
        Public AcsAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_AC_SCHED
            Return CType(_layout.Read(recordString), M_ABT_AC_SCHED)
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
        Inherits TELTANORSystem.Databases.MasterfileRecord

        ' Read from the leave-group (LG, a simple file) record the server gives: its key, name, abbreviation and audit
        ' block first, then the leave-group fields in its additional data.
        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ABT_LV_GROUP),
            "LvgKey:30 LvgName:30 LvgNameAbbr:8 LvgAudit:16 " &
            "LvgHrsDysFlag:1 LvgHrsPerDay:5.2 LvgBucketName:20*11 LvgSyCode:4*12 LvgSyFrom:2*12 " &
            "LvgSyTo:2*12")

        Private LvgKey As String
        Private LvgName As String
        Private LvgNameAbbr As String
        Private LvgAudit As String
        Public LvgHrsDysFlag As String
        Public LvgHrsPerDay As Double
        Public LvgBucketName() As String
        Public LvgSyCode() As String
        Public LvgSyFrom() As Integer
        Public LvgSyTo() As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_LV_GROUP
            Return Read(Of M_ABT_LV_GROUP)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_ABT_ROLL_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ABT_ROLL_CODE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_ROLL_CODE
            Return Read(Of M_ABT_ROLL_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_BARG_UNIT
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_BARG_UNIT),
            "Dist:2 Code:2 Name:30 NameAbbr:8 AuditDate:8 AuditId:4 AuditTime:8")

        Public Dist As String
        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BARG_UNIT
            Return CType(_layout.Read(recordString), M_BARG_UNIT)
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

    Public Class M_BONUS_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_BONUS_CODE),
            "MbcDiNo:2 MbcYrNo:2 MbcCode:6 MbcName:30")

        Private MbcDiNo As String
        Private MbcYrNo As String
        Public MbcCode As String
        Public MbcName As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BONUS_CODE
            Return Read(Of M_BONUS_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_CONTRACT_TYPE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_CONTRACT_TYPE),
            "Dist:2 Code:2 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_CONTRACT_TYPE
            Return Read(Of M_CONTRACT_TYPE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_COUNTRY_STATE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_COUNTRY_STATE),
            "Code:2 Kind:2 Name:30")

        Public Code As String
        Public Kind As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_COUNTRY_STATE
            Return Read(Of M_COUNTRY_STATE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_CREDENTIAL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_CREDENTIAL),
            "Code:8 Name:30 NameAbbr:8 Kind:2 Level:2 Subject:4*19")

        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public Kind As String
        Public Level As String
        Public Subject() As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_CREDENTIAL
            Return Read(Of M_CREDENTIAL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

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

    Public Structure M_DED_SCHEDULE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_DED_SCHEDULE),
            "MdsDiNo:2 MdsYrNo:2 MdsDedSched:2 MdsSeqNo:2 MdsDedSchedDesc:30 MdsClass:1 " &
            "MdsPayroll:2*14 MdsPayrollFlag:1*14 MdsEmpeFactor:9.4*14 MdsEmprFactor:9.4*14 " &
            "MdsUserField:1*14 MdsEmpeFlag1:1 MdsEmpeFlag2:1 MdsEmpeFlag3:1 MdsEmpeFlag4:1 " &
            "MdsEmpeFlag5:1 MdsEmpeFlag6:1 MdsEmpeFlag7:1 MdsEmpeFlag8:1 MdsEmpeFlag9:1 " &
            "MdsEmpeFlag10:1 MdsEmpeFlag11:1 MdsEmpeFlag12:1 MdsEmpeFlag13:1 MdsEmprFlag1:1 " &
            "MdsEmprFlag2:1 MdsEmprFlag3:1 MdsEmprFlag4:1 MdsEmprFlag5:1 MdsEmprFlag6:1 " &
            "MdsEmprFlag7:1 MdsEmprFlag8:1 MdsEmprFlag9:1 MdsEmprFlag10:1 MdsEmprFlag11:1 " &
            "MdsEmprFlag12:1 MdsEmprFlag13:1 MdsAuditDate:8 MdsAuditId:4 MdsAuditTime:8")

        Public MdsDiNo As String
        Public MdsYrNo As String
        Public MdsDedSched As String
        Public MdsSeqNo As String
        Public MdsDedSchedDesc As String
        Public MdsClass As String
        Public MdsPayroll() As String
        Public MdsPayrollFlag() As String
        Public MdsEmpeFactor() As Double
        Public MdsEmprFactor() As Double
        Public MdsUserField() As String
        Public MdsEmpeFlag1 As String
        Public MdsEmpeFlag2 As String
        Public MdsEmpeFlag3 As String
        Public MdsEmpeFlag4 As String
        Public MdsEmpeFlag5 As String
        Public MdsEmpeFlag6 As String
        Public MdsEmpeFlag7 As String
        Public MdsEmpeFlag8 As String
        Public MdsEmpeFlag9 As String
        Public MdsEmpeFlag10 As String
        Public MdsEmpeFlag11 As String
        Public MdsEmpeFlag12 As String
        Public MdsEmpeFlag13 As String
        Public MdsEmprFlag1 As String
        Public MdsEmprFlag2 As String
        Public MdsEmprFlag3 As String
        Public MdsEmprFlag4 As String
        Public MdsEmprFlag5 As String
        Public MdsEmprFlag6 As String
        Public MdsEmprFlag7 As String
        Public MdsEmprFlag8 As String
        Public MdsEmprFlag9 As String
        Public MdsEmprFlag10 As String
        Public MdsEmprFlag11 As String
        Public MdsEmprFlag12 As String
        Public MdsEmprFlag13 As String
        Public MdsAuditDate As Date
        Public MdsAuditId As String
        Public MdsAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_DED_SCHEDULE
            Return CType(_layout.Read(recordString), M_DED_SCHEDULE)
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

    Public Class M_DEGREE_TYPE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_DEGREE_TYPE),
            "Dist:2 Code:2 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_DEGREE_TYPE
            Return Read(Of M_DEGREE_TYPE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_DICTIONARY
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_DICTIONARY),
            "MdcFieldName:16 MdcName:30 MdcDataSet:16 MdcDataSetType:30 MdcItemName:30 MdcItemType:30 " &
            "MdcItemLen:4 MdcNumDecPlaces:1 MdcSubItemStart:3 MdcSubItemNumChars:2 MdcEditType:2 " &
            "MdcRetrievalTime:2 MdcAuditDate:8 MdcAuditId:4 MdcAuditTime:8")

        Public MdcFieldName As String
        Public MdcName As String
        Public MdcDataSet As String
        Public MdcDataSetType As String
        Public MdcItemName As String
        Public MdcItemType As String
        Public MdcItemLen As Integer
        Public MdcNumDecPlaces As Integer
        Public MdcSubItemStart As Integer
        Public MdcSubItemNumChars As Integer
        Public MdcEditType As String
        Public MdcRetrievalTime As String
        Public MdcAuditDate As Date
        Public MdcAuditId As String
        Public MdcAuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_DICTIONARY
            Return Read(Of M_DICTIONARY)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_EXP_TYPE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_EXP_TYPE),
            "Dist:3 Code:2 Name:30")

        Private Dist As String
        Public Code As String
        Public Name As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_EXP_TYPE
            Return CType(_layout.Read(recordString), M_EXP_TYPE)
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

    Public Structure M_FTE_TABLE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_FTE_TABLE),
            "FteDiNo:2 FteCode:2 FteFromPer:9.4*21 FteToPer:9.4*21 FteAllowed:9.4*21 FteAuditDate:8 " &
            "FteAuditId:4 FteAuditTime:8")

        Public FteDiNo As String
        Public FteCode As String
        Public FteFromPer() As Double
        Public FteToPer() As Double
        Public FteAllowed() As Double
        Public FteAuditDate As Date
        Public FteAuditId As String
        Public FteAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_FTE_TABLE
            Return CType(_layout.Read(recordString), M_FTE_TABLE)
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

    Public Structure M_HOSPITAL
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_HOSPITAL),
            "Code:4 Name:30 NameAbbr:8 Kind:2 Street:30 City:18 State:2 ZipCode:10 ContactPerson:20 " &
            "AdAreaCode:3 AdPhoneNo:7 CtAreaCode:3 CtPhoneNo:7 EmAreaCode:3 EmPhoneNo:7 Comment:30 " &
            "AuditDate:8 AuditId:4 AuditTime:8")

        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public Kind As String
        Public Street As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public ContactPerson As String
        Public AdAreaCode As Integer
        Public AdPhoneNo As Integer
        Public CtAreaCode As Integer
        Public CtPhoneNo As Integer
        Public EmAreaCode As Integer
        Public EmPhoneNo As Integer
        Public Comment As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_HOSPITAL
            Return CType(_layout.Read(recordString), M_HOSPITAL)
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

    Public Structure M_JOB_CAT
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_JOB_CAT),
            "Dist:2 Code:4 Name:30")

        Private Dist As String
        Public Code As String
        Public Name As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_JOB_CAT
            Return CType(_layout.Read(recordString), M_JOB_CAT)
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

    Public Structure M_JOB_CODE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_JOB_CODE),
            "Dist:2 Code:6 Name:30 NameAbbr:8 Category:4 Eeo1:6 Eeo2:6 ReqCr:1*4 ReqCredential:8*4 " &
            "ReqDt:1*4 ReqDegree:2*4 ReqPg:1*4 ReqProgGrad:4*4 ReqSu:1*7 ReqSubject:4*7 ReqSk:1*4 " &
            "ReqSkill:4*4 ReqTs:1*7 ReqTest:4*7 ReqTestScore:4*7 ReqEx:1*4 ReqExperience:2*4 " &
            "ReqExpYears:2*4 ReqRf:1 ReqRfu:10 AuditDate:8 AuditId:4 AuditTime:8")

        Public Dist As String
        Public Code As Integer
        Public Name As String
        Public NameAbbr As String
        Public Category As Integer
        Public Eeo1 As String
        Public Eeo2 As String
        Public ReqCr() As String
        Public ReqCredential() As String
        Public ReqDt() As String
        Public ReqDegree() As String
        Public ReqPg() As String
        Public ReqProgGrad() As Integer
        Public ReqSu() As String
        Public ReqSubject() As Integer
        Public ReqSk() As String
        Public ReqSkill() As String
        Public ReqTs() As String
        Public ReqTest() As String
        Public ReqTestScore() As Integer
        Public ReqEx() As String
        Public ReqExperience() As String
        Public ReqExpYears() As Integer
        Public ReqRf As String
        Public ReqRfu As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_JOB_CODE
            Return CType(_layout.Read(recordString), M_JOB_CODE)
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

    Public Class M_LOCATION_EXT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_LOCATION_EXT),
            "LoeDiNo:2 LoeLoNo:4 LoeOrgLevel:4*6")

        Public LoeDiNo As String
        Public LoeLoNo As String
        Public LoeOrgLevel() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_LOCATION_EXT
            Return Read(Of M_LOCATION_EXT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_ORG_LEVEL
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_ORG_LEVEL),
            "MolDiNo:2 MolOrgLevels:20 MolName:30 MolAbbr:8 MolAuditDate:8 MolAuditId:4 " &
            "MolAuditTime:8")

        Public MolDiNo As String
        Public MolOrgLevels As String
        Public MolName As String
        Public MolAbbr As String
        Public MolAuditDate As Date
        Public MolAuditId As String
        Public MolAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ORG_LEVEL
            Return CType(_layout.Read(recordString), M_ORG_LEVEL)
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

    Public Class M_PAF_CATEGORIES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAF_CATEGORIES),
            "DiNo:2 Code:2 Name:30 NameAbbr:8 PrintPresetDataFlag:1 DistrList:1*7 AuditDate:8 " &
            "AuditId:4 AuditTime:8")

        Public DiNo As String
        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public PrintPresetDataFlag As String
        Public DistrList() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAF_CATEGORIES
            Return Read(Of M_PAF_CATEGORIES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAF_CODES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAF_CODES),
            "DiNo:2 Code:4 Name:30 NameAbbr:8 PafCategory:2 BoardAgenda:2 PafTitle:24*6 FieldName:16*6 " &
            "AddDesc:50*3 AuditDate:8 AuditId:4 AuditTime:8")

        Public DiNo As String
        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public PafCategory As String
        Public BoardAgenda As String
        Public PafTitle() As String
        Public FieldName() As String
        Public AddDesc() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAF_CODES
            Return Read(Of M_PAF_CODES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAY_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAY_CODE),
            "Code:2 Name:30")

        Private Code As String
        Private Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_CODE
            Return Read(Of M_PAY_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_PAY_NAME
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAY_NAME),
            "Yr:2 SeqNo:2 Paynam:6 CancelApd:1 IgnoreSpecialTax:1 PrintLeave:1 User1:1 User3:2 " &
            "Ps:6*11 Pc:2*101 AuditDate:8 AuditId:4 AuditTime:8")

        Public Yr As String
        Public SeqNo As String
        Public Paynam As String
        Public CancelApd As String
        Public IgnoreSpecialTax As String
        Public PrintLeave As String
        Public User1 As String
        Public User3 As String
        Public Ps() As String
        Public Pc() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        ''' <summary>The schedules (Ps) keep their padding, as the schedule lists they are picked from hold them.</summary>
        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_NAME
            Dim record As M_PAY_NAME = CType(_layout.Read(recordString), M_PAY_NAME)
            record.Ps = record.Ps.Select(Function(p) If(p = "", p, p.PadRight(6))).ToArray()
            Return record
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

    Public Structure M_PAY_TYPE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PAY_TYPE),
            "Code:4 Name:30 NameAbbr:8 Kind:2 AuditDate:8 AuditId:4")

        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public Kind As String
        Public AuditDate As Date
        Public AuditId As String

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_TYPE
            Return CType(_layout.Read(recordString), M_PAY_TYPE)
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

    Public Structure M_PC_BONUS_CODE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PC_BONUS_CODE),
            "MpbDiNo:2 MpbYrNo:2 MpbCode:6 MpbName:30 MpbAbbr:8 MpbType:2 MpbDPFlag:1 MpbClassFlag:1 " &
            "MpbPayrollLoadFlag:1 MpbLoadPayType:4 MpbDefPayBonusCode:6 MpbInclInHistFlag:1 MpbRule:2 " &
            "MpbProrateFlag:1 MpbUseFteFlag:1 MpbFlagsRfu:6 MpbLevel:4*21 MpbAmount:12.2*21 " &
            "MpbLevelBonusCode:6*21 MpbAuditDate:8 MpbAuditId:4 MpbAuditTime:8")

        Public MpbDiNo As String
        Public MpbYrNo As String
        Public MpbCode As String
        Public MpbName As String
        Public MpbAbbr As String
        Public MpbType As String
        Public MpbDPFlag As String
        Public MpbClassFlag As String
        Public MpbPayrollLoadFlag As String
        Public MpbLoadPayType As String
        Public MpbDefPayBonusCode As String
        Public MpbInclInHistFlag As String
        Public MpbRule As String
        Public MpbProrateFlag As String
        Public MpbUseFteFlag As String
        Public MpbFlagsRfu As String
        Public MpbLevel() As String
        Public MpbAmount() As Double
        Public MpbLevelBonusCode() As String
        Public MpbAuditDate As Date
        Public MpbAuditId As String
        Public MpbAuditTime As Integer

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            MpbDiNo = ""
            MpbYrNo = ""
            MpbCode = ""
            MpbName = ""
            MpbAbbr = ""
            MpbType = ""
            MpbDPFlag = ""
            MpbClassFlag = ""
            MpbPayrollLoadFlag = ""
            MpbLoadPayType = ""
            MpbDefPayBonusCode = ""
            MpbInclInHistFlag = ""
            MpbRule = ""
            MpbProrateFlag = ""
            MpbUseFteFlag = ""
            MpbFlagsRfu = ""
            MpbAuditId = ""
            MpbLevel = Enumerable.Repeat("", 21).ToArray()
            ReDim MpbAmount(20)
            MpbLevelBonusCode = Enumerable.Repeat("", 21).ToArray()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PC_BONUS_CODE
            Return CType(_layout.Read(recordString), M_PC_BONUS_CODE)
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

    Public Structure M_PN_DEF_PAY
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PN_DEF_PAY),
            "Yr:2 SeqNo:2 Paynam:6 Ps:6*11 YrNo:2*11 PcNo:2*101")

        Public Yr As String
        Public SeqNo As String
        Public Paynam As String
        Public Ps() As String
        Public YrNo() As String
        Public PcNo() As String

        ''' <summary>The schedules (Ps) keep their padding, as the schedule lists they are picked from hold them.</summary>
        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PN_DEF_PAY
            Dim record As M_PN_DEF_PAY = CType(_layout.Read(recordString), M_PN_DEF_PAY)
            record.Ps = record.Ps.Select(Function(p) If(p = "", p, p.PadRight(6))).ToArray()
            Return record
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

    Public Class M_PROGRAM_GRAD
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_PROGRAM_GRAD),
            "Dist:2 Code:4 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PROGRAM_GRAD
            Return Read(Of M_PROGRAM_GRAD)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_SEN_CLASS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_SEN_CLASS),
            "Dist:2 Code:2 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_SEN_CLASS
            Return Read(Of M_SEN_CLASS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_SKILL_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_SKILL_CODE),
            "Dist:2 Code:4 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_SKILL_CODE
            Return Read(Of M_SKILL_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure M_STA_DEDUCTIONS
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_STA_DEDUCTIONS),
            "MsdSeqNo:4 MsdStaDedCode:4*11 MsdStaDedName:16*11 MsdStaDedRefNo:4*11 MsdAuditDate:8 " &
            "MsdAuditId:4 MsdAuditTime:8")

        Public MsdSeqNo As String
        Public MsdStaDedCode() As String
        Public MsdStaDedName() As String
        Public MsdStaDedRefNo() As Integer
        Public MsdAuditDate As Date
        Public MsdAuditId As String
        Public MsdAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_STA_DEDUCTIONS
            Return CType(_layout.Read(recordString), M_STA_DEDUCTIONS)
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

    Public Structure M_STA_DED_PROFLE
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_STA_DED_PROFLE),
            "MspDiNo:2 MspProfile:6 MspSeqNo:2 MspName:30 MspProfileUse:1 MspStaDedCode:4*11 " &
            "MspOption:1*11 MspCycle:1*11 MspRate:10.4*11 MspAuditDate:8 MspAuditId:4 MspAuditTime:8")

        Public MspDiNo As String
        Public MspProfile As String
        Public MspSeqNo As String
        Public MspName As String
        Public MspProfileUse As String
        Public MspStaDedCode() As String
        Public MspOption() As String
        Public MspCycle() As String
        Public MspRate() As Double
        Public MspAuditDate As Date
        Public MspAuditId As String
        Public MspAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_STA_DED_PROFLE
            Return CType(_layout.Read(recordString), M_STA_DED_PROFLE)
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

    Public Class M_SUBJECT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_SUBJECT),
            "Dist:2 Code:4 Name:30")

        Public Dist As String
        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_SUBJECT
            Return Read(Of M_SUBJECT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class PROG_OPTION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(PROG_OPTION),
            "DiNo:2 Program:8 ParmData:42")

        Public DiNo As String
        Private Program As String
        Public ParmData As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As PROG_OPTION
            Return Read(Of PROG_OPTION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class RATE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(RATE),
            "DiNo:2 FyNo:2 RecType:2 SeqNo:2 Name1:30 BenType1:2 BenNo1:4 VdNo1:4 BaseAmt1:12.2 " &
            "LimitAmt1:12.2 LimitBig1:12.2 BigLimitOk1:2 PrjType1:1 ProjAmt1:12.2 Rfu1:4 Name2:30 " &
            "BenType2:2 BenNo2:4 VdNo2:4 BaseAmt2:12.2 LimitAmt2:12.2 LimitBig2:12.2 BigLimitOk2:2 " &
            "PrjType2:1 ProjAmt2:12.2 Rfu2:4 Name3:30 BenType3:2 BenNo3:4 VdNo3:4 BaseAmt3:12.2 " &
            "LimitAmt3:12.2 LimitBig3:12.2 BigLimitOk3:2 PrjType3:1 ProjAmt3:12.2 Rfu3:4 Name4:30 " &
            "BenType4:2 BenNo4:4 VdNo4:4 BaseAmt4:12.2 LimitAmt4:12.2 LimitBig4:12.2 BigLimitOk4:2 " &
            "PrjType4:1 ProjAmt4:12.2 Rfu4:4 AuditDate:8 AuditId:4 AuditTime:8")

        Public DiNo As String
        Public FyNo As String
        Public RecType As String
        Public SeqNo As Integer
        Public Name1 As String
        Public BenType1 As String
        Public BenNo1 As Integer
        Public VdNo1 As Integer
        Public BaseAmt1 As Double
        Public LimitAmt1 As Double
        Public LimitBig1 As Double
        Public BigLimitOk1 As String
        Public PrjType1 As String
        Public ProjAmt1 As Double
        Public Rfu1 As String
        Public Name2 As String
        Public BenType2 As String
        Public BenNo2 As Integer
        Public VdNo2 As Integer
        Public BaseAmt2 As Double
        Public LimitAmt2 As Double
        Public LimitBig2 As Double
        Public BigLimitOk2 As String
        Public PrjType2 As String
        Public ProjAmt2 As Double
        Public Rfu2 As String
        Public Name3 As String
        Public BenType3 As String
        Public BenNo3 As Integer
        Public VdNo3 As Integer
        Public BaseAmt3 As Double
        Public LimitAmt3 As Double
        Public LimitBig3 As Double
        Public BigLimitOk3 As String
        Public PrjType3 As String
        Public ProjAmt3 As Double
        Public Rfu3 As String
        Public Name4 As String
        Public BenType4 As String
        Public BenNo4 As Integer
        Public VdNo4 As Integer
        Public BaseAmt4 As Double
        Public LimitAmt4 As Double
        Public LimitBig4 As Double
        Public BigLimitOk4 As String
        Public PrjType4 As String
        Public ProjAmt4 As Double
        Public Rfu4 As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As RATE
            Return Read(Of RATE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class RET_EDITS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(RET_EDITS),
            "Rs:2 Ac:2 Pc:2 Cc:2 Sd:4*8 AuditDate:8 AuditId:4 AuditTime:8")

        Public Rs As String
        Public Ac As String
        Public Pc As String
        Public Cc As String
        Public Sd() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As RET_EDITS
            Return Read(Of RET_EDITS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class VOL_DEDS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(VOL_DEDS),
            "No:4 Name:30 NameAbbr:8 Kind:2 Group:4 Ident:2 PaymentCycle:1 PaymentVdNo:4 PayName:30 " &
            "PayAddr1:30 PayAddr2:30 PayAddr3:30 PayCity:18 PayState:2 PayZip:10 AuditDate:8 " &
            "AuditId:4 AuditTime:8")

        Public No As String
        Public Name As String
        Public NameAbbr As String
        Public Kind As String
        Public Group As String
        Public Ident As String
        Public PaymentCycle As String
        Public PaymentVdNo As String
        Public PayName As String
        Public PayAddr1 As String
        Public PayAddr2 As String
        Public PayAddr3 As String
        Public PayCity As String
        Public PayState As String
        Public PayZip As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As VOL_DEDS
            Return Read(Of VOL_DEDS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
