' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.PERPAY

    Public Class D_ABT_INT_RULES
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_ABT_INT_RULES),
            "DaiAbsDays1:6 DaiAbsDays2:6 DaiAbsDays3:6 DaiAbsDays4:6 DaiAbsHrs1:6 DaiAbsHrs2:6 " &
            "DaiAbsHrs3:6 DaiAbsHrs4:6 DaiAuditDate:8 DaiAuditId:10 DaiAuditTime:6 DaiDiNo:2 " &
            "DaiDistNo:10 DaiDistNo2:10 DaiFromHrs11:6 DaiFromHrs12:6 DaiFromHrs13:6 DaiFromHrs14:6 " &
            "DaiFromHrs21:6 DaiFromHrs22:6 DaiFromHrs23:6 DaiFromHrs24:6 DaiIgnoreMaxFlag:1 " &
            "DaiLeaveGroup:10 DaiLoadEmpFlag:1 DaiLoadSiteFlag:1 DaiSite:10 DaiSiteNo:10 " &
            "DaiSiteNoExt:10 DaiSiteNoSrs:10 DaiToHrs11:6 DaiToHrs12:6 DaiToHrs13:6 DaiToHrs14:6 " &
            "DaiToHrs21:6 DaiToHrs22:6 DaiToHrs23:6 DaiToHrs24:6 DaiUseMapFlag:1")

        Public DaiAbsDays1 As Integer
        Public DaiAbsDays2 As Integer
        Public DaiAbsDays3 As Integer
        Public DaiAbsDays4 As Integer
        Public DaiAbsHrs1 As Integer
        Public DaiAbsHrs2 As Integer
        Public DaiAbsHrs3 As Integer
        Public DaiAbsHrs4 As Integer
        Public DaiAuditDate As Date
        Public DaiAuditId As String
        Public DaiAuditTime As Integer
        Public DaiDiNo As String
        Public DaiDistNo As String
        Public DaiDistNo2 As String
        Public DaiFromHrs11 As Integer
        Public DaiFromHrs12 As Integer
        Public DaiFromHrs13 As Integer
        Public DaiFromHrs14 As Integer
        Public DaiFromHrs21 As Integer
        Public DaiFromHrs22 As Integer
        Public DaiFromHrs23 As Integer
        Public DaiFromHrs24 As Integer
        Public DaiIgnoreMaxFlag As String
        Public DaiLeaveGroup As String
        Public DaiLoadEmpFlag As String
        Public DaiLoadSiteFlag As String
        Public DaiSite As String
        Public DaiSiteNo As String
        Public DaiSiteNoExt As String
        Public DaiSiteNoSrs As String
        Public DaiToHrs11 As Integer
        Public DaiToHrs12 As Integer
        Public DaiToHrs13 As Integer
        Public DaiToHrs14 As Integer
        Public DaiToHrs21 As Integer
        Public DaiToHrs22 As Integer
        Public DaiToHrs23 As Integer
        Public DaiToHrs24 As Integer
        Public DaiUseMapFlag As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_ABT_INT_RULES
            Return Read(Of D_ABT_INT_RULES)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_CALENDAR
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_CALENDAR),
            "AuditDate:8 AuditId:10 AuditTime:6 Calendar:10 ContractFrom:6 ContractTo:6 Day:10*10 " &
            "DiNo:2 Dist:2 EndDate:8 HoursPerDay:11.2 MonthsPerYear:11.2 Name:30 Rfu:10 StartDate:8 " &
            "WorkDays:11.2 Year:10 YrNo:10")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Calendar As String
        Public ContractFrom As Integer
        Public ContractTo As Integer
        Public Day() As String
        Public DiNo As String
        Public Dist As String
        Public EndDate As Date
        Public HoursPerDay As Double
        Public MonthsPerYear As Double
        Public Name As String
        Public Rfu As String
        Public StartDate As Date
        Public WorkDays As Decimal
        Public Year As String
        Public YrNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_CALENDAR
            Return Read(Of D_CALENDAR)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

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

    Public Class D_DIST_POSITION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_DIST_POSITION),
            "AbtLoc:6 ApplCloseDate:8 ApplOpenDate:8 BenMaskX1:10*10 BoardDate:8 Bonus:6 BonusPct:6 " &
            "BudgetBenefits:6 BudgetPay:11.2 CalcFlag:1 Code:4 CodeFm:6 Comment:10 ContractType:1 " &
            "DaysWeek:10 DaysYear:11.2 DisallowJobSharing:10 Dist:6 DontProjOpen:10 EndDate:8 " &
            "ExperienceType:1 FteMultiplier:11.2 HoursDay:11.2 JobCat:10 JobCode:4 JobFte:11.2 " &
            "Location:10 MaxOverlapDays:6 MonthsYear:11.2 Name:30 NameAbbr:8 Notice:10 PayRate:6 " &
            "PayType:1 PerDiem:6 PositionStatus:10 RefDi:10 RefDiFm:10 RefYear:10 RefYearFm:10 " &
            "ReqCr:10*10 ReqCredential:10*10 ReqDegree:10*10 ReqDt:10*10 ReqEx:10*10 " &
            "ReqExperience:10*10 ReqExpYears:6*10 ReqProgGrad:6*10 ReqSk:10*10 ReqSkill:10*10 " &
            "ReqSu:10*10 ReqSubject:6*10 ReqTest:10*10 ReqTestScore:6*10 ReqTs:10*10 Rfu:10 Rfu2:10 " &
            "Rfu3:10 RolloverStatus:10 SchedDi:10 SchedNo:10 SchedRange:10 SchedStep:10 SchedYr:10 " &
            "SeniorityClass:10 Shift:10 SplitFlag:1 StartDate:8 SupDiNo:2 SupPos:6 UsePosForBens:10 " &
            "WorkCalendar:10 Year:6")

        Public AbtLoc As Integer
        Public ApplCloseDate As Date
        Public ApplOpenDate As Date
        Public BenMaskX1() As String
        Public BoardDate As Date
        Public Bonus As Integer
        Public BonusPct As Integer
        Public BudgetBenefits As Integer
        Public BudgetPay As Double
        Public CalcFlag As String
        Public Code As String
        Public CodeFm As Integer
        Public Comment As String
        Public ContractType As String
        Public DaysWeek As String
        Public DaysYear As Double
        Public DisallowJobSharing As String
        Public Dist As Integer
        Public DontProjOpen As String
        Public EndDate As Date
        Public ExperienceType As String
        Public FteMultiplier As Double
        Public HoursDay As Double
        Public JobCat As String
        Public JobCode As String
        Public JobFte As Double
        Public Location As String
        Public MaxOverlapDays As Integer
        Public MonthsYear As Double
        Public Name As String
        Public NameAbbr As String
        Public Notice As String
        Public PayRate As Integer
        Public PayType As String
        Public PerDiem As Integer
        Public PositionStatus As String
        Public RefDi As String
        Public RefDiFm As String
        Public RefYear As String
        Public RefYearFm As String
        Public ReqCr() As String
        Public ReqCredential() As String
        Public ReqDegree() As String
        Public ReqDt() As String
        Public ReqEx() As String
        Public ReqExperience() As String
        Public ReqExpYears() As Integer
        Public ReqProgGrad() As Integer
        Public ReqSk() As String
        Public ReqSkill() As String
        Public ReqSu() As String
        Public ReqSubject() As Integer
        Public ReqTest() As String
        Public ReqTestScore() As Integer
        Public ReqTs() As String
        Public Rfu As String
        Public Rfu2 As String
        Public Rfu3 As String
        Public RolloverStatus As String
        Public SchedDi As String
        Public SchedNo As String
        Public SchedRange As String
        Public SchedStep As String
        Public SchedYr As String
        Public SeniorityClass As String
        Public Shift As String
        Public SplitFlag As String
        Public StartDate As Date
        Public SupDiNo As String
        Public SupPos As Integer
        Public UsePosForBens As String
        Public WorkCalendar As String
        Public Year As Integer

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_DIST_POSITION
            Return Read(Of D_DIST_POSITION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_PC_CELL_VALUE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PC_CELL_VALUE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_CELL_VALUE
            Return Read(Of D_PC_CELL_VALUE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_PC_POSITION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PC_POSITION),
            "ApplCloseDate:8 ApplOpenDate:8 AuditDate:8 AuditId:10 AuditTime:6 BenMaskX1:10*10 " &
            "BenMaskX2:10*10 BoardDate:8 Bonus:6 BonusCode:4*10 BonusPct:6 BudgetBenefits:6 " &
            "BudgetPay:11.2 CalcFlag:1 Code:6 CodeFm:6 Comment:10 ContractType:1 DaysWeek:10 " &
            "DaysYear:11.2 Dist:6 EndDate:8 ExperienceType:1 FlagRfu:10 FteMultiplier:11.2 " &
            "HoursDay:11.2 JobCat:6 JobCode:6 JobFte:11.2 JobSharingRule:10 Location:6 MaxOverlapDays:6 " &
            "MonthsYear:11.2 Name:30 NameAbbr:8 Notice:10 OpenProjFlag:1 PayRate:6 PayType:1 PerDiem:6 " &
            "PositionStatus:10 RefDi:10 RefDiFm:10 RefYear:10 RefYearFm:10 Rfu:10 Rfu2:10 Rfu3:10 " &
            "Rfu6:10 RolloverStatus:10 SchedDi:10 SchedNo:10 SchedRange:10 SchedStep:10 SchedYr:10 " &
            "SeniorityClass:10 Shift:10 SplitFlag:1 SSAmount:11.2 SSFteFactor:10 SSType:1 StartDate:8 " &
            "SupDiNo:2 SupPos:6 UsePosForBens:10 WorkCalendar:6 Year:6")

        Public ApplCloseDate As Date
        Public ApplOpenDate As Date
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public BenMaskX1() As String
        Public BenMaskX2() As String
        Public BoardDate As Date
        Public Bonus As Integer
        Public BonusCode() As String
        Public BonusPct As Integer
        Public BudgetBenefits As Integer
        Public BudgetPay As Double
        Public CalcFlag As String
        Public Code As Integer
        Public CodeFm As Integer
        Public Comment As String
        Public ContractType As String
        Public DaysWeek As String
        Public DaysYear As Double
        Public Dist As Integer
        Public EndDate As Date
        Public ExperienceType As String
        Public FlagRfu As String
        Public FteMultiplier As Double
        Public HoursDay As Double
        Public JobCat As Integer
        Public JobCode As Integer
        Public JobFte As Double
        Public JobSharingRule As String
        Public Location As Integer
        Public MaxOverlapDays As Integer
        Public MonthsYear As Double
        Public Name As String
        Public NameAbbr As String
        Public Notice As String
        Public OpenProjFlag As String
        Public PayRate As Integer
        Public PayType As String
        Public PerDiem As Integer
        Public PositionStatus As String
        Public RefDi As String
        Public RefDiFm As String
        Public RefYear As String
        Public RefYearFm As String
        Public Rfu As String
        Public Rfu2 As String
        Public Rfu3 As String
        Public Rfu6 As String
        Public RolloverStatus As String
        Public SchedDi As String
        Public SchedNo As String
        Public SchedRange As String
        Public SchedStep As String
        Public SchedYr As String
        Public SeniorityClass As String
        Public Shift As String
        Public SplitFlag As String
        Public SSAmount As Double
        Public SSFteFactor As String
        Public SSType As String
        Public StartDate As Date
        Public SupDiNo As String
        Public SupPos As Integer
        Public UsePosForBens As String
        Public WorkCalendar As Integer
        Public Year As Integer

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_POSITION
            Return Read(Of D_PC_POSITION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_PC_POS_REQ
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PC_POS_REQ),
            "Dist:6 Position:10 RefDi:10 RefYear:10 ReqCr:10*10 ReqCredential:10*10 ReqDegree:10*10 " &
            "ReqDt:10*10 ReqEx:10*10 ReqExperience:10*10 ReqExpYears:6*10 ReqPg:10 ReqProgGrad:6*10 " &
            "ReqRf:10 ReqRfu:10 ReqSk:10*10 ReqSkill:10*10 ReqSu:10*10 ReqSubject:6*10 ReqTest:10*10 " &
            "ReqTestScore:6*10 ReqTs:10*10 Year:6")

        Public Dist As Integer
        Public Position As String
        Public RefDi As String
        Public RefYear As String
        Public ReqCr() As String
        Public ReqCredential() As String
        Public ReqDegree() As String
        Public ReqDt() As String
        Public ReqEx() As String
        Public ReqExperience() As String
        Public ReqExpYears() As Integer
        Public ReqPg As String
        Public ReqProgGrad() As Integer
        Public ReqRf As String
        Public ReqRfu As String
        Public ReqSk() As String
        Public ReqSkill() As String
        Public ReqSu() As String
        Public ReqSubject() As Integer
        Public ReqTest() As String
        Public ReqTestScore() As Integer
        Public ReqTs() As String
        Public Year As Integer

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_POS_REQ
            Return Read(Of D_PC_POS_REQ)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_PC_RANGE_DEF
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PC_RANGE_DEF),
            "PraDeletedFlag:1 PraModelNo:10 PraName:30 PraRange:10 PraRankOrder:10 PraSsNo:10")

        Public PraDeletedFlag As String
        Public PraModelNo As String
        Public PraName As String
        Public PraRange As String
        Public PraRankOrder As String
        Public PraSsNo As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_RANGE_DEF
            Return Read(Of D_PC_RANGE_DEF)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_PC_SCHEDULE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_PC_SCHEDULE),
            "AdvanceType:1 AdvanceVector:10 BegStep:10 DefaultCalendar:10 DegreeBonusCode:4 Kind:1 " &
            "LongBonusCode:4 MaxStep:10 No:2")

        Public AdvanceType As String
        Public AdvanceVector As String
        Public BegStep As String
        Public DefaultCalendar As String
        Public DegreeBonusCode As String
        Public Kind As String
        Public LongBonusCode As String
        Public MaxStep As String
        Public No As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_SCHEDULE
            Return Read(Of D_PC_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_POSITION_ACCT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_POSITION_ACCT),
            "Acctclass:10 Code:4 DateEnd:8 DateStart:8 Dist:2 Percent:11.2 WkLocFlag:1 Year:10")

        Public Acctclass As String
        Public Code As String
        Public DateEnd As Date
        Public DateStart As Date
        Public Dist As String
        Public Percent As Double
        Public WkLocFlag As String
        Public Year As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_POSITION_ACCT
            Return Read(Of D_POSITION_ACCT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_RULE_HEADER
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_RULE_HEADER),
            "RhdAuditDate:8 RhdAuditId:10 RhdAuditTime:6 RhdDefaultMsg:10 RhdDiNo:2 RhdErrClass:10 " &
            "RhdErrType:1 RhdName:30 RhdRuleId:10 RhdRuleType:1 RhdUseFlag:1")

        Public RhdAuditDate As Date
        Public RhdAuditId As String
        Public RhdAuditTime As Integer
        Public RhdDefaultMsg As String
        Public RhdDiNo As String
        Public RhdErrClass As String
        Public RhdErrType As String
        Public RhdName As String
        Public RhdRuleId As String
        Public RhdRuleType As String
        Public RhdUseFlag As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_RULE_HEADER
            Return Read(Of D_RULE_HEADER)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_SCHEDULE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_SCHEDULE), "")


        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_SCHEDULE
            Return Read(Of D_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class D_SCHED_MATRIX
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_SCHED_MATRIX),
            "RangeNo:10 SsModelNo:10 SsNo:10 SsRange:10")

        Public RangeNo As String
        Public SsModelNo As String
        Public SsNo As String
        Public SsRange As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_SCHED_MATRIX
            Return Read(Of D_SCHED_MATRIX)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class JOB_FUNCTION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(JOB_FUNCTION),
            "IsDirty:1 JbfAuditId:10 JbfDist:2 JbfFunction:10 JbfName:30 JbfNameAbbr:8")

        Public IsDirty As Boolean
        Public JbfAuditId As String
        Public JbfDist As String
        Public JbfFunction As String
        Public JbfName As String
        Public JbfNameAbbr As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As JOB_FUNCTION
            Return Read(Of JOB_FUNCTION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class PC_POS_ALLOCATION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(PC_POS_ALLOCATION),
            "PcpaAuditDate:8 PcpaAuditId:10 PcpaAuditTime:6 PcpaComment:10 PcpaDateEnd:8 " &
            "PcpaDateStart:8 PcpaDiNo:2 PcpaFunction:10 PcpaFundingClass:10 PcpaLocation:10 " &
            "PcpaPercentage:10 PcpaPosition:10 PcpaWork_day1:10 PcpaWork_day2:10 PcpaWork_day3:10 " &
            "PcpaWork_day4:10 PcpaWork_day5:10 PcpaWork_day6:10 PcpaWork_day7:10 PcpaWork_endTime1:6 " &
            "PcpaWork_endTime2:6 PcpaWork_endTime3:6 PcpaWork_endTime4:6 PcpaWork_endTime5:6 " &
            "PcpaWork_endTime6:6 PcpaWork_endTime7:6 PcpaWork_startTime1:6 PcpaWork_startTime2:6 " &
            "PcpaWork_startTime3:6 PcpaWork_startTime4:6 PcpaWork_startTime5:6 PcpaWork_startTime6:6 " &
            "PcpaWork_startTime7:6 PcpaYrNo:10")

        Public PcpaAuditDate As Date
        Public PcpaAuditId As String
        Public PcpaAuditTime As Integer
        Public PcpaComment As String
        Public PcpaDateEnd As Date
        Public PcpaDateStart As Date
        Public PcpaDiNo As String
        Public PcpaFunction As String
        Public PcpaFundingClass As String
        Public PcpaLocation As String
        Public PcpaPercentage As String
        Public PcpaPosition As String
        Public PcpaWork_day1 As String
        Public PcpaWork_day2 As String
        Public PcpaWork_day3 As String
        Public PcpaWork_day4 As String
        Public PcpaWork_day5 As String
        Public PcpaWork_day6 As String
        Public PcpaWork_day7 As String
        Public PcpaWork_endTime1 As Integer
        Public PcpaWork_endTime2 As Integer
        Public PcpaWork_endTime3 As Integer
        Public PcpaWork_endTime4 As Integer
        Public PcpaWork_endTime5 As Integer
        Public PcpaWork_endTime6 As Integer
        Public PcpaWork_endTime7 As Integer
        Public PcpaWork_startTime1 As Integer
        Public PcpaWork_startTime2 As Integer
        Public PcpaWork_startTime3 As Integer
        Public PcpaWork_startTime4 As Integer
        Public PcpaWork_startTime5 As Integer
        Public PcpaWork_startTime6 As Integer
        Public PcpaWork_startTime7 As Integer
        Public PcpaYrNo As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As PC_POS_ALLOCATION
            Return Read(Of PC_POS_ALLOCATION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class SALARY_SCHEDULE_RANGES_REQUEST_BUFFER
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(SALARY_SCHEDULE_RANGES_REQUEST_BUFFER), "")


        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As SALARY_SCHEDULE_RANGES_REQUEST_BUFFER
            Return Read(Of SALARY_SCHEDULE_RANGES_REQUEST_BUFFER)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class SALARY_SCHEDULE_STEPS_REQUEST_BUFFER
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(SALARY_SCHEDULE_STEPS_REQUEST_BUFFER), "")


        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As SALARY_SCHEDULE_STEPS_REQUEST_BUFFER
            Return Read(Of SALARY_SCHEDULE_STEPS_REQUEST_BUFFER)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
