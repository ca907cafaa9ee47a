Option Explicit On

Imports System
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

''' <summary>
''' Keeps the mass-change settings for the user's district in one shared array. The array is loaded
''' from the server store the first time the class is used and is written back only when
''' SaveSettings is called. Lookup, add and delete act only on entries whose District and Year equal
''' TELTANORClass.UserDiNo and UserYear at the time of the call.
''' </summary>
Friend NotInheritable Class SaveMassSettings

#Region "Mass Change Code Types"
    ''' <summary>
    ''' The old stored format holds these members as numbers. LoadSettings copies them by number
    ''' into the other layout's CodeType, so renumbering a member changes which code an old saved
    ''' entry maps to.
    ''' </summary>
    Friend Enum CodeType
        RegularWorkDay = 0
        HalfDay = 1
        NonWorkDay = 2
        PaidHoliday = 3
        SpecialNonWorkDay = 4
        QuarterDay = 5
        VacationDay = 6
    End Enum
#End Region

#Region "Dates Types"
    ''' <summary>
    ''' Same rule as CodeType: when old entries are migrated, only the numeric values carry across.
    ''' </summary>
    Friend Enum DatesType
        CurrentMonth = 0
        WholeYear = 1
        DateRanges = 2
    End Enum
#End Region

#Region "Mass Change Settings Layout"
    ''' <summary>
    ''' Shape of the settings held in the old MASSCHANGE value, kept so LoadSettings can read and
    ''' convert it. BinaryFormatter records the private fields by name and type, so renaming,
    ''' retyping or removing any of them makes old stored strings unreadable. This type and its
    ''' array are also on the binder's allow list.
    ''' </summary>
    <Serializable()> _
    Friend Class SettingsLayout
        Private _SavedName As String
        Private _District As String
        Private _Year As String
        Private _SelectedCode As CodeType
        Private _SundaySelected As Boolean
        Private _MondaySelected As Boolean
        Private _TuesdaySelected As Boolean
        Private _WednesdaySelected As Boolean
        Private _ThursdaySelected As Boolean
        Private _FridaySelected As Boolean
        Private _SaturdaySelected As Boolean
        Private _SelectedDateType As DatesType
        ''' <summary>
        ''' Four From/To pairs; migration copies each pair field for field into the new layout, with
        ''' no check on their order or on empty values.
        ''' </summary>
        Private _DateRange1From As Date
        Private _DateRange1To As Date
        Private _DateRange2From As Date
        Private _DateRange2To As Date
        Private _DateRange3From As Date
        Private _DateRange3To As Date
        Private _DateRange4From As Date
        Private _DateRange4To As Date

        Public Property SavedName() As String
            Get
                Return _SavedName
            End Get
            Set(ByVal value As String)
                _SavedName = value
            End Set
        End Property

        Public Property District() As String
            Get
                Return _District
            End Get
            Set(ByVal value As String)
                _District = value
            End Set
        End Property

        Public Property Year() As String
            Get
                Return _Year
            End Get
            Set(ByVal value As String)
                _Year = value
            End Set
        End Property

        Public Property SelectedCode() As CodeType
            Get
                Return _SelectedCode
            End Get
            Set(ByVal value As CodeType)
                _SelectedCode = value
            End Set
        End Property

        Public Property SundaySelected() As Boolean
            Get
                Return _SundaySelected
            End Get
            Set(ByVal value As Boolean)
                _SundaySelected = value
            End Set
        End Property

        Public Property MondaySelected() As Boolean
            Get
                Return _MondaySelected
            End Get
            Set(ByVal value As Boolean)
                _MondaySelected = value
            End Set
        End Property

        Public Property TuesdaySelected() As Boolean
            Get
                Return _TuesdaySelected
            End Get
            Set(ByVal value As Boolean)
                _TuesdaySelected = value
            End Set
        End Property

        Public Property WednesdaySelected() As Boolean
            Get
                Return _WednesdaySelected
            End Get
            Set(ByVal value As Boolean)
                _WednesdaySelected = value
            End Set
        End Property

        Public Property ThursdaySelected() As Boolean
            Get
                Return _ThursdaySelected
            End Get
            Set(ByVal value As Boolean)
                _ThursdaySelected = value
            End Set
        End Property

        Public Property FridaySelected() As Boolean
            Get
                Return _FridaySelected
            End Get
            Set(ByVal value As Boolean)
                _FridaySelected = value
            End Set
        End Property

        Public Property SaturdaySelected() As Boolean
            Get
                Return _SaturdaySelected
            End Get
            Set(ByVal value As Boolean)
                _SaturdaySelected = value
            End Set
        End Property

        Public Property SelectedDateType() As DatesType
            Get
                Return _SelectedDateType
            End Get
            Set(ByVal value As DatesType)
                _SelectedDateType = value
            End Set
        End Property

        Public Property DateRange1From() As Date
            Get
                Return _DateRange1From
            End Get
            Set(ByVal value As Date)
                _DateRange1From = value
            End Set
        End Property

        Public Property DateRange1To() As Date
            Get
                Return _DateRange1To
            End Get
            Set(ByVal value As Date)
                _DateRange1To = value
            End Set
        End Property

        Public Property DateRange2From() As Date
            Get
                Return _DateRange2From
            End Get
            Set(ByVal value As Date)
                _DateRange2From = value
            End Set
        End Property

        Public Property DateRange2To() As Date
            Get
                Return _DateRange2To
            End Get
            Set(ByVal value As Date)
                _DateRange2To = value
            End Set
        End Property

        Public Property DateRange3From() As Date
            Get
                Return _DateRange3From
            End Get
            Set(ByVal value As Date)
                _DateRange3From = value
            End Set
        End Property

        Public Property DateRange3To() As Date
            Get
                Return _DateRange3To
            End Get
            Set(ByVal value As Date)
                _DateRange3To = value
            End Set
        End Property

        Public Property DateRange4From() As Date
            Get
                Return _DateRange4From
            End Get
            Set(ByVal value As Date)
                _DateRange4From = value
            End Set
        End Property

        Public Property DateRange4To() As Date
            Get
                Return _DateRange4To
            End Get
            Set(ByVal value As Date)
                _DateRange4To = value
            End Set
        End Property

    End Class
