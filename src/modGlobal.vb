Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' The program's globals: the masterfiles read from the XDS at start, the lookup caches the server
''' calls fill, the window settings kept between runs and the small helpers the forms share.
''' Written as a class of Shared members rather than a Module: EntryPoint.SplitRecords and
''' modGlobal.SplitRecords are both called qualified and SplitRecords is also called unqualified,
''' which two Modules would make ambiguous. The project imports VelriLia.modGlobal, so the members
''' and nested types are reached unqualified as well.
''' </summary>
Partial Friend NotInheritable Class modGlobal

    Private Sub New()
    End Sub

#Region "Types"

    ''' <summary>
    ''' One grid column of a masterfile list, from a "C" row of command 04.01: column number, begin
    ''' position, length, data type (X, D or N) and heading.
    ''' </summary>
    Public Structure ColumnData
        Public ColumnNumber As Short
        Public BeginField As Short
        Public FieldLength As Short
        Public DataType As String
        Public ColumnHeading As String
    End Structure

    ''' <summary>
    ''' One additional field of a simple masterfile record.
    ''' </summary>
    Public Structure AdditionalData
        Public FieldNum As Integer
        Public Label As String
        Public FieldLength As Integer
        Public FieldValidations As String
        Public value As String
    End Structure

    ''' <summary>
    ''' Which salary schedule records the placement control works with.
    ''' </summary>
    Public Enum PlacementMode
        Standard = 0
        Enhanced = 1
        PlacementOnly = 2
    End Enum

    ''' <summary>
    ''' One salary schedule as GetAllSalarySchedules reads it.
    ''' </summary>
    Public Structure SalarySchedule
        Public District As String
        Public Year As String
        Public ScheduleNumber As String
        Public ModelNumber As String
        Public Name As String
        Public Type As String
    End Structure

#End Region

#Region "Constants"

    ''' <summary>
    ''' Grid column that holds the code of a masterfile list.
    ''' </summary>
    Friend Const conColumnForCode As Integer = 0
    Friend Const conSortAscending As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Ascending

#End Region

#Region "Masterfiles read from the XDS at start"

    Friend Shared _DistrictsDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _CountryStateDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _CredentialsTypeDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _DegreeDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _ProgramGradDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _SubjectDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _SkillDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _ContractTypeDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _SeniorityClassDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _DistrictDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _FieldMasterDictionary As New Dictionary(Of String, IMasterfileRetriever)
    Friend Shared _CSSFDictionary As New Dictionary(Of String, IMasterfileRetriever)

    ''' <summary>
    ''' The GLDSYS district record of the user's district and year (see DoneGettingBackgroundMF).
    ''' </summary>
    Friend Shared CurrentDistRecord As TELTANORSystem.Databases.GLDSYS.DISTRICT
    Friend Shared _booDistrictFound As Boolean = False
    ''' <summary>
    ''' The account class fields of the user's district: FieldMnemonic, FieldName, Description.
    ''' </summary>
    Friend Shared _dtM_Field_Master As New DataTable
    ''' <summary>
    ''' "W" with global write access, "R" otherwise.
    ''' </summary>
    Friend Shared __GlobalSecurityFlag As String = "W"
    ''' <summary>
    ''' Set while an XDS masterfile request is outstanding, so that a second one waits.
    ''' </summary>
    Friend Shared __XDSBusy As Boolean = False

#End Region

