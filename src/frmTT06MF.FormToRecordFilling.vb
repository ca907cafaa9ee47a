' Reads the screen's controls into a new TXSIT05 record, turning each numeric text box into a
' Double by way of Decimal. FillCaliforniaStateTaxTable creates the record and passes it to
' InitTT06Structure. It then copies a comment, an effective date and eleven scalar amounts,
' followed by four parallel 30-entry arrays, each filled from index 0 up to 29. The two percentage
' inputs, the supplementary rate and each bracket percentage, are stored as fractions of one. Any
' conversion error goes back to the caller rather than being handled here.
Imports System
Imports QSSNETBase
Imports QSSNETControls
Imports QSSNETShared
Imports QSSNETShared.ConversionFunctions
Imports QSSNETShared.InhibitTT01Functions
Imports QSSNETShared.DateFunctions
Imports QSSNETShared.StringFunctions
Imports TELTANORSystem
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.PERPAY_AccessFunctions

Partial Public Class frmTT06MF
	Inherits Form

	'------------------------------------------------------------------
	'California State Tax Table -- TT303
	'------------------------------------------------------------------

	Private Function FillCaliforniaStateTaxTable() As TXSIT05

		' Builds one TXSIT05 record from the screen fields. When a field fails to convert, the
		' exception is passed on to the caller and no partial record is returned.
		Dim temp As New TXSIT05
		' InitTT06Structure runs before any assignment below, so every field filled afterward
		' replaces whatever value it set. The four arrays indexed below must already hold at least
		' 30 elements by this point, or the first out-of-range index raises inside the Try.
		InitTT06Structure(temp)

		' Any text CDec rejects throws inside this block, and the Catch passes it on, stopping at
		' that field. Fields are assigned top to bottom, so a rejected entry in an Over box leaves
		' all of NotOver, TaxBase and TaxPct at their initialized values.
		Try

			' Each control is cast to TextBox; a control of another type raises
			' InvalidCastException, which the Catch also passes on.
			temp.Txsit05Comment = CType(qtbTxsit05Comment, TextBox).Text
			' The date comes straight from the picker's Value rather than from parsed text, so it
			' skips the "0"-prefix conversion used for every other field.
			temp.Txsit05EffDate = qdpTxsit05EffDate.Value
			' The entry is a percentage and is stored as a fraction. For example, "1.5" becomes
			' "01.5", then 1.5, then 0.01 * 1.5 = 0.015. The scaling here is a Double
			' multiplication after conversion, unlike the bracket percentages further down, which
			' divide in Decimal first.
			temp.Txsit05SupRate = 0.01 * CDbl(CDec("0" & CType(qmbTxsit05SupRate, TextBox).Text))
			' Prefixing "0" makes an empty box read as "0" and therefore 0, and makes a leading
			' point such as ".5" read as "0.5". A normal entry keeps its value, so "250" becomes
			' "0250", which is 250. CDec reads the text using the current culture's number format.
			temp.Txsit05LowIncS = CDbl(CDec("0" & CType(qmbTxsit05LowIncS, TextBox).Text))
			temp.Txsit05LowIncM1 = CDbl(CDec("0" & CType(qmbTxsit05LowIncM1, TextBox).Text))
			temp.Txsit05LowIncM2 = CDbl(CDec("0" & CType(qmbTxsit05LowIncM2, TextBox).Text))
			temp.Txsit05LowIncH = CDbl(CDec("0" & CType(qmbTxsit05LowIncH, TextBox).Text))
			' This and the following scalar amounts use the same "0"-prefix, Decimal-then-Double
			' conversion as the fields above, with no scaling, so the stored value is the number
			' as typed.
			temp.Txsit05EstDed = CDbl(CDec("0" & CType(qmbTxsit05EstDed, TextBox).Text))
			temp.Txsit05StdDedS = CDbl(CDec("0" & CType(qmbTxsit05StdDedS, TextBox).Text))
			temp.Txsit05StdDedM1 = CDbl(CDec("0" & CType(qmbTxsit05StdDedM1, TextBox).Text))
			temp.Txsit05StdDedM2 = CDbl(CDec("0" & CType(qmbTxsit05StdDedM2, TextBox).Text))
			temp.Txsit05StdDedH = CDbl(CDec("0" & CType(qmbTxsit05StdDedH, TextBox).Text))
			' This is the last scalar field. If it converts, all the scalar values are set before
			' any bracket array entry is touched.
			temp.Txsit05TaxCredit = CDbl(CDec("0" & CType(qmbTxsit05TaxCredit, TextBox).Text))
			' Index i of Over, NotOver, TaxBase and TaxPct is always read from the control whose
			' name ends in i, so one row of thirty bracket rows spans the four arrays at the same
			' index. An empty box stores 0 under the prefix rule. No check here compares Over(i)
			' with NotOver(i) or with the neighbouring rows, so the screen values are stored in
			' whatever order they were entered.
			temp.Txsit05Over(0) = CDbl(CDec("0" & CType(qmbTxsit05Over0, TextBox).Text))
			temp.Txsit05Over(1) = CDbl(CDec("0" & CType(qmbTxsit05Over1, TextBox).Text))
			temp.Txsit05Over(2) = CDbl(CDec("0" & CType(qmbTxsit05Over2, TextBox).Text))
			temp.Txsit05Over(3) = CDbl(CDec("0" & CType(qmbTxsit05Over3, TextBox).Text))
			temp.Txsit05Over(4) = CDbl(CDec("0" & CType(qmbTxsit05Over4, TextBox).Text))
			temp.Txsit05Over(5) = CDbl(CDec("0" & CType(qmbTxsit05Over5, TextBox).Text))
			temp.Txsit05Over(6) = CDbl(CDec("0" & CType(qmbTxsit05Over6, TextBox).Text))
			temp.Txsit05Over(7) = CDbl(CDec("0" & CType(qmbTxsit05Over7, TextBox).Text))
			temp.Txsit05Over(8) = CDbl(CDec("0" & CType(qmbTxsit05Over8, TextBox).Text))
			temp.Txsit05Over(9) = CDbl(CDec("0" & CType(qmbTxsit05Over9, TextBox).Text))
			temp.Txsit05Over(10) = CDbl(CDec("0" & CType(qmbTxsit05Over10, TextBox).Text))
			temp.Txsit05Over(11) = CDbl(CDec("0" & CType(qmbTxsit05Over11, TextBox).Text))
			temp.Txsit05Over(12) = CDbl(CDec("0" & CType(qmbTxsit05Over12, TextBox).Text))
			temp.Txsit05Over(13) = CDbl(CDec("0" & CType(qmbTxsit05Over13, TextBox).Text))
			temp.Txsit05Over(14) = CDbl(CDec("0" & CType(qmbTxsit05Over14, TextBox).Text))
			temp.Txsit05Over(15) = CDbl(CDec("0" & CType(qmbTxsit05Over15, TextBox).Text))
			temp.Txsit05Over(16) = CDbl(CDec("0" & CType(qmbTxsit05Over16, TextBox).Text))
			temp.Txsit05Over(17) = CDbl(CDec("0" & CType(qmbTxsit05Over17, TextBox).Text))
			temp.Txsit05Over(18) = CDbl(CDec("0" & CType(qmbTxsit05Over18, TextBox).Text))
			temp.Txsit05Over(19) = CDbl(CDec("0" & CType(qmbTxsit05Over19, TextBox).Text))
			temp.Txsit05Over(20) = CDbl(CDec("0" & CType(qmbTxsit05Over20, TextBox).Text))
			temp.Txsit05Over(21) = CDbl(CDec("0" & CType(qmbTxsit05Over21, TextBox).Text))
			temp.Txsit05Over(22) = CDbl(CDec("0" & CType(qmbTxsit05Over22, TextBox).Text))
			temp.Txsit05Over(23) = CDbl(CDec("0" & CType(qmbTxsit05Over23, TextBox).Text))
			temp.Txsit05Over(24) = CDbl(CDec("0" & CType(qmbTxsit05Over24, TextBox).Text))
			temp.Txsit05Over(25) = CDbl(CDec("0" & CType(qmbTxsit05Over25, TextBox).Text))
			temp.Txsit05Over(26) = CDbl(CDec("0" & CType(qmbTxsit05Over26, TextBox).Text))
			temp.Txsit05Over(27) = CDbl(CDec("0" & CType(qmbTxsit05Over27, TextBox).Text))
			temp.Txsit05Over(28) = CDbl(CDec("0" & CType(qmbTxsit05Over28, TextBox).Text))
			temp.Txsit05Over(29) = CDbl(CDec("0" & CType(qmbTxsit05Over29, TextBox).Text))
			' The NotOver entries start only after all thirty Over entries have converted. This
			' follows the same conversion and index pairing as the Over entries.
			temp.Txsit05NotOver(0) = CDbl(CDec("0" & CType(qmbTxsit05NotOver0, TextBox).Text))
			temp.Txsit05NotOver(1) = CDbl(CDec("0" & CType(qmbTxsit05NotOver1, TextBox).Text))
			temp.Txsit05NotOver(2) = CDbl(CDec("0" & CType(qmbTxsit05NotOver2, TextBox).Text))
			temp.Txsit05NotOver(3) = CDbl(CDec("0" & CType(qmbTxsit05NotOver3, TextBox).Text))
			temp.Txsit05NotOver(4) = CDbl(CDec("0" & CType(qmbTxsit05NotOver4, TextBox).Text))
			temp.Txsit05NotOver(5) = CDbl(CDec("0" & CType(qmbTxsit05NotOver5, TextBox).Text))
			temp.Txsit05NotOver(6) = CDbl(CDec("0" & CType(qmbTxsit05NotOver6, TextBox).Text))
			temp.Txsit05NotOver(7) = CDbl(CDec("0" & CType(qmbTxsit05NotOver7, TextBox).Text))
			temp.Txsit05NotOver(8) = CDbl(CDec("0" & CType(qmbTxsit05NotOver8, TextBox).Text))
			temp.Txsit05NotOver(9) = CDbl(CDec("0" & CType(qmbTxsit05NotOver9, TextBox).Text))
			temp.Txsit05NotOver(10) = CDbl(CDec("0" & CType(qmbTxsit05NotOver10, TextBox).Text))
			temp.Txsit05NotOver(11) = CDbl(CDec("0" & CType(qmbTxsit05NotOver11, TextBox).Text))
			temp.Txsit05NotOver(12) = CDbl(CDec("0" & CType(qmbTxsit05NotOver12, TextBox).Text))
			temp.Txsit05NotOver(13) = CDbl(CDec("0" & CType(qmbTxsit05NotOver13, TextBox).Text))
			temp.Txsit05NotOver(14) = CDbl(CDec("0" & CType(qmbTxsit05NotOver14, TextBox).Text))
			temp.Txsit05NotOver(15) = CDbl(CDec("0" & CType(qmbTxsit05NotOver15, TextBox).Text))
			temp.Txsit05NotOver(16) = CDbl(CDec("0" & CType(qmbTxsit05NotOver16, TextBox).Text))
			temp.Txsit05NotOver(17) = CDbl(CDec("0" & CType(qmbTxsit05NotOver17, TextBox).Text))
			temp.Txsit05NotOver(18) = CDbl(CDec("0" & CType(qmbTxsit05NotOver18, TextBox).Text))
			temp.Txsit05NotOver(19) = CDbl(CDec("0" & CType(qmbTxsit05NotOver19, TextBox).Text))
			temp.Txsit05NotOver(20) = CDbl(CDec("0" & CType(qmbTxsit05NotOver20, TextBox).Text))
			temp.Txsit05NotOver(21) = CDbl(CDec("0" & CType(qmbTxsit05NotOver21, TextBox).Text))
			temp.Txsit05NotOver(22) = CDbl(CDec("0" & CType(qmbTxsit05NotOver22, TextBox).Text))
			temp.Txsit05NotOver(23) = CDbl(CDec("0" & CType(qmbTxsit05NotOver23, TextBox).Text))
			temp.Txsit05NotOver(24) = CDbl(CDec("0" & CType(qmbTxsit05NotOver24, TextBox).Text))
			temp.Txsit05NotOver(25) = CDbl(CDec("0" & CType(qmbTxsit05NotOver25, TextBox).Text))
			temp.Txsit05NotOver(26) = CDbl(CDec("0" & CType(qmbTxsit05NotOver26, TextBox).Text))
			temp.Txsit05NotOver(27) = CDbl(CDec("0" & CType(qmbTxsit05NotOver27, TextBox).Text))
			temp.Txsit05NotOver(28) = CDbl(CDec("0" & CType(qmbTxsit05NotOver28, TextBox).Text))
			temp.Txsit05NotOver(29) = CDbl(CDec("0" & CType(qmbTxsit05NotOver29, TextBox).Text))
			' The TaxBase amounts are filled third, with the same conversion as the other amounts
			' and no scaling.
			temp.Txsit05TaxBase(0) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase0, TextBox).Text))
			temp.Txsit05TaxBase(1) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase1, TextBox).Text))
			temp.Txsit05TaxBase(2) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase2, TextBox).Text))
			temp.Txsit05TaxBase(3) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase3, TextBox).Text))
			temp.Txsit05TaxBase(4) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase4, TextBox).Text))
			temp.Txsit05TaxBase(5) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase5, TextBox).Text))
			temp.Txsit05TaxBase(6) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase6, TextBox).Text))
			temp.Txsit05TaxBase(7) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase7, TextBox).Text))
			temp.Txsit05TaxBase(8) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase8, TextBox).Text))
			temp.Txsit05TaxBase(9) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase9, TextBox).Text))
			temp.Txsit05TaxBase(10) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase10, TextBox).Text))
			temp.Txsit05TaxBase(11) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase11, TextBox).Text))
			temp.Txsit05TaxBase(12) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase12, TextBox).Text))
			temp.Txsit05TaxBase(13) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase13, TextBox).Text))
			temp.Txsit05TaxBase(14) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase14, TextBox).Text))
			temp.Txsit05TaxBase(15) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase15, TextBox).Text))
			temp.Txsit05TaxBase(16) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase16, TextBox).Text))
			temp.Txsit05TaxBase(17) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase17, TextBox).Text))
			temp.Txsit05TaxBase(18) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase18, TextBox).Text))
			temp.Txsit05TaxBase(19) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase19, TextBox).Text))
			temp.Txsit05TaxBase(20) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase20, TextBox).Text))
			temp.Txsit05TaxBase(21) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase21, TextBox).Text))
			temp.Txsit05TaxBase(22) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase22, TextBox).Text))
			temp.Txsit05TaxBase(23) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase23, TextBox).Text))
			temp.Txsit05TaxBase(24) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase24, TextBox).Text))
			temp.Txsit05TaxBase(25) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase25, TextBox).Text))
			temp.Txsit05TaxBase(26) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase26, TextBox).Text))
			temp.Txsit05TaxBase(27) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase27, TextBox).Text))
			temp.Txsit05TaxBase(28) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase28, TextBox).Text))
			temp.Txsit05TaxBase(29) = CDbl(CDec("0" & CType(qmbTxsit05TaxBase29, TextBox).Text))
			' Each bracket percentage is divided by 100 while still a Decimal and then converted
			' to Double. For example, "9.3" becomes "09.3", then 9.3, then 0.093. An empty box
			' becomes 0 / 100 = 0.
			temp.Txsit05TaxPct(0) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct0, TextBox).Text) / 100)
			temp.Txsit05TaxPct(1) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct1, TextBox).Text) / 100)
			temp.Txsit05TaxPct(2) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct2, TextBox).Text) / 100)
			temp.Txsit05TaxPct(3) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct3, TextBox).Text) / 100)
			temp.Txsit05TaxPct(4) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct4, TextBox).Text) / 100)
			temp.Txsit05TaxPct(5) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct5, TextBox).Text) / 100)
			temp.Txsit05TaxPct(6) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct6, TextBox).Text) / 100)
			temp.Txsit05TaxPct(7) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct7, TextBox).Text) / 100)
			temp.Txsit05TaxPct(8) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct8, TextBox).Text) / 100)
			temp.Txsit05TaxPct(9) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct9, TextBox).Text) / 100)
			temp.Txsit05TaxPct(10) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct10, TextBox).Text) / 100)
			temp.Txsit05TaxPct(11) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct11, TextBox).Text) / 100)
			temp.Txsit05TaxPct(12) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct12, TextBox).Text) / 100)
			temp.Txsit05TaxPct(13) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct13, TextBox).Text) / 100)
			temp.Txsit05TaxPct(14) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct14, TextBox).Text) / 100)
			temp.Txsit05TaxPct(15) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct15, TextBox).Text) / 100)
			temp.Txsit05TaxPct(16) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct16, TextBox).Text) / 100)
			temp.Txsit05TaxPct(17) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct17, TextBox).Text) / 100)
			temp.Txsit05TaxPct(18) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct18, TextBox).Text) / 100)
			temp.Txsit05TaxPct(19) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct19, TextBox).Text) / 100)
			temp.Txsit05TaxPct(20) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct20, TextBox).Text) / 100)
			temp.Txsit05TaxPct(21) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct21, TextBox).Text) / 100)
			temp.Txsit05TaxPct(22) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct22, TextBox).Text) / 100)
			temp.Txsit05TaxPct(23) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct23, TextBox).Text) / 100)
			temp.Txsit05TaxPct(24) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct24, TextBox).Text) / 100)
			temp.Txsit05TaxPct(25) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct25, TextBox).Text) / 100)
			temp.Txsit05TaxPct(26) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct26, TextBox).Text) / 100)
			temp.Txsit05TaxPct(27) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct27, TextBox).Text) / 100)
			temp.Txsit05TaxPct(28) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct28, TextBox).Text) / 100)
			' Index 29 is the final field. Once it converts, every field of the record has been
			' set from the screen and control moves past the Try to the Return.
			temp.Txsit05TaxPct(29) = CDbl(CDec("0" & CType(qmbTxsit05TaxPct29, TextBox).Text) / 100)

		Catch ex As Exception
			' A bare Throw rethrows the same exception object with its original stack trace. The
			' caller therefore sees the specific cast or conversion failure for the first bad
			' field, and temp is never returned.
			Throw
		End Try

		' Reached only when every field converted; see the note above the Try.
		Return temp

	End Function

End Class 'frmTT06MF