#End Region

#Region "Class Variables"
    ''' <summary>
    ''' The working set read from the store; it is Nothing when the store held no new-format value.
    ''' Every public method reads or replaces this same array, and AddSettings and DeleteSetting
    ''' change it in memory only.
    ''' </summary>
    Private Shared _AllSettings() As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout
    ''' <summary>
    ''' Holds the deserialized old-format array; it is set only while LoadSettings migrates and is
    ''' not read anywhere else in this class.
    ''' </summary>
    Private Shared _OldAllSettings() As SettingsLayout
#End Region

    ''' <summary>
    ''' Runs once, before the first use of any shared member, so the array reflects the district
    ''' number current at that moment. After a change of district, LoadSettings must be called again
    ''' to read the other district's value.
    ''' </summary>
    Shared Sub New()
        LoadSettings()
    End Sub

#Region "DropdownNames()"
    ''' <summary>
    ''' Builds a dropdown list whose first item is blank. With three stored entries of which two
    ''' match the user's district and year, the result is {"", name1, name2} in stored order. With
    ''' no match or no settings it is the one-item array {""}. Names are returned untrimmed.
    ''' </summary>
    Public Shared Function DropdownNames() As String()
        Dim i As Integer = 0
        Dim aryNames(0) As String
        aryNames(0) = ""

        If IsNothing(_AllSettings) = False Then
            For Each a As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout In _AllSettings
                If a.District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo AndAlso a.Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
                    i += 1
                    ' Grows the array by one per match; index 0 keeps the blank, so the first name
                    ' lands at index 1.
                    ReDim Preserve aryNames(i)
                    aryNames(i) = a.SavedName
                End If
            Next
        End If

        Return aryNames
    End Function

#End Region

#Region "GetSettings()"
    ''' <summary>
    ''' Returns the first entry whose trimmed name equals the trimmed argument and whose District
    ''' and Year equal the user's, or Nothing when there is no such entry.
    ''' </summary>
    Public Shared Function GetSettings(ByVal pName As String) As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout

        Try
            ' A blank name or an empty store jumps straight to Nothing. A Nothing name throws on
            ' Trim, the Catch swallows it, and the result is also Nothing.
            If pName.Trim = "" Then GoTo DefaultTo
            If IsNothing(_AllSettings) = True Then GoTo DefaultTo

            For Each a As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout In _AllSettings
                ' Only the names are trimmed; District and Year must match exactly.
                If a.District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo AndAlso a.Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear AndAlso pName.Trim = a.SavedName.Trim Then
                    Return a
                End If
            Next

        Catch ex As Exception
        End Try
' Reached by the GoTo jumps, by a loop that finds no match, and after any caught exception.
DefaultTo:
        Return Nothing
    End Function
#End Region

#Region "AddSettings()"
    ''' <summary>
    ''' Saves the form's current choices under pName for the user's district and year. Matching
    ''' entries are overwritten; otherwise one entry is appended. Nothing is written to the store
    ''' here, so SaveSettings must be called afterwards. Any exception is swallowed.
    ''' </summary>
    Public Shared Sub AddSettings(ByVal pName As String, ByRef pForm As frmMassChange)
        Try
            Dim blnFound As Boolean = False

            If IsNothing(_AllSettings) = False Then
                For Each aSetting As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout In _AllSettings
                    ' The loop does not stop at the first match, so every entry with the same
                    ' trimmed name, district and year receives the same values.
                    If aSetting.SavedName.Trim = pName.Trim AndAlso aSetting.District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo AndAlso aSetting.Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
                        blnFound = True

                        ' Stores the name trimmed, so a name saved with surrounding spaces is
                        ' normalized on update.
                        aSetting.SavedName = pName.Trim
                        aSetting.District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                        aSetting.Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear

                        ' The option buttons are tested in a fixed order and each checked one
                        ' overwrites the code. If several are checked, the last in this order
                        ' wins; if none is checked, the entry keeps its previous code.
                        If pForm.btnRW.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.RegularWorkDay
                        End If

                        If pForm.btnHW.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.HalfDay
                        End If

                        If pForm.btnNW.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.NonWorkDay
                        End If

                        If pForm.btnPH.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.PaidHoliday
                        End If

                        If pForm.btnSN.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.SpecialNonWorkDay
                        End If

                        If pForm.btnQW.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.QuarterDay
                        End If

                        If pForm.btnPV.Checked = True Then
                            aSetting.SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.VacationDay
                        End If

                        ' Clears all seven day flags first because the checks below only ever set
                        ' True; without this, a day unticked on the form would stay selected.
                        aSetting.SundaySelected = False
                        aSetting.MondaySelected = False
                        aSetting.TuesdaySelected = False
                        aSetting.WednesdaySelected = False
                        aSetting.ThursdaySelected = False
                        aSetting.FridaySelected = False
                        aSetting.SaturdaySelected = False

                        If pForm.chkSun.Checked = True Then
                            aSetting.SundaySelected = True
                        End If

                        If pForm.chkMon.Checked = True Then
                            aSetting.MondaySelected = True
                        End If

                        If pForm.chkTue.Checked = True Then
                            aSetting.TuesdaySelected = True
                        End If

                        If pForm.chkWed.Checked = True Then
                            aSetting.WednesdaySelected = True
                        End If

                        If pForm.chkThu.Checked = True Then
                            aSetting.ThursdaySelected = True
                        End If

                        If pForm.chkFri.Checked = True Then
                            aSetting.FridaySelected = True
                        End If

                        If pForm.chkSat.Checked = True Then
                            aSetting.SaturdaySelected = True
                        End If

                        ' As with the code, if no date option is checked the previous date type
                        ' stays in place.
                        If pForm.rbnCurrentMonth.Checked = True Then
                            aSetting.SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.CurrentMonth
                        End If

                        If pForm.rbnWholeYear.Checked = True Then
                            aSetting.SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.WholeYear
                        End If

                        If pForm.rbnDateRanges.Checked = True Then
                            aSetting.SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.DateRanges
                        End If

                        ' Each of the eight pickers is stored as its date when isZeroDate reports
                        ' it holds one. Otherwise the picker class's ZERO_DATE is stored, so empty
                        ' ranges are saved as that value.
                        If isZeroDate(pForm.dtpRangeFrom1.DateOnScreen) = False Then
                            aSetting.DateRange1From = pForm.dtpRangeFrom1.DateOnScreen
                        Else
                            aSetting.DateRange1From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeTo1.DateOnScreen) = False Then
                            aSetting.DateRange1To = pForm.dtpRangeTo1.DateOnScreen
                        Else
                            aSetting.DateRange1To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeFrom2.DateOnScreen) = False Then
                            aSetting.DateRange2From = pForm.dtpRangeFrom2.DateOnScreen
                        Else
                            aSetting.DateRange2From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeTo2.DateOnScreen) = False Then
                            aSetting.DateRange2To = pForm.dtpRangeTo2.DateOnScreen
                        Else
                            aSetting.DateRange2To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeFrom3.DateOnScreen) = False Then
                            aSetting.DateRange3From = pForm.dtpRangeFrom3.DateOnScreen
                        Else
                            aSetting.DateRange3From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeTo3.DateOnScreen) = False Then
                            aSetting.DateRange3To = pForm.dtpRangeTo3.DateOnScreen
                        Else
                            aSetting.DateRange3To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeFrom4.DateOnScreen) = False Then
                            aSetting.DateRange4From = pForm.dtpRangeFrom4.DateOnScreen
                        Else
                            aSetting.DateRange4From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If

                        If isZeroDate(pForm.dtpRangeTo4.DateOnScreen) = False Then
                            aSetting.DateRange4To = pForm.dtpRangeTo4.DateOnScreen
                        Else
                            aSetting.DateRange4To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        End If


                    End If
                Next
            End If

            ' Appends only when the loop above matched no entry.
            If blnFound = False Then
                'add it
                Dim intUseIndex As Integer = 0
                ' An absent or empty array is replaced by a one-element array; otherwise the array
                ' grows by one and keeps its contents. For example, with entries at 0..2, UBound
                ' is 2 and the new entry goes to index 3.
                If IsNothing(_AllSettings) = True Then
                    intUseIndex = 0
                    ReDim _AllSettings(intUseIndex)
                Else
                    If _AllSettings.Length = 0 Then
                        intUseIndex = 0
                        ReDim _AllSettings(intUseIndex)
                    Else
                        intUseIndex = UBound(_AllSettings) + 1
                        ReDim Preserve _AllSettings(intUseIndex)
                    End If
                End If

                ' A new object is created and then filled from the form by the same rules as the
                ' update path.
                _AllSettings(intUseIndex) = New TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout
                With _AllSettings(intUseIndex)

                    .SavedName = pName.Trim
                    .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                    .Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear

                    If pForm.btnRW.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.RegularWorkDay
                    End If

                    If pForm.btnHW.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.HalfDay
                    End If

                    If pForm.btnNW.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.NonWorkDay
                    End If

                    If pForm.btnPH.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.PaidHoliday
                    End If

                    If pForm.btnSN.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.SpecialNonWorkDay
                    End If

                    If pForm.btnQW.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.QuarterDay
                    End If

                    If pForm.btnPV.Checked = True Then
                        .SelectedCode = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.VacationDay
                    End If

                    ' Only ticked days are assigned; unticked ones keep whatever value the new
                    ' object starts with.
                    If pForm.chkSun.Checked = True Then
                        .SundaySelected = True
                    End If

                    If pForm.chkMon.Checked = True Then
                        .MondaySelected = True
                    End If

                    If pForm.chkTue.Checked = True Then
                        .TuesdaySelected = True
                    End If

                    If pForm.chkWed.Checked = True Then
                        .WednesdaySelected = True
                    End If

                    If pForm.chkThu.Checked = True Then
                        .ThursdaySelected = True
                    End If

                    If pForm.chkFri.Checked = True Then
                        .FridaySelected = True
                    End If

                    If pForm.chkSat.Checked = True Then
                        .SaturdaySelected = True
                    End If

                    If pForm.rbnCurrentMonth.Checked = True Then
                        .SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.CurrentMonth
                    End If

                    If pForm.rbnWholeYear.Checked = True Then
                        .SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.WholeYear
                    End If

                    If pForm.rbnDateRanges.Checked = True Then
                        .SelectedDateType = TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType.DateRanges
                    End If

                    If isZeroDate(pForm.dtpRangeFrom1.DateOnScreen) = False Then
                        .DateRange1From = pForm.dtpRangeFrom1.DateOnScreen
                    Else
                        .DateRange1From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeTo1.DateOnScreen) = False Then
                        .DateRange1To = pForm.dtpRangeTo1.DateOnScreen
                    Else
                        .DateRange1To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeFrom2.DateOnScreen) = False Then
                        .DateRange2From = pForm.dtpRangeFrom2.DateOnScreen
                    Else
                        .DateRange2From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeTo2.DateOnScreen) = False Then
                        .DateRange2To = pForm.dtpRangeTo2.DateOnScreen
                    Else
                        .DateRange2To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeFrom3.DateOnScreen) = False Then
                        .DateRange3From = pForm.dtpRangeFrom3.DateOnScreen
                    Else
                        .DateRange3From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeTo3.DateOnScreen) = False Then
                        .DateRange3To = pForm.dtpRangeTo3.DateOnScreen
                    Else
                        .DateRange3To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeFrom4.DateOnScreen) = False Then
                        .DateRange4From = pForm.dtpRangeFrom4.DateOnScreen
                    Else
                        .DateRange4From = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                    If isZeroDate(pForm.dtpRangeTo4.DateOnScreen) = False Then
                        .DateRange4To = pForm.dtpRangeTo4.DateOnScreen
                    Else
                        .DateRange4To = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                    End If

                End With

            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "LoadSettings()"
    ''' <summary>
    ''' Reads this district's settings from the server store. Any old-format value is converted
    ''' first: its array is copied field by field into new-layout objects, written under
    ''' WCMASSCHANGE, and the MASSCHANGE property is then overwritten with an empty string. Finally
    ''' the new property is read into _AllSettings. Every exception, including a type refused by the
    ''' binder, is swallowed, and _AllSettings keeps whatever it held at that point.
    ''' </summary>
    Public Shared Sub LoadSettings()
        Try
            Dim rtn As String
            ' The stored name joins a fixed prefix with the district number, so each district has
            ' its own value; district 12, for example, reads "$DistrictWCMCODI12".
            Dim strVariableName As String = "$DistrictWCMCODI" & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            Dim sos As New SerializedObjectSaver(EntryPoint._MySocketProxy)

            rtn = sos.RetrieveSerializedObject(strVariableName, "MASSCHANGE", 0)
            ' A missing or blank old value means there is nothing to migrate.
            If IsNothing(rtn) = False AndAlso rtn.Trim <> "" Then
                _OldAllSettings = CType(DeserializeObject(rtn), SettingsLayout())

                ' Starts at -1 so the first pass writes index 0. ReDim Preserve sizes the array to
                ' one slot per old entry seen so far, and every slot is then overwritten, so the
                ' result has exactly as many entries as the old array.
                Dim intIDX As Integer = -1
                For Each aSetting As SettingsLayout In _OldAllSettings
                    intIDX += 1
                    ReDim Preserve _AllSettings(intIDX)

                    _AllSettings(intIDX) = New TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout
                    With _AllSettings(intIDX)
                        .DateRange1From = aSetting.DateRange1From
                        .DateRange1To = aSetting.DateRange1To

                        .DateRange2From = aSetting.DateRange2From
                        .DateRange2To = aSetting.DateRange2To

                        .DateRange3From = aSetting.DateRange3From
                        .DateRange3To = aSetting.DateRange3To

                        .DateRange4From = aSetting.DateRange4From
                        .DateRange4To = aSetting.DateRange4To

                        .District = aSetting.District
                        .FridaySelected = aSetting.FridaySelected
                        .MondaySelected = aSetting.MondaySelected

                        .SaturdaySelected = aSetting.SaturdaySelected
                        .SavedName = aSetting.SavedName

                        .SelectedCode = aSetting.SelectedCode
                        .SelectedDateType = aSetting.SelectedDateType

                        .SundaySelected = aSetting.SundaySelected
                        .ThursdaySelected = aSetting.ThursdaySelected

                        .TuesdaySelected = aSetting.TuesdaySelected
                        .WednesdaySelected = aSetting.WednesdaySelected

                        .Year = aSetting.Year

                    End With
                Next

                ' The converted array is written under WCMASSCHANGE before the old value is
                ' blanked, so a failure in between leaves the old data in place to migrate on the
                ' next load. Any value already stored under the new property is replaced by the
                ' migrated set.
                SaveSettings()

                Dim strVariableValue As String = ""
                sos = New SerializedObjectSaver(EntryPoint._MySocketProxy)
                strVariableName = "$DistrictWCMCODI" & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo

                ' Blanking the old property makes the check above find an empty value next time,
                ' so migration happens once.
                sos.SaveSerializedObject(strVariableName, "MASSCHANGE", strVariableValue)

            End If

            'new version is an array of settings with this property
            rtn = sos.RetrieveSerializedObject(strVariableName, "WCMASSCHANGE", 0)
            ' The new property is re-read even right after migrating, so _AllSettings ends up
            ' holding freshly deserialized objects; a missing or blank value sets it to Nothing.
            If IsNothing(rtn) = True OrElse rtn.Trim = "" Then
                _AllSettings = Nothing
            Else
                ' If the stored value deserializes to any other type, the cast throws and the
                ' Catch swallows it.
                _AllSettings = CType(DeserializeObject(rtn), TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout())
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "SaveSettings()"
    ''' <summary>
    ''' Serializes every entry in the shared array, for every year, into one Base64 string stored
    ''' under this district's WCMASSCHANGE property.
    ''' </summary>
    Public Shared Sub SaveSettings()
        Try
            ' When nothing was loaded or added, the stored value is left untouched. An empty
            ' array, as left by deleting the last entry, is not Nothing and is written.
            If _AllSettings Is Nothing Then Exit Sub

            Dim strVariableValue As String = ""
            ' SerializeObject returns Nothing for a non-serializable type, and that Nothing would
            ' then be passed on as the value.
            strVariableValue = SerializeObject(_AllSettings)

            Dim sos As New SerializedObjectSaver(EntryPoint._MySocketProxy)
            Dim strVariableName As String = "$DistrictWCMCODI" & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo

            sos.SaveSerializedObject(strVariableName, "WCMASSCHANGE", strVariableValue)

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "DeleteSetting()"
    ''' <summary>
    ''' Removes, from the in-memory array only, entries whose trimmed name equals holdName and whose
    ''' District and Year match the user's; SaveSettings must be called to persist. A Nothing array
    ''' makes the For Each throw, the Catch swallows it, and nothing changes.
    ''' </summary>
    Public Shared Sub DeleteSetting(ByVal holdName As String)
        Try
            Dim intIDX As Integer = -1
            For Each aSetting As TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout In _AllSettings
                intIDX += 1
                If aSetting.SavedName.Trim = holdName.Trim AndAlso aSetting.District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo AndAlso aSetting.Year = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
                    ' RemoveAt returns a new, shorter array that replaces the shared one. The For
                    ' Each keeps enumerating the array it started with, and intIDX counts
                    ' positions in that original array.
                    _AllSettings = RemoveAt(_AllSettings, intIDX)
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "SerializeObject()"
    ''' <summary>
    ''' Turns a serializable object into Base64 text of its BinaryFormatter bytes, the form the
    ''' store keeps. DeserializeObject turns that string back into the same array type.
    ''' </summary>
    Public Shared Function SerializeObject(ByVal o As Object) As String
        ' Returns Nothing instead of throwing for a type not marked serializable; a Nothing
        ' argument throws here because GetType is called on it.
        If Not o.GetType().IsSerializable Then Return Nothing

        Using stream As New MemoryStream
            Dim formatter As New BinaryFormatter
            formatter.Serialize(stream, o)
            Return Convert.ToBase64String(stream.ToArray)
        End Using
    End Function