#Region "Settings"

    Friend Shared SettingsQuikPeekColumnOrderDictionary As New Dictionary(Of String, String)
    Friend Shared SettingsQuikPeekColumnWidthDictionary As New Dictionary(Of String, String)
    Friend Shared SettingsQuikPeekDimensionsDictionary As New Dictionary(Of String, String)
    Friend Shared SettingsQuikPeekDataFormMappingDictionary As New Dictionary(Of String, String)
    Friend Shared SettingsShowInfoIcons As Boolean = True

    Friend Shared SettingsTreeForeColor As Color = Color.Black
    Friend Shared SettingsTreeBackColor As Color = Color.White
    Friend Shared SettingsTreeBold As Boolean = True

    ''' <summary>
    ''' Set by File, Clear Settings on Exit: the settings are then cleared instead of saved.
    ''' </summary>
    Friend Shared gbooClearSettings As Boolean = False

    Friend Shared frmDAPMFSettings_WindowState As String = ""
    Friend Shared frmDAPMFSettings_LocationX As String = ""
    Friend Shared frmDAPMFSettings_LocationY As String = ""
    Friend Shared frmDAPMFSettings_SizeW As String = ""
    Friend Shared frmDAPMFSettings_SizeH As String = ""
    Friend Shared frmDAPMFSettings_ReloadAfterUpdate As Boolean = False

    Friend Shared frmDAPNMFSettings_WindowState As String = ""
    Friend Shared frmDAPNMFSettings_LocationX As String = ""
    Friend Shared frmDAPNMFSettings_LocationY As String = ""
    Friend Shared frmDAPNMFSettings_SizeW As String = ""
    Friend Shared frmDAPNMFSettings_SizeH As String = ""
    Friend Shared frmDAPNMFSettings_ReloadAfterUpdate As Boolean = False

    ''' <summary>
    ''' Window bounds kept as "x,y,width,height"; column widths as "w1,w2,...". Empty = not kept.
    ''' </summary>
    Friend Shared frmPosRpts_LocSize As String = ""
    Friend Shared frmPosRptsDAP_LocSize As String = ""
    Friend Shared frmSSMF_LocSize As String = ""
    Friend Shared frmSSMF_ColumnWidths_A As String = ""
    Friend Shared frmSSMF_Benefits_ColumnWidths As String = ""
    Friend Shared frmSSNMF_LocSize As String = ""
    Friend Shared frmSSNMF_ColumnWidths_A As String = ""
    Friend Shared frmSSNMF_ColumnWidths_B As String = ""
    Friend Shared frmSSNMF_Benefits_ColumnWidths As String = ""
    Friend Shared FRMTT23MF_ColWidths As String = ""
    Friend Shared FRMTT23MF_LocSize As String = ""

    Friend Shared Sub ApplySettingFormLocSize(ByRef pstrLocSize As String, ByVal pstrKey As String, ByVal pstrDefault As String)
        pstrLocSize = QSSXDSProxy.SettingValue("GENERAL", pstrKey, pstrDefault)
    End Sub

    Friend Shared Sub ApplySettingFormColumnWidths(ByRef pstrColumnWidths As String, ByVal pstrKey As String)
        pstrColumnWidths = QSSXDSProxy.SettingValue("GENERAL", pstrKey, "")
    End Sub

    Friend Shared Sub SaveSettingFormLocSize(ByVal pstrLocSize As String, ByVal pstrKey As String)
        QSSXDSProxy.AddSettingsUpdate("GENERAL", pstrKey, pstrLocSize, pstrKey, False)
    End Sub

    Friend Shared Sub SaveSettingFormColumnWidths(ByVal pstrColumnWidths As String, ByVal pstrKey As String)
        QSSXDSProxy.AddSettingsUpdate("GENERAL", pstrKey, pstrColumnWidths, pstrKey, False)
    End Sub

    ''' <summary>
    ''' Places the form from a kept "x,y,width,height"; with pbooLocationOnly the size is left as it
    ''' is. A value that does not have four numbers is ignored.
    ''' </summary>
    Friend Shared Sub SetupFormLocSize(ByVal pForm As Form, ByVal pstrLocSize As String, Optional ByVal pbooLocationOnly As Boolean = False)
        Dim parts() As String = Split(pstrLocSize & "", ",")
        If parts.Length <> 4 Then Exit Sub
        For Each part As String In parts
            If Not IsNumeric(part) Then Exit Sub
        Next
        pForm.StartPosition = FormStartPosition.Manual
        pForm.Location = New Point(CInt(parts(0)), CInt(parts(1)))
        If Not pbooLocationOnly Then
            pForm.Size = New Size(CInt(parts(2)), CInt(parts(3)))
        End If
    End Sub

    Friend Shared Sub SaveFormLocSize(ByVal pForm As Form, ByRef pstrLocSize As String)
        pstrLocSize = pForm.Left.ToString & "," & pForm.Top.ToString & "," & pForm.Width.ToString & "," & pForm.Height.ToString
    End Sub

    ''' <summary>
    ''' Applies kept column widths ("w1,w2,...") to one or two grids and kept bounds to the form.
    ''' </summary>
    Friend Shared Sub SetupColumnsLocSize(ByVal pForm As Form, ByVal pGrid As DataGridView, ByVal pstrColumnWidths As String, ByVal pstrLocSize As String,
                                          Optional ByVal pGrid2 As DataGridView = Nothing, Optional ByVal pstrColumnWidths2 As String = "")
        SetupFormLocSize(pForm, pstrLocSize)
        ApplyColumnWidths(pGrid, pstrColumnWidths)
        ApplyColumnWidths(pGrid2, pstrColumnWidths2)
    End Sub

    Friend Shared Sub SaveColumnWidthsLocSize(ByVal pForm As Form, ByVal pGrid As DataGridView, ByRef pstrColumnWidths As String, ByRef pstrLocSize As String,
                                              Optional ByVal pGrid2 As DataGridView = Nothing, Optional ByRef pstrColumnWidths2 As String = "")
        If pForm.WindowState = FormWindowState.Normal Then
            SaveFormLocSize(pForm, pstrLocSize)
        End If
        If pGrid IsNot Nothing Then pstrColumnWidths = ColumnWidths(pGrid)
        If pGrid2 IsNot Nothing Then pstrColumnWidths2 = ColumnWidths(pGrid2)
    End Sub

    Private Shared Sub ApplyColumnWidths(ByVal pGrid As DataGridView, ByVal pstrColumnWidths As String)
        If pGrid Is Nothing OrElse String.IsNullOrEmpty(pstrColumnWidths) Then Exit Sub
        Dim widths() As String = Split(pstrColumnWidths, ",")
        For i As Integer = 0 To Math.Min(widths.Length, pGrid.Columns.Count) - 1
            If IsNumeric(widths(i)) AndAlso CInt(widths(i)) > 0 Then
                pGrid.Columns(i).Width = CInt(widths(i))
            End If
        Next
    End Sub

    Private Shared Function ColumnWidths(ByVal pGrid As DataGridView) As String
        Dim widths As New List(Of String)
        For Each col As DataGridViewColumn In pGrid.Columns
            widths.Add(col.Width.ToString)
        Next
        Return String.Join(",", widths.ToArray)
    End Function

#End Region

#Region "Start-up and tree"

    ''' <summary>
    ''' Set when the server has answered a tree, security or report request.
    ''' </summary>
    Friend Shared gblnResponseReceived As Boolean = False
    ''' <summary>
    ''' Seconds frmMain.DidServerRespond waits for an answer.
    ''' </summary>
    Friend Shared ConnectionWaitTime As Integer = 30

    Private Shared _UniqueNumber As Integer = 0

    ''' <summary>
    ''' A new number on every call ("1", "2", ...): makes the tree keys of masterfiles unique.
    ''' </summary>
    Friend Shared Function GetUniqueNumber() As String
        _UniqueNumber += 1
        Return _UniqueNumber.ToString
    End Function

    ''' <summary>
    ''' The payload of the user security request (03.01): the security ids of the masterfiles of
    ''' the tree, 4 characters each, in tree order (folders left out).
    ''' </summary>
    Friend Shared ReadOnly Property TreeData() As String
        Get
            Dim sb As New System.Text.StringBuilder
            Try
                For Each ln As LinkNode In GlobalServerCalls.GetTreeRecsAsLinkNodes()
                    If ln IsNot Nothing AndAlso ln.RecordType <> "G" Then
                        sb.Append(ln.SecurityID.PadRight(4))
                    End If
                Next
            Catch ex As Exception
            End Try
            Return sb.ToString
        End Get
    End Property

    ''' <summary>
    ''' The key fields of an XDS masterfile for its primary key: up to four fields, each given as
    ''' name, start, length and two texts. Fields without a name are left out; each kept field is
    ''' "name|start|length|text1|text2".
    ''' </summary>
    Friend Shared Function SetListDisplay(ByVal Name1 As String, ByVal Start1 As Integer, ByVal Len1 As Integer, ByVal Text1a As String, ByVal Text1b As String,
                                          ByVal Name2 As String, ByVal Start2 As Integer, ByVal Len2 As Integer, ByVal Text2a As String, ByVal Text2b As String,
                                          ByVal Name3 As String, ByVal Start3 As Integer, ByVal Len3 As Integer, ByVal Text3a As String, ByVal Text3b As String,
                                          ByVal Name4 As String, ByVal Start4 As Integer, ByVal Len4 As Integer, ByVal Text4a As String, ByVal Text4b As String) As String()
        Dim fields As New List(Of String)
        If Name1 <> "" Then fields.Add(Name1 & "|" & Start1 & "|" & Len1 & "|" & Text1a & "|" & Text1b)
        If Name2 <> "" Then fields.Add(Name2 & "|" & Start2 & "|" & Len2 & "|" & Text2a & "|" & Text2b)
        If Name3 <> "" Then fields.Add(Name3 & "|" & Start3 & "|" & Len3 & "|" & Text3a & "|" & Text3b)
        If Name4 <> "" Then fields.Add(Name4 & "|" & Start4 & "|" & Len4 & "|" & Text4a & "|" & Text4b)
        Return fields.ToArray
    End Function

    ''' <summary>
    ''' Asks the user for a text (frmUserMsg); "" when the dialog is closed without OK.
    ''' </summary>
    Friend Shared Function GetUserMsg(ByVal pstrPrompt As String) As String
        Using frm As New frmUserMsg(pstrPrompt)
            Return frm.GetUserMsg()
        End Using
    End Function

    ''' <summary>
    ''' Same as EntryPoint.SplitRecords.
    ''' </summary>
    Friend Shared Function SplitRecords(ByVal A() As String, ByVal reclen As Integer, Optional ByVal IncludeEmptyRecords As Boolean = False) As String()
        Return EntryPoint.SplitRecords(A, reclen, IncludeEmptyRecords)
    End Function

#End Region

#Region "Lookup caches filled by the server calls"

    Friend Shared _JobCodes() As TELTANORSystem.Databases.PERPAY.M_JOB_CODE
    Friend Shared _JobCodeDist As String = ""
    Friend Shared _JobCategories() As TELTANORSystem.Databases.PERPAY.M_JOB_CAT
    Friend Shared _JobCatDist As String = ""
    Friend Shared _JobAllocations() As TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ
    Friend Shared _JobAllocationDist As String = ""
    Friend Shared _Locations() As TELTANORSystem.Databases.PERPAY.LOCATION
    Friend Shared _LocationDist As String = ""
    Friend Shared _WorkCalendar() As TELTANORSystem.Databases.PERPAY.D_CALENDAR
    Friend Shared _WorkCalDist As String = ""
    Friend Shared _WorkCalYear As String = ""
    Friend Shared _Positions() As TELTANORSystem.Databases.PERPAY.D_PC_POSITION
    Friend Shared _PositionsOriginal() As TELTANORSystem.Databases.PERPAY.D_DIST_POSITION
    Friend Shared _PositionDist As String = ""
    Friend Shared _PositionYear As String = ""
    Friend Shared _Experience() As TELTANORSystem.Databases.PERPAY.M_EXP_TYPE
    Friend Shared _ExperienceDist As String = ""
    Friend Shared _BonusCode() As TELTANORSystem.Databases.PERPAY.M_PC_BONUS_CODE
    Friend Shared _BonusCodeDist As String = ""
    Friend Shared _BonusCodeYear As String = ""
    Friend Shared _TestCodes() As TELTANORSystem.Databases.PERPAY.TestMaster
    Friend Shared _TestInfoDist As String = ""
    Friend Shared _PayBonusCode() As TELTANORSystem.Databases.PERPAY.M_BONUS_CODE
    Friend Shared _SalSchedule() As SalarySchedule
    Friend Shared _SalScheduleDist As String = ""
    Friend Shared _SalScheduleYear As String = ""
    Friend Shared _SalScheduleMode As PlacementMode = PlacementMode.Enhanced
    Friend Shared _BenefitDBExists As Boolean = False
    Friend Shared _SalSchedExists As Boolean = False
    ''' <summary>
    ''' Most recently used account classes, newest first.
    ''' </summary>
    Friend Shared __mruAccounts() As String
    Friend Shared __ErrorMessage As String = ""

    Friend Shared _OrgLevels As New DataTable
    Friend Shared _OrgLevelFormats As New DataTable
    Friend Shared _HRSPAYTables As New DataTable
    Friend Shared _HRSPAYTablesFields As New DataTable
    Friend Shared _PayCodeDataTable As New DataTable
    Friend Shared _ExpectedPayPeriodsDataTable As New DataTable
    Friend Shared _PERulesFields As New DataTable
    Friend Shared _VolDedDataTable As New DataTable
    Friend Shared _StatDedDistCodes As New DataTable
    Friend Shared _PayTypesDT As New DataTable
    Friend Shared _PayBonusCodeDT As New DataTable

    ''' <summary>
    ''' Gives _PayBonusCodeDT its columns (Code, Name, Description) the first time.
    ''' </summary>
    Friend Shared Sub SetupBonusCodeDT()
        AddCodeNameDescriptionColumns(_PayBonusCodeDT)
    End Sub

    ''' <summary>
    ''' Gives _PayTypesDT its columns (Code, Name, Description) the first time.
    ''' </summary>
    Friend Shared Sub SetupPayTypeDT()
        AddCodeNameDescriptionColumns(_PayTypesDT)
    End Sub

    Private Shared Sub AddCodeNameDescriptionColumns(ByVal pTable As DataTable)
        If pTable.Columns.Count = 0 Then
            pTable.Columns.Add("Code", GetType(String))
            pTable.Columns.Add("Name", GetType(String))
            pTable.Columns.Add("Description", GetType(String))
        End If
    End Sub

#End Region

End Class
