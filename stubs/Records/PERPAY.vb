' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.PERPAY

    Public Class BENEFIT_CTL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(BENEFIT_CTL),
            "AuditDate:8 AuditId:10 AuditTime:6 Bcname:30*10 DiSig:10*10 DiSig1:10*10 Key:10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Bcname() As String
        Public DiSig() As String
        Public DiSig1() As String
        Public Key As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As BENEFIT_CTL
            Return Read(Of BENEFIT_CTL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class DISTRICT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(DISTRICT),
            "Addr1:10 Addr2:10 AuditDate:8 AuditId:10 AuditTime:6 City:10 FicaId:10 Name:30 No:2 " &
            "PersOption:10 PersPercent:11.2 SitId:10 State:10 StrsOption:10 StrsPercent:11.2 SuiId:10 " &
            "WorkCompRate:10 Zip:10")

        Public Addr1 As String
        Public Addr2 As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public City As String
        Public FicaId As String
        Public Name As String
        Public No As String
        Public PersOption As String
        Public PersPercent As Double
        Public SitId As String
        Public State As String
        Public StrsOption As String
        Public StrsPercent As Double
        Public SuiId As String
        Public WorkCompRate As String
        Public Zip As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As DISTRICT
            Return Read(Of DISTRICT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class LOCATION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(LOCATION),
            "AreaCode:6 AuditDate:8 AuditId:10 AuditTime:6 City:10 Contact:10 DiNo:2 Filler:10 " &
            "LastAllowableUseDate:8 Name:30 NameAbbr:8 No:2 PhoneExt:10 PhoneNo:6 State:10 Street:10 " &
            "UseFlag:1 ZipCode:4")

        Public AreaCode As Integer
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public City As String
        Public Contact As String
        Public DiNo As String
        Public Filler As String
        Public LastAllowableUseDate As Date
        Public Name As String
        Public NameAbbr As String
        Public No As String
        Public PhoneExt As String
        Public PhoneNo As Integer
        Public State As String
        Public Street As String
        Public UseFlag As String
        Public ZipCode As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As LOCATION
            Return Read(Of LOCATION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_ABT_AC_RULES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ABT_AC_RULES),
            "AcrAuditDate:8 AcrAuditId:10 AcrAuditTime:6 AcrCalcFte:10*10 AcrCarryover:11.2*10 " &
            "AcrDiNo:2 AcrFteCode:4*10 AcrLvg:10 AcrMax:11.2*10 AcrMoInd:10*10 AcrOverflow:10*10 " &
            "AcrProbVal:11.2*10 AcrRate:11.2*10 AcrResRule:10*10 AcrResVal:11.2*10 AcrRollCode:4*10 " &
            "AcrSy:10 AcrWorkCal:10*10 AcrWorkDay:6*10")

        Public AcrAuditDate As Date
        Public AcrAuditId As String
        Public AcrAuditTime As Integer
        Public AcrCalcFte() As String
        Public AcrCarryover() As Double
        Public AcrDiNo As String
        Public AcrFteCode() As String
        Public AcrLvg As String
        Public AcrMax() As Double
        Public AcrMoInd() As String
        Public AcrOverflow() As String
        Public AcrProbVal() As Double
        Public AcrRate() As Double
        Public AcrResRule() As String
        Public AcrResVal() As Double
        Public AcrRollCode() As String
        Public AcrSy As String
        Public AcrWorkCal() As String
        Public AcrWorkDay() As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_AC_RULES
            Return Read(Of M_ABT_AC_RULES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_ABT_AC_SCHED
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ABT_AC_SCHED),
            "AcsAbbrName:30 AcsAuditDate:8 AcsAuditId:10 AcsAuditTime:6 AcsCode:4 AcsLvgrp:10*10 " &
            "AcsMonthInd:10*10 AcsName:30 AcsRollCode:4")

        Public AcsAbbrName As String
        Public AcsAuditDate As Date
        Public AcsAuditId As String
        Public AcsAuditTime As Integer
        Public AcsCode As String
        Public AcsLvgrp() As String
        Public AcsMonthInd() As String
        Public AcsName As String
        Public AcsRollCode As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_AC_SCHED
            Return Read(Of M_ABT_AC_SCHED)(recordString)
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

    Public Class M_ABT_ROLL_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ABT_ROLL_CODE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ABT_ROLL_CODE
            Return Read(Of M_ABT_ROLL_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_BARG_UNIT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_BARG_UNIT),
            "AuditDate:8 AuditId:10 AuditTime:6 Code:4 Dist:2 Name:30 NameAbbr:8")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Code As String
        Public Dist As String
        Public Name As String
        Public NameAbbr As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_BARG_UNIT
            Return Read(Of M_BARG_UNIT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_BONUS_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_BONUS_CODE),
            "MbcCode:4 MbcName:30")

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_CONTRACT_TYPE),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_COUNTRY_STATE),
            "Code:4 Kind:1 Name:30")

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_CREDENTIAL),
            "Code:4 Kind:1 Level:10 Name:30 NameAbbr:8 Subject:6*10")

        Public Code As String
        Public Kind As String
        Public Level As String
        Public Name As String
        Public NameAbbr As String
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

    Public Class M_DED_SCHEDULE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_DED_SCHEDULE),
            "MdsAuditDate:8 MdsAuditId:10 MdsAuditTime:6 MdsClass:10 MdsDedSched:10 MdsDedSchedDesc:30 " &
            "MdsDiNo:2 MdsEmpeFactor:11.2*10 MdsEmpeFlag1:10 MdsEmpeFlag10:10 MdsEmpeFlag11:10 " &
            "MdsEmpeFlag12:10 MdsEmpeFlag13:10 MdsEmpeFlag2:10 MdsEmpeFlag3:10 MdsEmpeFlag4:10 " &
            "MdsEmpeFlag5:10 MdsEmpeFlag6:10 MdsEmpeFlag7:10 MdsEmpeFlag8:10 MdsEmpeFlag9:10 " &
            "MdsEmprFactor:11.2*10 MdsEmprFlag1:10 MdsEmprFlag10:10 MdsEmprFlag11:10 MdsEmprFlag12:10 " &
            "MdsEmprFlag13:10 MdsEmprFlag2:10 MdsEmprFlag3:10 MdsEmprFlag4:10 MdsEmprFlag5:10 " &
            "MdsEmprFlag6:10 MdsEmprFlag7:10 MdsEmprFlag8:10 MdsEmprFlag9:10 MdsPayroll:10*10 " &
            "MdsPayrollFlag:1*10 MdsSeqNo:10 MdsUserField:10*10 MdsYrNo:10")

        Public MdsAuditDate As Date
        Public MdsAuditId As String
        Public MdsAuditTime As Integer
        Public MdsClass As String
        Public MdsDedSched As String
        Public MdsDedSchedDesc As String
        Public MdsDiNo As String
        Public MdsEmpeFactor() As Double
        Public MdsEmpeFlag1 As String
        Public MdsEmpeFlag10 As String
        Public MdsEmpeFlag11 As String
        Public MdsEmpeFlag12 As String
        Public MdsEmpeFlag13 As String
        Public MdsEmpeFlag2 As String
        Public MdsEmpeFlag3 As String
        Public MdsEmpeFlag4 As String
        Public MdsEmpeFlag5 As String
        Public MdsEmpeFlag6 As String
        Public MdsEmpeFlag7 As String
        Public MdsEmpeFlag8 As String
        Public MdsEmpeFlag9 As String
        Public MdsEmprFactor() As Double
        Public MdsEmprFlag1 As String
        Public MdsEmprFlag10 As String
        Public MdsEmprFlag11 As String
        Public MdsEmprFlag12 As String
        Public MdsEmprFlag13 As String
        Public MdsEmprFlag2 As String
        Public MdsEmprFlag3 As String
        Public MdsEmprFlag4 As String
        Public MdsEmprFlag5 As String
        Public MdsEmprFlag6 As String
        Public MdsEmprFlag7 As String
        Public MdsEmprFlag8 As String
        Public MdsEmprFlag9 As String
        Public MdsPayroll() As String
        Public MdsPayrollFlag() As String
        Public MdsSeqNo As String
        Public MdsUserField() As String
        Public MdsYrNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_DED_SCHEDULE
            Return Read(Of M_DED_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_DEGREE_TYPE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_DEGREE_TYPE),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_DICTIONARY),
            "MdcAuditDate:8 MdcAuditId:10 MdcAuditTime:6 MdcDataSet:10 MdcDataSetType:1 MdcEditType:1 " &
            "MdcFieldName:30 MdcItemLen:6 MdcItemName:30 MdcItemType:1 MdcName:30 MdcNumDecPlaces:6 " &
            "MdcRetrievalTime:10 MdcSubItemNumChars:6 MdcSubItemStart:6")

        Public MdcAuditDate As Date
        Public MdcAuditId As String
        Public MdcAuditTime As Integer
        Public MdcDataSet As String
        Public MdcDataSetType As String
        Public MdcEditType As String
        Public MdcFieldName As String
        Public MdcItemLen As Integer
        Public MdcItemName As String
        Public MdcItemType As String
        Public MdcName As String
        Public MdcNumDecPlaces As Integer
        Public MdcRetrievalTime As String
        Public MdcSubItemNumChars As Integer
        Public MdcSubItemStart As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_DICTIONARY
            Return Read(Of M_DICTIONARY)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_EXP_TYPE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_EXP_TYPE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_EXP_TYPE
            Return Read(Of M_EXP_TYPE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_FTE_TABLE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_FTE_TABLE),
            "FteAllowed:6*10 FteAuditDate:8 FteAuditId:10 FteAuditTime:6 FteCode:4 FteDiNo:2 " &
            "FteFromPer:6*10 FteToPer:6*10")

        Public FteAllowed() As Integer
        Public FteAuditDate As Date
        Public FteAuditId As String
        Public FteAuditTime As Integer
        Public FteCode As String
        Public FteDiNo As String
        Public FteFromPer() As Integer
        Public FteToPer() As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_FTE_TABLE
            Return Read(Of M_FTE_TABLE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_HOSPITAL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_HOSPITAL),
            "AdAreaCode:6 AdPhoneNo:6 AuditDate:8 AuditId:10 AuditTime:6 City:10 Code:4 Comment:10 " &
            "ContactPerson:10 CtAreaCode:6 CtPhoneNo:6 EmAreaCode:6 EmPhoneNo:6 Kind:1 Name:30 " &
            "NameAbbr:8 State:10 Street:10 ZipCode:4")

        Public AdAreaCode As Integer
        Public AdPhoneNo As Integer
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public City As String
        Public Code As String
        Public Comment As String
        Public ContactPerson As String
        Public CtAreaCode As Integer
        Public CtPhoneNo As Integer
        Public EmAreaCode As Integer
        Public EmPhoneNo As Integer
        Public Kind As String
        Public Name As String
        Public NameAbbr As String
        Public State As String
        Public Street As String
        Public ZipCode As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_HOSPITAL
            Return Read(Of M_HOSPITAL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_JOB_CAT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_JOB_CAT),
            "Code:4 Name:30")

        Public Code As String
        Public Name As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_JOB_CAT
            Return Read(Of M_JOB_CAT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_JOB_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_JOB_CODE),
            "AuditDate:8 AuditId:10 AuditTime:6 Category:6 Code:6 Dist:2 Eeo1:10 Eeo2:10 Name:30 " &
            "NameAbbr:8 ReqCr:10*10 ReqCredential:10*10 ReqDegree:10*10 ReqDt:10*10 ReqEx:10*10 " &
            "ReqExperience:10*10 ReqExpYears:6*10 ReqPg:10*10 ReqProgGrad:6*10 ReqRf:10 ReqRfu:10 " &
            "ReqSk:10*10 ReqSkill:10*10 ReqSu:10*10 ReqSubject:6*10 ReqTest:10*10 ReqTestScore:10*10 " &
            "ReqTs:10*10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Category As Integer
        Public Code As Integer
        Public Dist As String
        Public Eeo1 As String
        Public Eeo2 As String
        Public Name As String
        Public NameAbbr As String
        Public ReqCr() As String
        Public ReqCredential() As String
        Public ReqDegree() As String
        Public ReqDt() As String
        Public ReqEx() As String
        Public ReqExperience() As String
        Public ReqExpYears() As Integer
        Public ReqPg() As String
        Public ReqProgGrad() As Integer
        Public ReqRf As String
        Public ReqRfu As String
        Public ReqSk() As String
        Public ReqSkill() As String
        Public ReqSu() As String
        Public ReqSubject() As Integer
        Public ReqTest() As String
        Public ReqTestScore() As String
        Public ReqTs() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_JOB_CODE
            Return Read(Of M_JOB_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_LOCATION_EXT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_LOCATION_EXT),
            "LoeDiNo:2 LoeLoNo:10 LoeOrgLevel:10*10")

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

    Public Class M_ORG_LEVEL
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_ORG_LEVEL),
            "MolAbbr:8 MolAuditDate:8 MolAuditId:10 MolAuditTime:6 MolDiNo:2 MolName:30 " &
            "MolOrgLevels:10*10")

        Public MolAbbr As String
        Public MolAuditDate As Date
        Public MolAuditId As String
        Public MolAuditTime As Integer
        Public MolDiNo As String
        Public MolName As String
        Public MolOrgLevels() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_ORG_LEVEL
            Return Read(Of M_ORG_LEVEL)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAF_CATEGORIES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAF_CATEGORIES),
            "AuditDate:8 AuditId:10 AuditTime:6 Code:4 DiNo:2 DistrList:10*10 Name:30 NameAbbr:8 " &
            "PrintPresetDataFlag:1")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Code As String
        Public DiNo As String
        Public DistrList() As String
        Public Name As String
        Public NameAbbr As String
        Public PrintPresetDataFlag As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAF_CODES),
            "AddDesc:30*10 AuditDate:8 AuditId:10 AuditTime:6 BoardAgenda:10 Code:4 FieldName:30*10 " &
            "Name:30 NameAbbr:8 PafCategory:10 PafTitle:10*10")

        Public AddDesc() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public BoardAgenda As String
        Public Code As String
        Public FieldName() As String
        Public Name As String
        Public NameAbbr As String
        Public PafCategory As String
        Public PafTitle() As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAY_CODE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_CODE
            Return Read(Of M_PAY_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAY_NAME
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAY_NAME),
            "AuditDate:8 AuditId:10 AuditTime:6 CancelApd:10 IgnoreSpecialTax:10 Paynam:10 Pc:10*10 " &
            "PrintLeave:10 Ps:10*10 SeqNo:10 User1:10 User3:10 Yr:10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public CancelApd As String
        Public IgnoreSpecialTax As String
        Public Paynam As String
        Public Pc() As String
        Public PrintLeave As String
        Public Ps() As String
        Public SeqNo As String
        Public User1 As String
        Public User3 As String
        Public Yr As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_NAME
            Return Read(Of M_PAY_NAME)(recordString)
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

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_SCHEDULE
            Return Read(Of M_PAY_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PAY_TYPE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PAY_TYPE),
            "AuditDate:8 AuditId:10 Code:4 Kind:1 Name:30 NameAbbr:8")

        Public AuditDate As Date
        Public AuditId As String
        Public Code As String
        Public Kind As String
        Public Name As String
        Public NameAbbr As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PAY_TYPE
            Return Read(Of M_PAY_TYPE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PC_BONUS_CODE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PC_BONUS_CODE),
            "MpbAbbr:8 MpbAmount:6*10 MpbAuditDate:8 MpbAuditId:10 MpbAuditTime:6 MpbClassFlag:1 " &
            "MpbCode:4 MpbDefPayBonusCode:4 MpbDiNo:2 MpbDPFlag:1 MpbFlagsRfu:10 MpbInclInHistFlag:1 " &
            "MpbLevel:10*10 MpbLevelBonusCode:4*10 MpbLoadPayType:1 MpbName:30 MpbPayrollLoadFlag:1 " &
            "MpbProrateFlag:1 MpbRule:10 MpbType:1 MpbUseFteFlag:1 MpbYrNo:10")

        Public MpbAbbr As String
        Public MpbAmount() As Integer
        Public MpbAuditDate As Date
        Public MpbAuditId As String
        Public MpbAuditTime As Integer
        Public MpbClassFlag As String
        Public MpbCode As String
        Public MpbDefPayBonusCode As String
        Public MpbDiNo As String
        Public MpbDPFlag As String
        Public MpbFlagsRfu As String
        Public MpbInclInHistFlag As String
        Public MpbLevel() As String
        Public MpbLevelBonusCode() As String
        Public MpbLoadPayType As String
        Public MpbName As String
        Public MpbPayrollLoadFlag As String
        Public MpbProrateFlag As String
        Public MpbRule As String
        Public MpbType As String
        Public MpbUseFteFlag As String
        Public MpbYrNo As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PC_BONUS_CODE
            Return Read(Of M_PC_BONUS_CODE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PN_DEF_PAY
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PN_DEF_PAY),
            "Paynam:10 PcNo:10*10 Ps:10*10 SeqNo:10 Yr:10 YrNo:10*10")

        Public Paynam As String
        Public PcNo() As String
        Public Ps() As String
        Public SeqNo As String
        Public Yr As String
        Public YrNo() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_PN_DEF_PAY
            Return Read(Of M_PN_DEF_PAY)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_PROGRAM_GRAD
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_PROGRAM_GRAD),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_SEN_CLASS),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_SKILL_CODE),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

    Public Class M_STA_DEDUCTIONS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_STA_DEDUCTIONS),
            "MsdAuditDate:8 MsdAuditId:10 MsdAuditTime:6 MsdSeqNo:10 MsdStaDedCode:4*10 " &
            "MsdStaDedName:30*10 MsdStaDedRefNo:6*10")

        Public MsdAuditDate As Date
        Public MsdAuditId As String
        Public MsdAuditTime As Integer
        Public MsdSeqNo As String
        Public MsdStaDedCode() As String
        Public MsdStaDedName() As String
        Public MsdStaDedRefNo() As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_STA_DEDUCTIONS
            Return Read(Of M_STA_DEDUCTIONS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_STA_DED_PROFLE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_STA_DED_PROFLE),
            "MspAuditDate:8 MspAuditId:10 MspAuditTime:6 MspCycle:10*10 MspDiNo:2 MspName:30 " &
            "MspOption:10*10 MspProfile:10 MspProfileUse:10 MspRate:10*10 MspSeqNo:10 " &
            "MspStaDedCode:4*10")

        Public MspAuditDate As Date
        Public MspAuditId As String
        Public MspAuditTime As Integer
        Public MspCycle() As String
        Public MspDiNo As String
        Public MspName As String
        Public MspOption() As String
        Public MspProfile As String
        Public MspProfileUse As String
        Public MspRate() As String
        Public MspSeqNo As String
        Public MspStaDedCode() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_STA_DED_PROFLE
            Return Read(Of M_STA_DED_PROFLE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_SUBJECT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_SUBJECT),
            "Code:4 Dist:2 Name:30")

        Public Code As String
        Public Dist As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(PROG_OPTION),
            "DiNo:2 ParmData:10")

        Public DiNo As String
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(RATE),
            "AuditDate:8 AuditId:10 AuditTime:6 BaseAmt1:10 BaseAmt2:10 BaseAmt3:10 BaseAmt4:10 " &
            "BenNo1:6 BenNo2:6 BenNo3:6 BenNo4:6 BenType1:10 BenType2:10 BenType3:10 BenType4:10 " &
            "BigLimitOk1:10 BigLimitOk2:10 BigLimitOk3:10 BigLimitOk4:10 DiNo:2 FyNo:10 LimitAmt1:11.2 " &
            "LimitAmt2:11.2 LimitAmt3:11.2 LimitAmt4:11.2 LimitBig1:10 LimitBig2:10 LimitBig3:10 " &
            "LimitBig4:10 Name1:10 Name2:10 Name3:10 Name4:10 PrjType1:10 PrjType2:10 PrjType3:10 " &
            "PrjType4:10 ProjAmt1:10 ProjAmt2:10 ProjAmt3:10 ProjAmt4:10 RecType:1 Rfu1:10 Rfu2:10 " &
            "Rfu3:10 Rfu4:10 SeqNo:6 VdNo1:10 VdNo2:10 VdNo3:10 VdNo4:10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public BaseAmt1 As String
        Public BaseAmt2 As String
        Public BaseAmt3 As String
        Public BaseAmt4 As String
        Public BenNo1 As Integer
        Public BenNo2 As Integer
        Public BenNo3 As Integer
        Public BenNo4 As Integer
        Public BenType1 As String
        Public BenType2 As String
        Public BenType3 As String
        Public BenType4 As String
        Public BigLimitOk1 As String
        Public BigLimitOk2 As String
        Public BigLimitOk3 As String
        Public BigLimitOk4 As String
        Public DiNo As String
        Public FyNo As String
        Public LimitAmt1 As Double
        Public LimitAmt2 As Double
        Public LimitAmt3 As Double
        Public LimitAmt4 As Double
        Public LimitBig1 As String
        Public LimitBig2 As String
        Public LimitBig3 As String
        Public LimitBig4 As String
        Public Name1 As String
        Public Name2 As String
        Public Name3 As String
        Public Name4 As String
        Public PrjType1 As String
        Public PrjType2 As String
        Public PrjType3 As String
        Public PrjType4 As String
        Public ProjAmt1 As String
        Public ProjAmt2 As String
        Public ProjAmt3 As String
        Public ProjAmt4 As String
        Public RecType As String
        Public Rfu1 As String
        Public Rfu2 As String
        Public Rfu3 As String
        Public Rfu4 As String
        Public SeqNo As Integer
        Public VdNo1 As String
        Public VdNo2 As String
        Public VdNo3 As String
        Public VdNo4 As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(RET_EDITS),
            "Ac:10 AuditDate:8 AuditId:10 AuditTime:6 Cc:10 Pc:10 Rs:10 Sd:10*10")

        Public Ac As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Cc As String
        Public Pc As String
        Public Rs As String
        Public Sd() As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(VOL_DEDS),
            "AuditDate:8 AuditId:10 AuditTime:6 Group:10 Ident:10 Kind:1 Name:30 NameAbbr:8 No:2 " &
            "PayAddr1:10 PayAddr2:10 PayAddr3:10 PayCity:10 PaymentCycle:10 PaymentVdNo:10 PayName:30 " &
            "PayState:10 PayZip:10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Group As String
        Public Ident As String
        Public Kind As String
        Public Name As String
        Public NameAbbr As String
        Public No As String
        Public PayAddr1 As String
        Public PayAddr2 As String
        Public PayAddr3 As String
        Public PayCity As String
        Public PaymentCycle As String
        Public PaymentVdNo As String
        Public PayName As String
        Public PayState As String
        Public PayZip As String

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