#End Region

#Region "DeserializeObject()"
    ''' <summary>
    ''' Reverses SerializeObject: it decodes the Base64, then deserializes with the SettingsBinder
    ''' attached. Invalid Base64 or a refused type throws to the caller.
    ''' </summary>
    Private Shared Function DeserializeObject(ByVal str As String) As Object
        Dim arr As Byte() = Convert.FromBase64String(str)
        Using stream As New MemoryStream(arr)
            Dim formatter As New BinaryFormatter
            ' The binder must be set before Deserialize, because the formatter consults it for
            ' each type named in the stream.
            formatter.Binder = New SettingsBinder
            Return formatter.Deserialize(stream)
        End Using
    End Function
#End Region

#Region "SettingsBinder"
    ''' <summary>Binds only the types the saved settings are made of; any other type in a stored string is refused.</summary>
    Private NotInheritable Class SettingsBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Lists both layouts, their arrays and their enums, because the formatter asks the binder
        ''' separately for the array type, the element type and each enum field type found in the
        ''' stream.
        ''' </summary>
        Private Shared ReadOnly _AllowedTypes() As Type = {GetType(SettingsLayout()), GetType(SettingsLayout), GetType(CodeType), GetType(DatesType), _
            GetType(TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout()), _
            GetType(TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout), _
            GetType(TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType), _
            GetType(TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.DatesType)}

        ''' <summary>
        ''' Returns the allowed type whose full name equals typeName. assemblyName is not compared,
        ''' so the lookup depends on full names alone.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            For Each t As Type In _AllowedTypes
                If t.FullName = typeName Then Return t
            Next
            ' Throwing aborts the whole Deserialize call, so a single unlisted type makes the
            ' stored string unreadable rather than partly loaded.
            Throw New System.Runtime.Serialization.SerializationException("Type not allowed in saved settings: " & typeName)
        End Function
    End Class
#End Region

#Region "RemoveAt()"
    ''' <summary>
    ''' Returns a new array one element shorter, with the element at index left out; the input is
    ''' not changed. For a five-element array (0..4) and index 2, arrLen is 4, elements 0..1 are
    ''' copied, and elements 3..4 land at 2..3.
    ''' </summary>
    Private Shared Function RemoveAt(Of T)(ByVal arr() As T, ByVal index As Integer) As T()
        Dim uBound0 As Integer = arr.GetUpperBound(0)
        Dim lBound0 As Integer = arr.GetLowerBound(0)
        ' Upper minus lower bound is one less than the length, which is the size the output needs.
        Dim arrLen As Integer = uBound0 - lBound0

        ' Checked first, so an invalid index throws with the allowed range in its message instead
        ' of failing inside Array.Copy.
        If index < lBound0 OrElse index > uBound0 Then
            Throw New ArgumentOutOfRangeException( _
                String.Format("Index must be from {0} to {1}.", lBound0, uBound0))
        End If

        ' For a one-element array arrLen is 0, so this declares outArr(-1), an empty array, and
        ' both copies below move nothing.
        Dim outArr(arrLen - 1) As T        'Create an output array that has one less element than the input array
        ' Copies the elements that come before index.
        Array.Copy(arr, 0, outArr, 0, index)
        ' uBound0 - index is the number of elements after index; they shift down by one position.
        Array.Copy(arr, index + 1, outArr, index, uBound0 - index)

        Return outArr
    End Function
#End Region

End Class
