' Holds the fields of one copy-schedule request as strings and returns each one at a fixed width,
' so a caller gets a predictable layout for every field. Each field has a private backing string
' and a matching length constant. Setters store input unchanged, and all width formatting happens
' when a property is read, so fields can be set in any order. Some getters depend on other fields:
' Increase and IncreaseType are blanked unless CopyRule is "A", and the business-unit fields of a
' numbered group are blanked when that group's year is blank.
Imports System.Data.SqlClient
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetControls
Imports TELTANORSystem.TELTANORNetDatabases

Partial Public NotInheritable Class GlobalServerCalls


    Partial Public Class CopyScheduleCall

#Region " Data Elements "
		''' <summary>
		''' Every backing field starts as an empty string rather than Nothing, so a getter always
		''' has a string to pass to GetFixedLengthString, even for a field that was never assigned.
		''' </summary>
		Private _MFID As String = ""
		Private _Di As String = ""
		Private _FY As String = ""
		Private _CopyRule As String = ""
		''' <summary>
		''' Raw increase value, stored as given. The Increase getter emits it only when CopyRule
		''' reads "A"; otherwise the getter returns blanks, whatever is stored here.
		''' </summary>
		Private _Increase As String = ""
		Private _IncreaseType As String = ""
		Private _ActionCode As String = ""
		''' <summary>
		''' Backing value for the 19-character ALLFiller field, which is read through the same
		''' space-fill formatting as the other text fields.
		''' </summary>
		Private _ALLFiller As String = ""
		Private _ALLFromYear4 As String = ""
		Private _ALLToYear4 As String = ""
		''' <summary>
		''' Ten numbered business-unit groups follow, with six fields each: from year, from BU, to
		''' year, to BU, projection amount and projection type. The suffix links each field to its
		''' own group's year gating in the getters.
		''' </summary>
		Private _BUFromYear4_1 As String = ""
		Private _BUFromBU_1 As String = ""
		Private _BUToYear4_1 As String = ""
		Private _BUToBU_1 As String = ""
		Private _BUProjectionAmt_1 As String = ""
		Private _BUProjectionType_1 As String = ""
		Private _BUFromYear4_2 As String = ""
		Private _BUFromBU_2 As String = ""
		Private _BUToYear4_2 As String = ""
		Private _BUToBU_2 As String = ""
		Private _BUProjectionAmt_2 As String = ""
		Private _BUProjectionType_2 As String = ""
		Private _BUFromYear4_3 As String = ""
		Private _BUFromBU_3 As String = ""
		Private _BUToYear4_3 As String = ""
		Private _BUToBU_3 As String = ""
		Private _BUProjectionAmt_3 As String = ""
		Private _BUProjectionType_3 As String = ""
		Private _BUFromYear4_4 As String = ""
		Private _BUFromBU_4 As String = ""
		Private _BUToYear4_4 As String = ""
		Private _BUToBU_4 As String = ""
		Private _BUProjectionAmt_4 As String = ""
		Private _BUProjectionType_4 As String = ""
		Private _BUFromYear4_5 As String = ""
		Private _BUFromBU_5 As String = ""
		Private _BUToYear4_5 As String = ""
		Private _BUToBU_5 As String = ""
		Private _BUProjectionAmt_5 As String = ""
		Private _BUProjectionType_5 As String = ""
		Private _BUFromYear4_6 As String = ""
		Private _BUFromBU_6 As String = ""
		Private _BUToYear4_6 As String = ""
		Private _BUToBU_6 As String = ""
		Private _BUProjectionAmt_6 As String = ""
		Private _BUProjectionType_6 As String = ""
		Private _BUFromYear4_7 As String = ""
		Private _BUFromBU_7 As String = ""
		Private _BUToYear4_7 As String = ""
		Private _BUToBU_7 As String = ""
		Private _BUProjectionAmt_7 As String = ""
		Private _BUProjectionType_7 As String = ""
		Private _BUFromYear4_8 As String = ""
		Private _BUFromBU_8 As String = ""
		Private _BUToYear4_8 As String = ""
		Private _BUToBU_8 As String = ""
		Private _BUProjectionAmt_8 As String = ""
		Private _BUProjectionType_8 As String = ""
		Private _BUFromYear4_9 As String = ""
		Private _BUFromBU_9 As String = ""
		Private _BUToYear4_9 As String = ""
		Private _BUToBU_9 As String = ""
		Private _BUProjectionAmt_9 As String = ""
		Private _BUProjectionType_9 As String = ""
		Private _BUFromYear4_10 As String = ""
		Private _BUFromBU_10 As String = ""
		Private _BUToYear4_10 As String = ""
		Private _BUToBU_10 As String = ""
		Private _BUProjectionAmt_10 As String = ""
		Private _BUProjectionType_10 As String = ""
		''' <summary>
		''' Ten numbered schedule groups follow, with eight fields each: from year, schedule and
		''' model, to year, schedule and model, projection amount and projection type.
		''' </summary>
		Private _SSFromYear4_1 As String = ""
		Private _SSFromSchedule_1 As String = ""
		Private _SSFromModel_1 As String = ""
		Private _SSToYear4_1 As String = ""
		Private _SSToSchedule_1 As String = ""
		Private _SSToModel_1 As String = ""
		Private _SSProjectionAmt_1 As String = ""
		Private _SSProjectionType_1 As String = ""
		Private _SSFromYear4_2 As String = ""
		Private _SSFromSchedule_2 As String = ""
		Private _SSFromModel_2 As String = ""
		Private _SSToYear4_2 As String = ""
		Private _SSToSchedule_2 As String = ""
		Private _SSToModel_2 As String = ""
		Private _SSProjectionAmt_2 As String = ""
		Private _SSProjectionType_2 As String = ""
		Private _SSFromYear4_3 As String = ""
		Private _SSFromSchedule_3 As String = ""
		Private _SSFromModel_3 As String = ""
		Private _SSToYear4_3 As String = ""
		Private _SSToSchedule_3 As String = ""
		Private _SSToModel_3 As String = ""
		Private _SSProjectionAmt_3 As String = ""
		Private _SSProjectionType_3 As String = ""
		Private _SSFromYear4_4 As String = ""
		Private _SSFromSchedule_4 As String = ""
		Private _SSFromModel_4 As String = ""
		Private _SSToYear4_4 As String = ""
		Private _SSToSchedule_4 As String = ""
		Private _SSToModel_4 As String = ""
		Private _SSProjectionAmt_4 As String = ""
		Private _SSProjectionType_4 As String = ""
		Private _SSFromYear4_5 As String = ""
		Private _SSFromSchedule_5 As String = ""
		Private _SSFromModel_5 As String = ""
		Private _SSToYear4_5 As String = ""
		Private _SSToSchedule_5 As String = ""
		Private _SSToModel_5 As String = ""
		Private _SSProjectionAmt_5 As String = ""
		Private _SSProjectionType_5 As String = ""
		Private _SSFromYear4_6 As String = ""
		Private _SSFromSchedule_6 As String = ""
		Private _SSFromModel_6 As String = ""
		Private _SSToYear4_6 As String = ""
		Private _SSToSchedule_6 As String = ""
		Private _SSToModel_6 As String = ""
		Private _SSProjectionAmt_6 As String = ""
		Private _SSProjectionType_6 As String = ""
		Private _SSFromYear4_7 As String = ""
		Private _SSFromSchedule_7 As String = ""
		Private _SSFromModel_7 As String = ""
		Private _SSToYear4_7 As String = ""
		Private _SSToSchedule_7 As String = ""
		Private _SSToModel_7 As String = ""
		Private _SSProjectionAmt_7 As String = ""
		Private _SSProjectionType_7 As String = ""
		Private _SSFromYear4_8 As String = ""
		Private _SSFromSchedule_8 As String = ""
		Private _SSFromModel_8 As String = ""
		Private _SSToYear4_8 As String = ""
		Private _SSToSchedule_8 As String = ""
		Private _SSToModel_8 As String = ""
		Private _SSProjectionAmt_8 As String = ""
		Private _SSProjectionType_8 As String = ""
		Private _SSFromYear4_9 As String = ""
		Private _SSFromSchedule_9 As String = ""
		Private _SSFromModel_9 As String = ""
		Private _SSToYear4_9 As String = ""
		Private _SSToSchedule_9 As String = ""
		Private _SSToModel_9 As String = ""
		Private _SSProjectionAmt_9 As String = ""
		Private _SSProjectionType_9 As String = ""
		Private _SSFromYear4_10 As String = ""
		Private _SSFromSchedule_10 As String = ""
		Private _SSFromModel_10 As String = ""
		Private _SSToYear4_10 As String = ""
		Private _SSToSchedule_10 As String = ""
		Private _SSToModel_10 As String = ""
		Private _SSProjectionAmt_10 As String = ""
		Private _SSProjectionType_10 As String = ""
#End Region 'Data Elements

#Region " Constant Data Properties "
#Region " Constants "
		''' <summary>
		''' The widths each getter pads or cuts its value to. Changing one changes that field's
		''' output width and shifts the position of every field that follows it in a fixed layout.
		''' </summary>
		Private Const C_MFID_LEN As Integer = 4
		Private Const C_DI_LEN As Integer = 2
		Private Const C_FY_LEN As Integer = 2
		Private Const C_COPYRULE_LEN As Integer = 1
		''' <summary>
		''' Eight characters for the increase amount. It is filled with "0" rather than spaces, the
		''' same width and fill used by the projection amounts.
		''' </summary>
		Private Const C_INCREASE_LEN As Integer = 8
		Private Const C_INCREASETYPE_LEN As Integer = 1
		Private Const C_ACTIONCODE_LEN As Integer = 1
		''' <summary>
		''' Filler width. The header fields MFID through ActionCode total 4+2+2+1+8+1+1 = 19
		''' characters, and with this filler and the two 4-character ALL years the first block comes
		''' to 19+19+4+4 = 46.
		''' </summary>
		Private Const C_ALLFILLER_LEN As Integer = 19
		Private Const C_ALLFROMYEAR4_LEN As Integer = 4
		Private Const C_ALLTOYEAR4_LEN As Integer = 4
		''' <summary>
		''' Each business-unit group is 4+2+4+2+8+1 = 21 characters wide, so the ten groups span 210
		''' characters.
		''' </summary>
		Private Const C_BUFROMYEAR4_1_LEN As Integer = 4
		Private Const C_BUFROMBU_1_LEN As Integer = 2
		Private Const C_BUTOYEAR4_1_LEN As Integer = 4
		Private Const C_BUTOBU_1_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_1_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_1_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_2_LEN As Integer = 4
		Private Const C_BUFROMBU_2_LEN As Integer = 2
		Private Const C_BUTOYEAR4_2_LEN As Integer = 4
		Private Const C_BUTOBU_2_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_2_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_2_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_3_LEN As Integer = 4
		Private Const C_BUFROMBU_3_LEN As Integer = 2
		Private Const C_BUTOYEAR4_3_LEN As Integer = 4
		Private Const C_BUTOBU_3_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_3_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_3_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_4_LEN As Integer = 4
		Private Const C_BUFROMBU_4_LEN As Integer = 2
		Private Const C_BUTOYEAR4_4_LEN As Integer = 4
		Private Const C_BUTOBU_4_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_4_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_4_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_5_LEN As Integer = 4
		Private Const C_BUFROMBU_5_LEN As Integer = 2
		Private Const C_BUTOYEAR4_5_LEN As Integer = 4
		Private Const C_BUTOBU_5_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_5_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_5_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_6_LEN As Integer = 4
		Private Const C_BUFROMBU_6_LEN As Integer = 2
		Private Const C_BUTOYEAR4_6_LEN As Integer = 4
		Private Const C_BUTOBU_6_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_6_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_6_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_7_LEN As Integer = 4
		Private Const C_BUFROMBU_7_LEN As Integer = 2
		Private Const C_BUTOYEAR4_7_LEN As Integer = 4
		Private Const C_BUTOBU_7_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_7_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_7_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_8_LEN As Integer = 4
		Private Const C_BUFROMBU_8_LEN As Integer = 2
		Private Const C_BUTOYEAR4_8_LEN As Integer = 4
		Private Const C_BUTOBU_8_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_8_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_8_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_9_LEN As Integer = 4
		Private Const C_BUFROMBU_9_LEN As Integer = 2
		Private Const C_BUTOYEAR4_9_LEN As Integer = 4
		Private Const C_BUTOBU_9_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_9_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_9_LEN As Integer = 1
		Private Const C_BUFROMYEAR4_10_LEN As Integer = 4
		Private Const C_BUFROMBU_10_LEN As Integer = 2
		Private Const C_BUTOYEAR4_10_LEN As Integer = 4
		Private Const C_BUTOBU_10_LEN As Integer = 2
		Private Const C_BUPROJECTIONAMT_10_LEN As Integer = 8
		Private Const C_BUPROJECTIONTYPE_10_LEN As Integer = 1
		''' <summary>
		''' Each schedule group is 4+2+2+4+2+2+8+1 = 25 characters wide, so the ten groups span 250
		''' characters.
		''' </summary>
		Private Const C_SSFROMYEAR4_1_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_1_LEN As Integer = 2
		Private Const C_SSFROMMODEL_1_LEN As Integer = 2
		Private Const C_SSTOYEAR4_1_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_1_LEN As Integer = 2
		Private Const C_SSTOMODEL_1_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_1_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_1_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_2_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_2_LEN As Integer = 2
		Private Const C_SSFROMMODEL_2_LEN As Integer = 2
		Private Const C_SSTOYEAR4_2_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_2_LEN As Integer = 2
		Private Const C_SSTOMODEL_2_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_2_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_2_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_3_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_3_LEN As Integer = 2
		Private Const C_SSFROMMODEL_3_LEN As Integer = 2
		Private Const C_SSTOYEAR4_3_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_3_LEN As Integer = 2
		Private Const C_SSTOMODEL_3_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_3_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_3_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_4_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_4_LEN As Integer = 2
		Private Const C_SSFROMMODEL_4_LEN As Integer = 2
		Private Const C_SSTOYEAR4_4_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_4_LEN As Integer = 2
		Private Const C_SSTOMODEL_4_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_4_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_4_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_5_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_5_LEN As Integer = 2
		Private Const C_SSFROMMODEL_5_LEN As Integer = 2
		Private Const C_SSTOYEAR4_5_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_5_LEN As Integer = 2
		Private Const C_SSTOMODEL_5_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_5_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_5_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_6_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_6_LEN As Integer = 2
		Private Const C_SSFROMMODEL_6_LEN As Integer = 2
		Private Const C_SSTOYEAR4_6_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_6_LEN As Integer = 2
		Private Const C_SSTOMODEL_6_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_6_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_6_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_7_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_7_LEN As Integer = 2
		Private Const C_SSFROMMODEL_7_LEN As Integer = 2
		Private Const C_SSTOYEAR4_7_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_7_LEN As Integer = 2
		Private Const C_SSTOMODEL_7_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_7_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_7_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_8_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_8_LEN As Integer = 2
		Private Const C_SSFROMMODEL_8_LEN As Integer = 2
		Private Const C_SSTOYEAR4_8_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_8_LEN As Integer = 2
		Private Const C_SSTOMODEL_8_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_8_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_8_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_9_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_9_LEN As Integer = 2
		Private Const C_SSFROMMODEL_9_LEN As Integer = 2
		Private Const C_SSTOYEAR4_9_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_9_LEN As Integer = 2
		Private Const C_SSTOMODEL_9_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_9_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_9_LEN As Integer = 1
		Private Const C_SSFROMYEAR4_10_LEN As Integer = 4
		Private Const C_SSFROMSCHEDULE_10_LEN As Integer = 2
		Private Const C_SSFROMMODEL_10_LEN As Integer = 2
		Private Const C_SSTOYEAR4_10_LEN As Integer = 4
		Private Const C_SSTOSCHEDULE_10_LEN As Integer = 2
		Private Const C_SSTOMODEL_10_LEN As Integer = 2
		Private Const C_SSPROJECTIONAMT_10_LEN As Integer = 8
		Private Const C_SSPROJECTIONTYPE_10_LEN As Integer = 1
