' Stand-in for the vendor's record classes (TELTANORSystem.Databases.PERPAY):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.PERPAY

    Public Structure D_ABT_INT_RULES
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_ABT_INT_RULES),
            "DaiDiNo:2 DaiDistNo:2 DaiDistNo2:2 DaiSite:4 DaiSiteNo:4 DaiSiteNoExt:4 DaiSiteNoSrs:4 " &
            "DaiLeaveGroup:4 DaiUseMapFlag:1 DaiIgnoreMaxFlag:1 DaiLoadEmpFlag:1 DaiLoadSiteFlag:1 " &
            "DaiAbsHrs1:4.2 DaiAbsHrs2:4.2 DaiAbsHrs3:4.2 DaiAbsHrs4:4.2 DaiAbsDays1:4.2 DaiAbsDays2:4.2 " &
            "DaiAbsDays3:4.2 DaiAbsDays4:4.2 DaiFromHrs11:4.2 DaiFromHrs12:4.2 DaiFromHrs13:4.2 DaiFromHrs14:4.2 " &
            "DaiFromHrs21:4.2 DaiFromHrs22:4.2 DaiFromHrs23:4.2 DaiFromHrs24:4.2 DaiToHrs11:4.2 DaiToHrs12:4.2 " &
            "DaiToHrs13:4.2 DaiToHrs14:4.2 DaiToHrs21:4.2 DaiToHrs22:4.2 DaiToHrs23:4.2 DaiToHrs24:4.2 " &
            "DaiAuditDate:8 DaiAuditId:4 DaiAuditTime:8")

        Public DaiDiNo As String
        Public DaiDistNo As String
        Public DaiDistNo2 As String
        Public DaiSite As String
        Public DaiSiteNo As String
        Public DaiSiteNoExt As String
        Public DaiSiteNoSrs As String
        Public DaiLeaveGroup As String
        Public DaiUseMapFlag As String
        Public DaiIgnoreMaxFlag As String
        Public DaiLoadEmpFlag As String
        Public DaiLoadSiteFlag As String
        Public DaiAbsHrs1 As Double
        Public DaiAbsHrs2 As Double
        Public DaiAbsHrs3 As Double
        Public DaiAbsHrs4 As Double
        Public DaiAbsDays1 As Double
        Public DaiAbsDays2 As Double
        Public DaiAbsDays3 As Double
        Public DaiAbsDays4 As Double
        Public DaiFromHrs11 As Double
        Public DaiFromHrs12 As Double
        Public DaiFromHrs13 As Double
        Public DaiFromHrs14 As Double
        Public DaiFromHrs21 As Double
        Public DaiFromHrs22 As Double
        Public DaiFromHrs23 As Double
        Public DaiFromHrs24 As Double
        Public DaiToHrs11 As Double
        Public DaiToHrs12 As Double
        Public DaiToHrs13 As Double
        Public DaiToHrs14 As Double
        Public DaiToHrs21 As Double
        Public DaiToHrs22 As Double
        Public DaiToHrs23 As Double
        Public DaiToHrs24 As Double
        Public DaiAuditDate As Date
        Public DaiAuditId As String
        Public DaiAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_ABT_INT_RULES
            Return CType(_layout.Read(recordString), D_ABT_INT_RULES)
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

    Public Structure D_CALENDAR
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_CALENDAR),
            "Dist:3 Year:4 Calendar:4 DiNo:2 YrNo:2 Name:30 StartDate:8 EndDate:8 ContractFrom:8 " &
            "ContractTo:8 HoursPerDay:6.2 MonthsPerYear:6.2 WorkDays:7.2 Rfu:6 Day:1*366 AuditDate:8 " &
            "AuditId:4 AuditTime:8")

        Public Dist As Integer
        Public Year As String
        Public Calendar As String
        Public DiNo As String
        Public YrNo As String
        Public Name As String
        Public StartDate As Date
        Public EndDate As Date
        Public ContractFrom As Integer
        Public ContractTo As Integer
        Public HoursPerDay As Double
        Public MonthsPerYear As Double
        Public WorkDays As Decimal
        Public Rfu As String
        Public Day() As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Year = ""
            Calendar = ""
            DiNo = ""
            YrNo = ""
            Name = ""
            Rfu = ""
            AuditId = ""
            Day = Enumerable.Repeat("", 366).ToArray()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_CALENDAR
            Return CType(_layout.Read(recordString), D_CALENDAR)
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

    Public Class D_DIST_POSITION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_DIST_POSITION),
            "Dist:3 Year:4 Code:6 RefDi:2 RefYear:2 RefDiFm:2 RefYearFm:2 CodeFm:6 Name:30 NameAbbr:8 " &
            "JobCode:6 JobCat:4 Location:4 WorkCalendar:4 AbtLoc:4 Comment:50 BoardDate:8 StartDate:8 " &
            "EndDate:8 ApplOpenDate:8 ApplCloseDate:8 PositionStatus:1 RolloverStatus:1 " &
            "MonthsYear:6.2 DaysYear:7.2 HoursDay:6.2 DaysWeek:2 Shift:1 MaxOverlapDays:3 JobFte:9.4 " &
            "FteMultiplier:9.4 SchedDi:2 SchedYr:2 SchedNo:2 SchedRange:4 SchedStep:2 CalcFlag:1 " &
            "BudgetPay:12.2 BudgetBenefits:12.2 Bonus:12.2 BonusPct:6.2 PayRate:12.4 PerDiem:9.2 " &
            "PayType:1 Notice:3 SplitFlag:1 UsePosForBens:1 DontProjOpen:1 DisallowJobSharing:1 " &
            "ContractType:2 ExperienceType:2 SeniorityClass:2 SupDiNo:2 SupPos:6 BenMaskX1:1*32 " &
            "ReqCr:1*3 ReqCredential:8*3 ReqDt:1*3 ReqDegree:2*3 ReqProgGrad:4*3 ReqSu:1*6 " &
            "ReqSubject:4*6 ReqSk:1*3 ReqSkill:4*3 ReqTs:1*6 ReqTest:4*6 ReqTestScore:4*6 ReqEx:1*3 " &
            "ReqExperience:2*3 ReqExpYears:2*3 Rfu:10 Rfu2:3 Rfu3:7")

        Public Dist As Integer
        Public Year As Integer
        Public Code As Integer
        Public RefDi As String
        Public RefYear As String
        Public RefDiFm As String
        Public RefYearFm As String
        Public CodeFm As Integer
        Public Name As String
        Public NameAbbr As String
        Public JobCode As Integer
        Public JobCat As Integer
        Public Location As Integer
        Public WorkCalendar As Integer
        Public AbtLoc As Integer
        Public Comment As String
        Public BoardDate As Date
        Public StartDate As Date
        Public EndDate As Date
        Public ApplOpenDate As Date
        Public ApplCloseDate As Date
        Public PositionStatus As String
        Public RolloverStatus As String
        Public MonthsYear As Double
        Public DaysYear As Double
        Public HoursDay As Double
        Public DaysWeek As String
        Public Shift As String
        Public MaxOverlapDays As Integer
        Public JobFte As Double
        Public FteMultiplier As Double
        Public SchedDi As String
        Public SchedYr As String
        Public SchedNo As String
        Public SchedRange As String
        Public SchedStep As String
        Public CalcFlag As String
        Public BudgetPay As Double
        Public BudgetBenefits As Double
        Public Bonus As Double
        Public BonusPct As Double
        Public PayRate As Double
        Public PerDiem As Double
        Public PayType As String
        Public Notice As String
        Public SplitFlag As String
        Public UsePosForBens As String
        Public DontProjOpen As String
        Public DisallowJobSharing As String
        Public ContractType As String
        Public ExperienceType As String
        Public SeniorityClass As String
        Public SupDiNo As String
        Public SupPos As Integer
        Public BenMaskX1() As String
        Public ReqCr() As String
        Public ReqCredential() As String
        Public ReqDt() As String
        Public ReqDegree() As String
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
        Public Rfu As String
        Public Rfu2 As String
        Public Rfu3 As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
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

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PC_CELL_VALUE),
            "PcvDiNo:2 PcvYrNo:2 PcvSsNo:2 PcvModelNo:2 PcvIteration:2 PcvRange:4 PcvStep:2 PcvAmount:11.2")

        Public PcvDiNo As String
        Public PcvYrNo As String
        Public PcvSsNo As String
        Public PcvModelNo As String
        Public PcvIteration As String
        Public PcvRange As String
        Public PcvStep As String
        Public PcvAmount As Double

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_CELL_VALUE
            Return Read(Of D_PC_CELL_VALUE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure D_PC_POSITION
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PC_POSITION),
            "Dist:3 Year:4 Code:6 RefDi:2 RefYear:2 RefDiFm:2 RefYearFm:2 CodeFm:6 Name:30 NameAbbr:8 " &
            "JobCode:6 JobCat:4 Location:4 WorkCalendar:4 Comment:50 BoardDate:8 StartDate:8 " &
            "EndDate:8 ApplOpenDate:8 ApplCloseDate:8 PositionStatus:1 RolloverStatus:1 " &
            "MonthsYear:6.2 DaysYear:7.2 HoursDay:6.2 DaysWeek:2 Shift:1 MaxOverlapDays:3 JobFte:9.4 " &
            "FteMultiplier:9.4 SchedDi:2 SchedYr:2 SchedNo:2 SchedRange:4 SchedStep:2 SSType:1 " &
            "SSAmount:12.4 SSFteFactor:1 CalcFlag:1 BudgetPay:12.2 BudgetBenefits:12.2 Bonus:12.2 " &
            "BonusPct:6.2 BonusCode:6*5 PayRate:12.4 PerDiem:9.2 PayType:1 Notice:3 SplitFlag:1 " &
            "UsePosForBens:1 OpenProjFlag:1 JobSharingRule:1 ContractType:2 ExperienceType:2 " &
            "SeniorityClass:2 SupDiNo:2 SupPos:6 BenMaskX1:1*32 BenMaskX2:1*32 FlagRfu:10 Rfu:10 " &
            "Rfu2:3 Rfu3:7 Rfu6:6 AuditDate:8 AuditId:4 AuditTime:8")

        Public Dist As Integer
        Public Year As Integer
        Public Code As Integer
        Public RefDi As String
        Public RefYear As String
        Public RefDiFm As String
        Public RefYearFm As String
        Public CodeFm As Integer
        Public Name As String
        Public NameAbbr As String
        Public JobCode As Integer
        Public JobCat As Integer
        Public Location As Integer
        Public WorkCalendar As Integer
        Public Comment As String
        Public BoardDate As Date
        Public StartDate As Date
        Public EndDate As Date
        Public ApplOpenDate As Date
        Public ApplCloseDate As Date
        Public PositionStatus As String
        Public RolloverStatus As String
        Public MonthsYear As Double
        Public DaysYear As Double
        Public HoursDay As Double
        Public DaysWeek As String
        Public Shift As String
        Public MaxOverlapDays As Integer
        Public JobFte As Double
        Public FteMultiplier As Double
        Public SchedDi As String
        Public SchedYr As String
        Public SchedNo As String
        Public SchedRange As String
        Public SchedStep As String
        Public SSType As String
        Public SSAmount As Double
        Public SSFteFactor As String
        Public CalcFlag As String
        Public BudgetPay As Double
        Public BudgetBenefits As Double
        Public Bonus As Double
        Public BonusPct As Double
        Public BonusCode() As String
        Public PayRate As Double
        Public PerDiem As Double
        Public PayType As String
        Public Notice As String
        Public SplitFlag As String
        Public UsePosForBens As String
        Public OpenProjFlag As String
        Public JobSharingRule As String
        Public ContractType As String
        Public ExperienceType As String
        Public SeniorityClass As String
        Public SupDiNo As String
        Public SupPos As Integer
        Public BenMaskX1() As String
        Public BenMaskX2() As String
        Public FlagRfu As String
        Public Rfu As String
        Public Rfu2 As String
        Public Rfu3 As String
        Public Rfu6 As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            RefDi = ""
            RefYear = ""
            RefDiFm = ""
            RefYearFm = ""
            Name = ""
            NameAbbr = ""
            Comment = ""
            PositionStatus = ""
            RolloverStatus = ""
            DaysWeek = ""
            Shift = ""
            SchedDi = ""
            SchedYr = ""
            SchedNo = ""
            SchedRange = ""
            SchedStep = ""
            SSType = ""
            SSFteFactor = ""
            CalcFlag = ""
            BonusCode = Enumerable.Repeat("", 5).ToArray()
            PayType = ""
            Notice = ""
            SplitFlag = ""
            UsePosForBens = ""
            OpenProjFlag = ""
            JobSharingRule = ""
            ContractType = ""
            ExperienceType = ""
            SeniorityClass = ""
            SupDiNo = ""
            BenMaskX1 = Enumerable.Repeat("", 32).ToArray()
            BenMaskX2 = Enumerable.Repeat("", 32).ToArray()
            FlagRfu = ""
            Rfu = ""
            Rfu2 = ""
            Rfu3 = ""
            Rfu6 = ""
            AuditId = ""
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_POSITION
            Return CType(_layout.Read(recordString), D_PC_POSITION)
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

    Public Class D_PC_POS_REQ
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PC_POS_REQ),
            "RefDi:2 RefYear:2 Position:6 Dist:3 Year:4 ReqCr:1*3 ReqCredential:8*3 ReqDt:1*3 " &
            "ReqDegree:2*3 ReqPg:1*3 ReqProgGrad:4*3 ReqSu:1*6 ReqSubject:4*6 ReqSk:1*3 ReqSkill:4*3 " &
            "ReqTs:1*6 ReqTest:4*6 ReqTestScore:4*6 ReqEx:1*3 ReqExperience:2*3 ReqExpYears:2*3 " &
            "ReqRf:1 ReqRfu:10")

        Public RefDi As String
        Public RefYear As String
        Public Position As Integer
        Public Dist As Integer
        Public Year As Integer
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

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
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

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PC_RANGE_DEF),
            "PraDiNo:2 PraYrNo:2 PraSsNo:2 PraModelNo:2 PraRange:4 PraName:30 PraAbbrev:8 PraRankOrder:5.2 " &
            "PraDeletedFlag:1")

        Public PraDiNo As String
        Public PraYrNo As String
        Public PraAbbrev As String
        Public PraSsNo As String
        Public PraModelNo As String
        Public PraRange As String
        Public PraName As String
        Public PraRankOrder As Double
        Public PraDeletedFlag As String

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

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_PC_SCHEDULE),
            "DiNo:2 YrNo:2 No:2 ModelNo:2 Kind:1 AdvanceType:1 AdvanceVector:1 BegStep:2 MaxStep:2 " &
            "DefaultCalendar:4 DegreeBonusCode:6 LongBonusCode:6 Name:30 PayCycle:6")

        Public DiNo As String
        Public YrNo As String
        Public No As String
        Public ModelNo As String
        Public Name As String
        Public PayCycle As String
        Public Kind As String
        Public AdvanceType As String
        Public AdvanceVector As String
        Public BegStep As String
        Public MaxStep As String
        Public DefaultCalendar As Integer
        Public DegreeBonusCode As String
        Public LongBonusCode As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_PC_SCHEDULE
            Return Read(Of D_PC_SCHEDULE)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure D_POSITION_ACCT
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_POSITION_ACCT),
            "Dist:2 Year:2 Code:6 Percent:5.2 Acctclass:60 WkLocFlag:1 DateStart:8 DateEnd:8")

        Public Dist As String
        Public Year As String
        Public Code As Integer
        Public Percent As Double
        Public Acctclass As String
        Public WkLocFlag As String
        Public DateStart As Date
        Public DateEnd As Date

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_POSITION_ACCT
            Return CType(_layout.Read(recordString), D_POSITION_ACCT)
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

    Public Structure D_RULE_HEADER
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_RULE_HEADER),
            "RhdDiNo:2 RhdRuleType:4 RhdRuleId:8 RhdName:30 RhdErrType:1 RhdErrClass:2 RhdUseFlag:1 " &
            "RhdDefaultMsg:60 RhdAuditDate:8 RhdAuditId:4 RhdAuditTime:8")

        Public RhdDiNo As String
        Public RhdRuleType As String
        Public RhdRuleId As String
        Public RhdName As String
        Public RhdErrType As String
        Public RhdErrClass As String
        Public RhdUseFlag As String
        Public RhdDefaultMsg As String
        Public RhdAuditDate As Date
        Public RhdAuditId As String
        Public RhdAuditTime As Integer

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_RULE_HEADER
            Return CType(_layout.Read(recordString), D_RULE_HEADER)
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

    Public Class D_SCHEDULE
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_SCHEDULE),
            "SsDiNo:2 SsYrNo:2 SsNo:2 SsModelNo:2 SsName:30 SsSteps:2 SsBenefitAmount:12.2*24")

        Public SsDiNo As String
        Public SsYrNo As String
        Public SsNo As String
        Public SsModelNo As String
        Public SsName As String
        Public SsSteps As Integer
        Public SsBenefitAmount() As Double

        ''' <summary>A record with every text field "" and every array allocated.</summary>
        Public Sub New()
            Layout.Clear(Me)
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

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_SCHED_MATRIX),
            "DiNo:2 YrNo:2 SsNo:2 SsModelNo:2 SsRange:4 RangeNo:4 SsStepAmount:12.2*60")

        Public DiNo As String
        Public YrNo As String
        Public SsNo As String
        Public SsModelNo As String
        Public SsRange As String
        Public RangeNo As String
        Public SsStepAmount() As Double

        ''' <summary>A record with every text field "" and every array allocated.</summary>
        Public Sub New()
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_SCHED_MATRIX
            Return Read(Of D_SCHED_MATRIX)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Structure JOB_FUNCTION
        Implements TELTANORSystem.TELTANORNetBase.IMasterfileRetriever

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(JOB_FUNCTION),
            "JbfDist:3 JbfFunction:4 JbfName:30 JbfNameAbbr:8 JbfAuditId:4")

        Public JbfDist As String
        Public JbfFunction As String
        Public JbfName As String
        Public JbfNameAbbr As String
        Public JbfAuditId As String
        Public IsDirty As Boolean

        ' A record with every text field "" and every array allocated (New() leaves them Nothing).
        Public Sub New(initialValue As String)
            JbfDist = ""
            JbfFunction = ""
            JbfName = ""
            JbfNameAbbr = ""
            JbfAuditId = ""
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As JOB_FUNCTION
            Return CType(_layout.Read(recordString), JOB_FUNCTION)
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

    Public Class PC_POS_ALLOCATION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(PC_POS_ALLOCATION),
            "PcpaDiNo:3 PcpaYrNo:4 PcpaPosition:6 PcpaLocation:4 PcpaFunction:4 PcpaFundingClass:4 " &
            "PcpaPercentage:8.4 PcpaDateStart:8 PcpaDateEnd:8 PcpaComment:30 PcpaWork_day1:1 " &
            "PcpaWork_day2:1 PcpaWork_day3:1 PcpaWork_day4:1 PcpaWork_day5:1 PcpaWork_day6:1 " &
            "PcpaWork_day7:1 PcpaWork_startTime1:8 PcpaWork_endTime1:8 PcpaWork_startTime2:8 " &
            "PcpaWork_endTime2:8 PcpaWork_startTime3:8 PcpaWork_endTime3:8 PcpaWork_startTime4:8 " &
            "PcpaWork_endTime4:8 PcpaWork_startTime5:8 PcpaWork_endTime5:8 PcpaWork_startTime6:8 " &
            "PcpaWork_endTime6:8 PcpaWork_startTime7:8 PcpaWork_endTime7:8 PcpaAuditDate:8 " &
            "PcpaAuditId:4 PcpaAuditTime:8")

        Public PcpaDiNo As String
        Public PcpaYrNo As String
        Public PcpaPosition As String
        Public PcpaLocation As String
        Public PcpaFunction As String
        Public PcpaFundingClass As String
        Public PcpaPercentage As Double
        Public PcpaDateStart As Date
        Public PcpaDateEnd As Date
        Public PcpaComment As String
        Public PcpaWork_day1 As String
        Public PcpaWork_day2 As String
        Public PcpaWork_day3 As String
        Public PcpaWork_day4 As String
        Public PcpaWork_day5 As String
        Public PcpaWork_day6 As String
        Public PcpaWork_day7 As String
        Public PcpaWork_startTime1 As Integer
        Public PcpaWork_endTime1 As Integer
        Public PcpaWork_startTime2 As Integer
        Public PcpaWork_endTime2 As Integer
        Public PcpaWork_startTime3 As Integer
        Public PcpaWork_endTime3 As Integer
        Public PcpaWork_startTime4 As Integer
        Public PcpaWork_endTime4 As Integer
        Public PcpaWork_startTime5 As Integer
        Public PcpaWork_endTime5 As Integer
        Public PcpaWork_startTime6 As Integer
        Public PcpaWork_endTime6 As Integer
        Public PcpaWork_startTime7 As Integer
        Public PcpaWork_endTime7 As Integer
        Public PcpaAuditDate As Date
        Public PcpaAuditId As String
        Public PcpaAuditTime As Integer

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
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

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(SALARY_SCHEDULE_RANGES_REQUEST_BUFFER),
            "District:2 FiscalYear:2 Schedule:2 Mode:1 Filler:20")

        Private District As String
        Private FiscalYear As String
        Private Schedule As String
        Private Mode As String
        Private Filler As String

        Public Sub New()
        End Sub

        ''' <summary>The request: district, fiscalYear, schedule, mode, the rest blank.</summary>
        Public Sub New(district As String, fiscalYear As String, schedule As String, mode As String)
            Layout.Clear(Me)
            Me.District = district
            Me.FiscalYear = fiscalYear
            Me.Schedule = schedule
            Me.Mode = mode
        End Sub

        Public Overrides Function ToString() As String
            Return AsString("")
        End Function
    End Class

    Public Class SALARY_SCHEDULE_STEPS_REQUEST_BUFFER
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(SALARY_SCHEDULE_STEPS_REQUEST_BUFFER),
            "District:2 FiscalYear:2 Schedule:2 Range:4 StepNo:2 Mode:1 Filler:20")

        Private District As String
        Private FiscalYear As String
        Private Schedule As String
        Private Range As String
        Private StepNo As String
        Private Mode As String
        Private Filler As String

        Public Sub New()
        End Sub

        ''' <summary>The request: district, fiscalYear, schedule, range, stepNo, mode, the rest blank.</summary>
        Public Sub New(district As String, fiscalYear As String, schedule As String, range As String, stepNo As String, mode As String)
            Layout.Clear(Me)
            Me.District = district
            Me.FiscalYear = fiscalYear
            Me.Schedule = schedule
            Me.Range = range
            Me.StepNo = stepNo
            Me.Mode = mode
        End Sub

        Public Overrides Function ToString() As String
            Return AsString("")
        End Function
    End Class

End Namespace