#End Region 'Constants

		''' <summary>
		''' Four-character identifier field. Like every property here, the setter keeps the raw
		''' value and the getter formats it on each read.
		''' </summary>
		Public Property MFID As String
			Get
				' Text fields pass a space fill and True to GetFixedLengthString, while
				' numeric-looking fields pass "0" and False. Keep that pairing when adding a field
				' so it formats like its neighbours.
				Return GetFixedLengthString(_MFID, C_MFID_LEN, " "c, True)
			End Get
			Set(value As String)
				_MFID = value
			End Set
		End Property

		Public Property Di As String
			Get
				Return GetFixedLengthString(_Di, C_DI_LEN, " "c, True)
			End Get
			Set(value As String)
				_Di = value
			End Set
		End Property

		''' <summary>
		''' Two-character field, formatted with a space fill like the other text fields.
		''' </summary>
		Public Property FY As String
			Get
				Return GetFixedLengthString(_FY, C_FY_LEN, " "c, True)
			End Get
			Set(value As String)
				_FY = value
			End Set
		End Property

		''' <summary>
		''' One-character rule code. Increase and IncreaseType read this formatted value to decide
		''' whether they emit data or blanks.
		''' </summary>
		Public Property CopyRule As String
			Get
				Return GetFixedLengthString(_CopyRule, C_COPYRULE_LEN, " "c, True)
			End Get
			Set(value As String)
				_CopyRule = value
			End Set
		End Property

		''' <summary>
		''' The value is only meaningful under rule "A". Setting it under any other rule has no
		''' visible effect until CopyRule changes to "A".
		''' </summary>
		Public Property Increase As String
			Get
				' Compares the formatted CopyRule property rather than _CopyRule, so the test sees
				' the same one-character value a caller would read.
				If CopyRule = "A" Then
					' Under rule "A" the amount is filled with "0" characters to eight places. For
					' example, an empty _Increase is handed to GetFixedLengthString with width 8
					' and "0" fill.
					Return GetFixedLengthString(_Increase, C_INCREASE_LEN, "0"c, False)
				Else
					' Space returns eight space characters, so the field keeps its width and later
					' fields do not shift when the rule is not "A".
					Return Space(C_INCREASE_LEN)
				End If
			End Get
			Set(value As String)
				_Increase = value
			End Set
		End Property

		Public Property IncreaseType As String
			Get
				' Uses the same CopyRule gate as Increase, so the amount and its type are always
				' emitted together or blanked together.
				If CopyRule = "A" Then
					Return GetFixedLengthString(_IncreaseType, C_INCREASETYPE_LEN, " "c, True)
				Else
					' One space, matching C_INCREASETYPE_LEN.
					Return Space(C_INCREASETYPE_LEN)
				End If
			End Get
			Set(value As String)
				_IncreaseType = value
			End Set
		End Property

		''' <summary>
		''' One-character code, formatted with a space fill and no dependency on other fields.
		''' </summary>
		Public Property ActionCode As String
			Get
				Return GetFixedLengthString(_ActionCode, C_ACTIONCODE_LEN, " "c, True)
			End Get
			Set(value As String)
				_ActionCode = value
			End Set
		End Property

		Public Property ALLFiller As String
			Get
				Return GetFixedLengthString(_ALLFiller, C_ALLFILLER_LEN, " "c, True)
			End Get
			Set(value As String)
				_ALLFiller = value
			End Set
		End Property

		''' <summary>
		''' Four-character from year for the ALL block. Unlike the business-unit years, nothing else
		''' in this class is gated on it.
		''' </summary>
		Public Property ALLFromYear4 As String
			Get
				Return GetFixedLengthString(_ALLFromYear4, C_ALLFROMYEAR4_LEN, " "c, True)
			End Get
			Set(value As String)
				_ALLFromYear4 = value
			End Set
		End Property

		Public Property ALLToYear4 As String
			Get
				Return GetFixedLengthString(_ALLToYear4, C_ALLTOYEAR4_LEN, " "c, True)
			End Get
			Set(value As String)
				_ALLToYear4 = value
			End Set
		End Property

		''' <summary>
		''' Four-character year that gates group 1. BUFromBU_1 tests the raw field, while
		''' BUProjectionAmt_1 and BUProjectionType_1 test this formatted property.
		''' </summary>
		Public Property BUFromYear4_1 As String
			Get
				Return GetFixedLengthString(_BUFromYear4_1, C_BUFROMYEAR4_1_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUFromYear4_1 = value
			End Set
		End Property

		Public Property BUFromBU_1 As String
			Get
				' Tests the raw backing field _BUFromYear4_1 rather than the formatted property,
				' so the result depends on exactly what the caller stored.
				If BlankStringValue(_BUFromYear4_1) Then
					' A blank year yields two spaces rather than a zero-filled "00", so an unused
					' group carries no business-unit number.
					Return Space(C_BUFROMBU_1_LEN)
				Else
					' With a year present, the unit number is zero-filled to two places through
					' the same "0", False formatting as the amount fields.
					Return GetFixedLengthString(_BUFromBU_1, C_BUFROMBU_1_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUFromBU_1 = value
			End Set
		End Property

		Public Property BUToYear4_1 As String
			Get
				' The to year is gated separately from the from year. It controls only BUToBU_1,
				' not the projection fields.
				Return GetFixedLengthString(_BUToYear4_1, C_BUTOYEAR4_1_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUToYear4_1 = value
			End Set
		End Property

		Public Property BUToBU_1 As String
			Get
				' Gated on the raw to year, not the from year, so a group can emit a to-unit while
				' its from-unit is blank, or the other way round.
				If BlankStringValue(_BUToYear4_1) Then
					Return Space(C_BUTOBU_1_LEN)
				Else
					Return GetFixedLengthString(_BUToBU_1, C_BUTOBU_1_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUToBU_1 = value
			End Set
		End Property

		Public Property BUProjectionAmt_1 As String
			Get
				' Tests the formatted BUFromYear4_1 property rather than _BUFromYear4_1, so the
				' value BlankStringValue sees has already passed through GetFixedLengthString.
				If BlankStringValue(Me.BUFromYear4_1) Then
					' Eight spaces keep the group's width at 21 characters when the group is
					' unused.
					Return Space(C_BUPROJECTIONAMT_1_LEN)
				Else
					' Zero-filled to eight places with the same "0", False arguments that Increase
					' uses.
					Return GetFixedLengthString(_BUProjectionAmt_1, C_BUPROJECTIONAMT_1_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUProjectionAmt_1 = value
			End Set
		End Property

		Public Property BUProjectionType_1 As String
			Get
				' Shares the from-year gate with BUProjectionAmt_1, so the amount and its type
				' blank together.
				If BlankStringValue(Me.BUFromYear4_1) Then
					Return Space(C_BUPROJECTIONTYPE_1_LEN)
				Else
					' The type code uses a space fill and True, as the other one-character codes
					' do.
					Return GetFixedLengthString(_BUProjectionType_1, C_BUPROJECTIONTYPE_1_LEN, " "c, True)
				End If
			End Get
			Set(value As String)
				_BUProjectionType_1 = value
			End Set
		End Property

		Public Property BUFromYear4_2 As String
			Get
				Return GetFixedLengthString(_BUFromYear4_2, C_BUFROMYEAR4_2_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUFromYear4_2 = value
			End Set
		End Property

		''' <summary>
		''' Same pattern as BUFromBU_1, applied to group 2: it tests the raw _BUFromYear4_2 and
		''' returns two spaces when that year is blank.
		''' </summary>
		Public Property BUFromBU_2 As String
			Get
				If BlankStringValue(_BUFromYear4_2) Then
					Return Space(C_BUFROMBU_2_LEN)
				Else
					Return GetFixedLengthString(_BUFromBU_2, C_BUFROMBU_2_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUFromBU_2 = value
			End Set
		End Property

		Public Property BUToYear4_2 As String
			Get
				Return GetFixedLengthString(_BUToYear4_2, C_BUTOYEAR4_2_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUToYear4_2 = value
			End Set
		End Property

		''' <summary>
		''' Gated on group 2's raw to year only, independent of its from year.
		''' </summary>
		Public Property BUToBU_2 As String
			Get
				If BlankStringValue(_BUToYear4_2) Then
					Return Space(C_BUTOBU_2_LEN)
				Else
					Return GetFixedLengthString(_BUToBU_2, C_BUTOBU_2_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUToBU_2 = value
			End Set
		End Property

		''' <summary>
		''' Group 2 amount. It tests the formatted BUFromYear4_2 property, whereas BUFromBU_2 tests
		''' the raw field.
		''' </summary>
		Public Property BUProjectionAmt_2 As String
			Get
				If BlankStringValue(Me.BUFromYear4_2) Then
					Return Space(C_BUPROJECTIONAMT_2_LEN)
				Else
					Return GetFixedLengthString(_BUProjectionAmt_2, C_BUPROJECTIONAMT_2_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUProjectionAmt_2 = value
			End Set
		End Property

		Public Property BUProjectionType_2 As String
			Get
				If BlankStringValue(Me.BUFromYear4_2) Then
					Return Space(C_BUPROJECTIONTYPE_2_LEN)
				Else
					Return GetFixedLengthString(_BUProjectionType_2, C_BUPROJECTIONTYPE_2_LEN, " "c, True)
				End If
			End Get
			Set(value As String)
				_BUProjectionType_2 = value
			End Set
		End Property

		Public Property BUFromYear4_3 As String
			Get
				Return GetFixedLengthString(_BUFromYear4_3, C_BUFROMYEAR4_3_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUFromYear4_3 = value
			End Set
		End Property

		''' <summary>
		''' Group 3 from-unit, gated on raw _BUFromYear4_3. The suffix must match its own group's
		''' year, or the unit would blank according to another group's data.
		''' </summary>
		Public Property BUFromBU_3 As String
			Get
				If BlankStringValue(_BUFromYear4_3) Then
					Return Space(C_BUFROMBU_3_LEN)
				Else
					Return GetFixedLengthString(_BUFromBU_3, C_BUFROMBU_3_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUFromBU_3 = value
			End Set
		End Property

		Public Property BUToYear4_3 As String
			Get
				Return GetFixedLengthString(_BUToYear4_3, C_BUTOYEAR4_3_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUToYear4_3 = value
			End Set
		End Property

		Public Property BUToBU_3 As String
			Get
				If BlankStringValue(_BUToYear4_3) Then
					Return Space(C_BUTOBU_3_LEN)
				Else
					Return GetFixedLengthString(_BUToBU_3, C_BUTOBU_3_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUToBU_3 = value
			End Set
		End Property

		''' <summary>
		''' Group 3 amount, blanked to eight spaces when the formatted group 3 from year is blank.
		''' </summary>
		Public Property BUProjectionAmt_3 As String
			Get
				If BlankStringValue(Me.BUFromYear4_3) Then
					Return Space(C_BUPROJECTIONAMT_3_LEN)
				Else
					Return GetFixedLengthString(_BUProjectionAmt_3, C_BUPROJECTIONAMT_3_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUProjectionAmt_3 = value
			End Set
		End Property

		''' <summary>
		''' Group 3 type, sharing the amount's from-year gate so the two stay in step.
		''' </summary>
		Public Property BUProjectionType_3 As String
			Get
				If BlankStringValue(Me.BUFromYear4_3) Then
					Return Space(C_BUPROJECTIONTYPE_3_LEN)
				Else
					Return GetFixedLengthString(_BUProjectionType_3, C_BUPROJECTIONTYPE_3_LEN, " "c, True)
				End If
			End Get
			Set(value As String)
				_BUProjectionType_3 = value
			End Set
		End Property

		Public Property BUFromYear4_4 As String
			Get
				Return GetFixedLengthString(_BUFromYear4_4, C_BUFROMYEAR4_4_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUFromYear4_4 = value
			End Set
		End Property

		''' <summary>
		''' Group 4 from-unit, gated on raw _BUFromYear4_4 like groups 1 to 3.
		''' </summary>
		Public Property BUFromBU_4 As String
			Get
				If BlankStringValue(_BUFromYear4_4) Then
					Return Space(C_BUFROMBU_4_LEN)
				Else
					Return GetFixedLengthString(_BUFromBU_4, C_BUFROMBU_4_LEN, "0"c, False)
				End If
			End Get
			Set(value As String)
				_BUFromBU_4 = value
			End Set
		End Property

		''' <summary>
		''' Group 4 to year, formatted with a space fill to four characters. BUToBU_4, if gated like
		''' the earlier groups, depends on its raw value.
		''' </summary>
		Public Property BUToYear4_4 As String
			Get
				Return GetFixedLengthString(_BUToYear4_4, C_BUTOYEAR4_4_LEN, " "c, True)
			End Get
			Set(value As String)
				_BUToYear4_4 = value
			End Set
		End Property
#End Region 'Constant Data Properties

	End Class

End Class
