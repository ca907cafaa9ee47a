' Turns the values typed on the federal tax table screen into one PERPAY.TXFIT00 record for the
' caller. It first works out a divisor by sending a probe value through the record's string form
' for the server's data type and reading it back. It then reads each box, turns its text into a
' Double, divides amount thresholds by that divisor and multiplies percentages by 0.01. The 2020
' withholding arrays come from six panels, with ten rows each, laid out as three blocks of ten
' indexes per array. A conversion or control lookup error is rethrown to the caller.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one TXFIT00 record from the screen. A conversion error stops filling at that field.
    ''' The error is passed on to the caller, and no partly filled record is returned.
    ''' </summary>
    Private Function FillFederalTaxTable() As PERPAY.TXFIT00
        Dim TT01Rec As PERPAY.TXFIT00
        ' Keeps the value 1 when the probe below fails, so threshold amounts are then stored as
        ' typed.
        Dim Divisor As Double = 1
        Try
            InitTT01Structure(TT01Rec)
            ' Setting this field to 1 turns it into a probe. The value that 1 becomes after
            ' AsString and FromString with the server's data type is used as the divisor for every
            ' threshold amount.
            TT01Rec.Txfit00EicAMax = 1
            ' Example: if the round trip returned 100, a typed threshold of 2500 would be stored
            ' as 25. Any exception from InitTT01Structure or the round trip is swallowed here, and
            ' filling continues with Divisor unchanged.
            Divisor = TT01Rec.FromString(TT01Rec.AsString(EntryPoint._MySocketProxy.ServerDataType), EntryPoint._MySocketProxy.ServerDataType).Txfit00EicAMax
        Catch e As Exception
        End Try


        ' The record is not reset here, so any field not assigned below keeps what
        ' InitTT01Structure and the probe left in it.
        With TT01Rec

            Try
                ' The comment and the effective date are copied straight from their controls, with
                ' no text conversion.
                .Txfit00Comment = qtbTxfit00Comment.Text
                .Txfit00EffDate = qdpTxfit00EffDate.Value

                ' Prefixing "0" lets an empty box convert to 0 instead of throwing. "12.5" becomes
                ' "012.5", which is still 12.5.
                .Txfit00WhAllow = CDbl("0" + qmbTxfit00WhAllow.Text)

                ' The Max and Min thresholds are divided by Divisor. The MaxAmt fields beside them
                ' are stored as typed.
                .Txfit00EicAMax = CDbl("0" + qmbTxfit00EicAMax.Text) / Divisor
                .Txfit00EicAMaxAmt = CDbl("0" + qmbTxfit00EicAMaxAmt.Text)
                ' Percent boxes hold whole percentages, and the record stores fractions. For
                ' example, 7.65 typed is stored as 0.0765.
                .Txfit00EicAMaxPct = CDbl("0" + qmbTxfit00EicAMaxPct.Text) * 0.01
                .Txfit00EicAMin = CDbl("0" + qmbTxfit00EicAMin.Text) / Divisor
                .Txfit00EicAMinPct = CDbl("0" + qmbTxfit00EicAMinPct.Text) * 0.01
                .Txfit00EicBMax = CDbl("0" + qmbTxfit00EicBMax.Text) / Divisor
                .Txfit00EicBMaxAmt = CDbl("0" + qmbTxfit00EicBMaxAmt.Text)
                .Txfit00EicBMaxPct = CDbl("0" + qmbTxfit00EicBMaxPct.Text) * 0.01
                .Txfit00EicBMin = CDbl("0" + qmbTxfit00EicBMin.Text) / Divisor
                .Txfit00EicBMinPct = CDbl("0" + qmbTxfit00EicBMinPct.Text) * 0.01

                ' These follow the same pattern as the EIC fields, with three bands, A to C,
                ' instead of two.
                .Txfit00NeicAMax = CDbl("0" + qmbTxfit00NeicAMax.Text) / Divisor
                .Txfit00NeicAMaxAmt = CDbl("0" + qmbTxfit00NeicAMaxAmt.Text)
                .Txfit00NeicAMaxPct = CDbl("0" + qmbTxfit00NeicAMaxPct.Text) * 0.01
                .Txfit00NeicAMin = CDbl("0" + qmbTxfit00NeicAMin.Text) / Divisor
                .Txfit00NeicAMinPct = CDbl("0" + qmbTxfit00NeicAMinPct.Text) * 0.01
                .Txfit00NeicBMax = CDbl("0" + qmbTxfit00NeicBMax.Text) / Divisor
                .Txfit00NeicBMaxAmt = CDbl("0" + qmbTxfit00NeicBMaxAmt.Text)
                .Txfit00NeicBMaxPct = CDbl("0" + qmbTxfit00NeicBMaxPct.Text) * 0.01
                .Txfit00NeicBMin = CDbl("0" + qmbTxfit00NeicBMin.Text) / Divisor
                .Txfit00NeicBMinPct = CDbl("0" + qmbTxfit00NeicBMinPct.Text) * 0.01
                .Txfit00NeicCMax = CDbl("0" + qmbTxfit00NeicCMax.Text) / Divisor
                .Txfit00NeicCMaxAmt = CDbl("0" + qmbTxfit00NeicCMaxAmt.Text)
                .Txfit00NeicCMaxPct = CDbl("0" + qmbTxfit00NeicCMaxPct.Text) * 0.01
                .Txfit00NeicCMin = CDbl("0" + qmbTxfit00NeicCMin.Text) / Divisor
                .Txfit00NeicCMinPct = CDbl("0" + qmbTxfit00NeicCMinPct.Text) * 0.01


                ' The flag is two characters either way: two asterisks when the box is checked,
                ' two spaces when it is not.
                If qckTxfit00NeicFlag.Checked Then
                    .Txfit00NeicFlag = "**"
                Else
                    .Txfit00NeicFlag = "  "
                End If
                ' No Over0 box is read, so the first row's lower bound is fixed at zero. 0 /
                ' Divisor is 0 for any nonzero divisor.
                .Txfit00Over(0) = 0 / Divisor
                ' Indexes 0–9 and 10–19 form two ten-row brackets. Each row pairs an Over bound
                ' with a NotOver bound, and both are divided by Divisor.
                .Txfit00NotOver(0) = CDbl("0" + qmbTxfit00NotOver0.Text) / Divisor
                .Txfit00Over(1) = CDbl("0" + qmbTxfit00Over1.Text) / Divisor
                .Txfit00NotOver(1) = CDbl("0" + qmbTxfit00NotOver1.Text) / Divisor
                .Txfit00Over(2) = CDbl("0" + qmbTxfit00Over2.Text) / Divisor
                .Txfit00NotOver(2) = CDbl("0" + qmbTxfit00NotOver2.Text) / Divisor
                .Txfit00Over(3) = CDbl("0" + qmbTxfit00Over3.Text) / Divisor
                .Txfit00NotOver(3) = CDbl("0" + qmbTxfit00NotOver3.Text) / Divisor
                .Txfit00Over(4) = CDbl("0" + qmbTxfit00Over4.Text) / Divisor
                .Txfit00NotOver(4) = CDbl("0" + qmbTxfit00NotOver4.Text) / Divisor
                .Txfit00Over(5) = CDbl("0" + qmbTxfit00Over5.Text) / Divisor
                .Txfit00NotOver(5) = CDbl("0" + qmbTxfit00NotOver5.Text) / Divisor
                .Txfit00Over(6) = CDbl("0" + qmbTxfit00Over6.Text) / Divisor
                .Txfit00NotOver(6) = CDbl("0" + qmbTxfit00NotOver6.Text) / Divisor
                .Txfit00Over(7) = CDbl("0" + qmbTxfit00Over7.Text) / Divisor
                .Txfit00NotOver(7) = CDbl("0" + qmbTxfit00NotOver7.Text) / Divisor
                .Txfit00Over(8) = CDbl("0" + qmbTxfit00Over8.Text) / Divisor
                .Txfit00NotOver(8) = CDbl("0" + qmbTxfit00NotOver8.Text) / Divisor
                .Txfit00Over(9) = CDbl("0" + qmbTxfit00Over9.Text) / Divisor
                .Txfit00NotOver(9) = CDbl("0" + qmbTxfit00NotOver9.Text) / Divisor

                ' The second bracket starts again at zero, just as index 0 does for the first.
                .Txfit00Over(10) = 0 / Divisor
                .Txfit00NotOver(10) = CDbl("0" + qmbTxfit00NotOver10.Text) / Divisor
                .Txfit00Over(11) = CDbl("0" + qmbTxfit00Over11.Text) / Divisor
                .Txfit00NotOver(11) = CDbl("0" + qmbTxfit00NotOver11.Text) / Divisor
                .Txfit00Over(12) = CDbl("0" + qmbTxfit00Over12.Text) / Divisor
                .Txfit00NotOver(12) = CDbl("0" + qmbTxfit00NotOver12.Text) / Divisor
                .Txfit00Over(13) = CDbl("0" + qmbTxfit00Over13.Text) / Divisor
                .Txfit00NotOver(13) = CDbl("0" + qmbTxfit00NotOver13.Text) / Divisor
                .Txfit00Over(14) = CDbl("0" + qmbTxfit00Over14.Text) / Divisor
                .Txfit00NotOver(14) = CDbl("0" + qmbTxfit00NotOver14.Text) / Divisor
                .Txfit00Over(15) = CDbl("0" + qmbTxfit00Over15.Text) / Divisor
                .Txfit00NotOver(15) = CDbl("0" + qmbTxfit00NotOver15.Text) / Divisor
                .Txfit00Over(16) = CDbl("0" + qmbTxfit00Over16.Text) / Divisor
                .Txfit00NotOver(16) = CDbl("0" + qmbTxfit00NotOver16.Text) / Divisor
                .Txfit00Over(17) = CDbl("0" + qmbTxfit00Over17.Text) / Divisor
                .Txfit00NotOver(17) = CDbl("0" + qmbTxfit00NotOver17.Text) / Divisor
                .Txfit00Over(18) = CDbl("0" + qmbTxfit00Over18.Text) / Divisor
                .Txfit00NotOver(18) = CDbl("0" + qmbTxfit00NotOver18.Text) / Divisor
                .Txfit00Over(19) = CDbl("0" + qmbTxfit00Over19.Text) / Divisor
                .Txfit00NotOver(19) = CDbl("0" + qmbTxfit00NotOver19.Text) / Divisor

                ' Indexes 20–29 of the main table have no boxes on this screen and are always
                ' stored as zero.
                .Txfit00Over(20) = 0 / Divisor
                .Txfit00NotOver(20) = 0 / Divisor
                .Txfit00Over(21) = 0 / Divisor
                .Txfit00NotOver(21) = 0 / Divisor
                .Txfit00Over(22) = 0 / Divisor
                .Txfit00NotOver(22) = 0 / Divisor
                .Txfit00Over(23) = 0 / Divisor
                .Txfit00NotOver(23) = 0 / Divisor
                .Txfit00Over(24) = 0 / Divisor
                .Txfit00NotOver(24) = 0 / Divisor
                .Txfit00Over(25) = 0 / Divisor
                .Txfit00NotOver(25) = 0 / Divisor
                .Txfit00Over(26) = 0 / Divisor
                .Txfit00NotOver(26) = 0 / Divisor
                .Txfit00Over(27) = 0 / Divisor
                .Txfit00NotOver(27) = 0 / Divisor
                .Txfit00Over(28) = 0 / Divisor
                .Txfit00NotOver(28) = 0 / Divisor
                .Txfit00Over(29) = 0 / Divisor
                .Txfit00NotOver(29) = 0 / Divisor

                ' The supplemental rate is a percentage and is scaled by 0.01 like the other
                ' rates.
                .Txfit00SupRate = CDbl("0" + qmbTxfit00SupRate.Text) * 0.01

                ' Rows 0 and 1 of each bracket have a fixed tax base of zero. Unlike Over and
                ' NotOver, tax base amounts are not divided by Divisor.
                .Txfit00TaxBase(0) = 0.0
                .Txfit00TaxBase(1) = 0.0
                .Txfit00TaxBase(2) = CDbl("0" + qmbTxfit00TaxBase2.Text)
                .Txfit00TaxBase(3) = CDbl("0" + qmbTxfit00TaxBase3.Text)
                .Txfit00TaxBase(4) = CDbl("0" + qmbTxfit00TaxBase4.Text)
                .Txfit00TaxBase(5) = CDbl("0" + qmbTxfit00TaxBase5.Text)
                .Txfit00TaxBase(6) = CDbl("0" + qmbTxfit00TaxBase6.Text)
                .Txfit00TaxBase(7) = CDbl("0" + qmbTxfit00TaxBase7.Text)
                .Txfit00TaxBase(8) = CDbl("0" + qmbTxfit00TaxBase8.Text)
                .Txfit00TaxBase(9) = CDbl("0" + qmbTxfit00TaxBase9.Text)
                ' Indexes 10 and 11 open the second bracket, so they mirror the zeros at indexes 0
                ' and 1.
                .Txfit00TaxBase(10) = 0.0
                .Txfit00TaxBase(11) = 0.0
                .Txfit00TaxBase(12) = CDbl("0" + qmbTxfit00TaxBase12.Text)
                .Txfit00TaxBase(13) = CDbl("0" + qmbTxfit00TaxBase13.Text)
                .Txfit00TaxBase(14) = CDbl("0" + qmbTxfit00TaxBase14.Text)
                .Txfit00TaxBase(15) = CDbl("0" + qmbTxfit00TaxBase15.Text)
                .Txfit00TaxBase(16) = CDbl("0" + qmbTxfit00TaxBase16.Text)
                .Txfit00TaxBase(17) = CDbl("0" + qmbTxfit00TaxBase17.Text)
                .Txfit00TaxBase(18) = CDbl("0" + qmbTxfit00TaxBase18.Text)
                .Txfit00TaxBase(19) = CDbl("0" + qmbTxfit00TaxBase19.Text)
                ' As with Over and NotOver, indexes 20–29 are unused on this screen and stay zero.
                .Txfit00TaxBase(20) = 0.0
                .Txfit00TaxBase(21) = 0.0
                .Txfit00TaxBase(22) = 0.0
                .Txfit00TaxBase(23) = 0.0
                .Txfit00TaxBase(24) = 0.0
                .Txfit00TaxBase(25) = 0.0
                .Txfit00TaxBase(26) = 0.0
                .Txfit00TaxBase(27) = 0.0
                .Txfit00TaxBase(28) = 0.0
                .Txfit00TaxBase(29) = 0.0

                ' Only row 0 of each bracket has a fixed zero rate. Rows 1–9 and 11–19 are read
                ' and scaled by 0.01.
                .Txfit00TaxPct(0) = 0.000
                .Txfit00TaxPct(1) = CDbl("0" + qmbTxfit00TaxPct1.Text) * 0.01
                .Txfit00TaxPct(2) = CDbl("0" + qmbTxfit00TaxPct2.Text) * 0.01
                .Txfit00TaxPct(3) = CDbl("0" + qmbTxfit00TaxPct3.Text) * 0.01
                .Txfit00TaxPct(4) = CDbl("0" + qmbTxfit00TaxPct4.Text) * 0.01
                .Txfit00TaxPct(5) = CDbl("0" + qmbTxfit00TaxPct5.Text) * 0.01
                .Txfit00TaxPct(6) = CDbl("0" + qmbTxfit00TaxPct6.Text) * 0.01
                .Txfit00TaxPct(7) = CDbl("0" + qmbTxfit00TaxPct7.Text) * 0.01
                .Txfit00TaxPct(8) = CDbl("0" + qmbTxfit00TaxPct8.Text) * 0.01
                .Txfit00TaxPct(9) = CDbl("0" + qmbTxfit00TaxPct9.Text) * 0.01
                .Txfit00TaxPct(10) = 0.0
                .Txfit00TaxPct(11) = CDbl("0" + qmbTxfit00TaxPct11.Text) * 0.01
                .Txfit00TaxPct(12) = CDbl("0" + qmbTxfit00TaxPct12.Text) * 0.01
                .Txfit00TaxPct(13) = CDbl("0" + qmbTxfit00TaxPct13.Text) * 0.01
                .Txfit00TaxPct(14) = CDbl("0" + qmbTxfit00TaxPct14.Text) * 0.01
                .Txfit00TaxPct(15) = CDbl("0" + qmbTxfit00TaxPct15.Text) * 0.01
                .Txfit00TaxPct(16) = CDbl("0" + qmbTxfit00TaxPct16.Text) * 0.01
                .Txfit00TaxPct(17) = CDbl("0" + qmbTxfit00TaxPct17.Text) * 0.01
                .Txfit00TaxPct(18) = CDbl("0" + qmbTxfit00TaxPct18.Text) * 0.01
                .Txfit00TaxPct(19) = CDbl("0" + qmbTxfit00TaxPct19.Text) * 0.01
                .Txfit00TaxPct(20) = 0.0
                .Txfit00TaxPct(21) = 0.0
                .Txfit00TaxPct(22) = 0.0
                .Txfit00TaxPct(23) = 0.0
                .Txfit00TaxPct(24) = 0.0
                .Txfit00TaxPct(25) = 0.0
                .Txfit00TaxPct(26) = 0.0
                .Txfit00TaxPct(27) = 0.0
                .Txfit00TaxPct(28) = 0.0
                .Txfit00TaxPct(29) = 0.0

                ' Only element 0 of NraOver is set here. The flag and NraSupRate get fixed values
                ' that do not depend on the screen.
                .Txfit00NraOver(0) = 0 / Divisor
                .Txfit00NraFlag = ""

                ' These four take each control's FormattedValue directly, so the "0" prefix, the
                ' divisor and the 0.01 factor do not apply to them.
                .Txfit00NraWageAdj = qmbTxfit00NraWageAdj.FormattedValue
                .Txfit00Nra2020WageAdj = qmbTxfit00NraWageAdj2020.FormattedValue
                .Txfit002020SAdjust = qmbTxfit002020SAdjust.FormattedValue
                .Txfit002020MAdjust = qmbTxfit002020MAdjust.FormattedValue
                .Txfit00NraSupRate = 0
                ' The 2020 flag is cleared only when all six emptiness checks succeed, and
                ' otherwise it becomes two asterisks. The 2020 arrays below are filled in both
                ' cases.
                If IsWHSOldEmpty() AndAlso IsWHSNewEmpty() AndAlso IsWHMOldEmpty() AndAlso IsWHMNewEmpty() AndAlso IsWHCOldEmpty() AndAlso IsWHCNewEmpty() Then
                    .Txfit0020WHFlag = ""
                Else
                    .Txfit0020WHFlag = "**"
                End If
                ' The 2020 arrays share one layout. Index k (0–9) holds the row from a Single
                ' panel, k+10 the row from a Married panel and k+20 the row from a HOH panel.
                Dim TT01Key As Integer = 0
                Do
                    Dim ControlName As String = ""
                    ' Row 0 has no Over box, so its Over and WageExcd are forced to 0 in all three
                    ' blocks. Its NotOver is still read below.
                    If TT01Key = 0 Then
                        .Txfit0020WSOver(TT01Key) = 0
                        .Txfit0020WSOver(TT01Key + 10) = 0
                        .Txfit0020WSOver(TT01Key + 20) = 0
                        .Txfit0020WSWageExcd(TT01Key) = 0
                        .Txfit0020WSWageExcd(TT01Key + 10) = 0
                        .Txfit0020WSWageExcd(TT01Key + 20) = 0
                    Else
                        ' Control names carry the array index. For example, TT01Key 3 looks up
                        ' qmb20WSOver3 in WitholdSingleOld, qmb20WSOver13 in WitholdMarriedOld and
                        ' qmb20WSOver23 in WitholdHOHOld.
                        ControlName = "qmb20WSOver" + TT01Key.ToString
                        ' Controls(name) gives Nothing when no control has that name, so reading
                        ' .Text then throws. A control of another type makes the CType throw.
                        ' Either exception reaches the rethrow at the end.
                        With CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSOver(TT01Key) = CDbl("0" + .Text) / Divisor
                            ' WageExcd is converted from the same text as Over, so both arrays
                            ' hold the same values for rows 1–9 of each block.
                            TT01Rec.Txfit0020WSWageExcd(TT01Key) = CDbl("0" + .Text) / Divisor
                        End With
                        ControlName = "qmb20WSOver" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSOver(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                            TT01Rec.Txfit0020WSWageExcd(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                        End With
                        ControlName = "qmb20WSOver" + (TT01Key + 20).ToString
                        With CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSOver(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                            TT01Rec.Txfit0020WSWageExcd(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                        End With
                    End If
                    ' NotOver is read for every row from 0 to 9, including row 0, which has no
                    ' Over box.
                    ControlName = "qmb20WSNotOver" + TT01Key.ToString
                    With CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WSNotOver(TT01Key) = CDbl("0" + .Text) / Divisor
                    End With
                    ControlName = "qmb20WSNotOver" + (TT01Key + 10).ToString
                    With CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WSNotOver(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                    End With
                    ControlName = "qmb20WSNotOver" + (TT01Key + 20).ToString
                    With CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WSNotOver(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                    End With
                    ' Do...Loop While tests after the body, so TT01Key takes the values 0 through
                    ' 9, giving ten rows per block.
                    TT01Key += 1
                Loop While TT01Key <= 9
                ' This walk repeats the one above for the WC arrays, reading the three New panels
                ' instead of the Old ones.
                TT01Key = 0
                Do
                    Dim ControlName As String = ""
                    If TT01Key = 0 Then
                        .Txfit0020WCOver(TT01Key) = 0
                        .Txfit0020WCOver(TT01Key + 10) = 0
                        .Txfit0020WCOver(TT01Key + 20) = 0
                        .Txfit0020WCWageExcd(TT01Key) = 0
                        .Txfit0020WCWageExcd(TT01Key + 10) = 0
                        .Txfit0020WCWageExcd(TT01Key + 20) = 0

                    Else
                        ' The names use the qmb20WC prefix, so a New panel's controls never match
                        ' the WS names read from the Old panels.
                        ControlName = "qmb20WCOver" + TT01Key.ToString
                        With CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCOver(TT01Key) = CDbl("0" + .Text) / Divisor
                            TT01Rec.Txfit0020WCWageExcd(TT01Key) = CDbl("0" + .Text) / Divisor
                        End With
                        ControlName = "qmb20WCOver" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCOver(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                            TT01Rec.Txfit0020WCWageExcd(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                        End With
                        ControlName = "qmb20WCOver" + (TT01Key + 20).ToString
                        With CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCOver(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                            TT01Rec.Txfit0020WCWageExcd(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                        End With

                    End If

                    ' As in the WS walk, NotOver is read for every row, including row 0.
                    ControlName = "qmb20WCNotOver" + TT01Key.ToString
                    With CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WCNotOver(TT01Key) = CDbl("0" + .Text) / Divisor
                    End With
                    ControlName = "qmb20WCNotOver" + (TT01Key + 10).ToString
                    With CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WCNotOver(TT01Key + 10) = CDbl("0" + .Text) / Divisor
                    End With
                    ControlName = "qmb20WCNotOver" + (TT01Key + 20).ToString
                    With CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                        TT01Rec.Txfit0020WCNotOver(TT01Key + 20) = CDbl("0" + .Text) / Divisor
                    End With
                    TT01Key += 1
                Loop While TT01Key <= 9
                ' For 2020 tax bases, rows 0 and 1 of each block are zero. Rows 2–9 are read as
                ' typed and not divided by Divisor, matching the main table.
                For TT01Key = 0 To 9
                    If TT01Key = 0 OrElse TT01Key = 1 Then
                        .Txfit0020WSTaxBase(TT01Key) = 0
                        .Txfit0020WSTaxBase(TT01Key + 10) = 0
                        .Txfit0020WSTaxBase(TT01Key + 20) = 0
                    Else
                        Dim ControlName As String = ""
                        ControlName = "qmb20WSTaxBase" + TT01Key.ToString
                        With CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            ' A typed base of 1200 is stored as 1200 whatever the divisor is,
                            ' while the Over bound on the same row is divided.
                            TT01Rec.Txfit0020WSTaxBase(TT01Key) = CDbl("0" + .Text)
                        End With
                        ControlName = "qmb20WSTaxBase" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSTaxBase(TT01Key + 10) = CDbl("0" + .Text)
                        End With
                        ControlName = "qmb20WSTaxBase" + (TT01Key + 20).ToString
                        With CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSTaxBase(TT01Key + 20) = CDbl("0" + .Text)
                        End With
                    End If
                Next
                ' This loop fills the WC tax bases the same way, from the New panels.
                For TT01Key = 0 To 9
                    If TT01Key = 0 OrElse TT01Key = 1 Then
                        .Txfit0020WCTaxBase(TT01Key) = 0
                        .Txfit0020WCTaxBase(TT01Key + 10) = 0
                        .Txfit0020WCTaxBase(TT01Key + 20) = 0
                    Else
                        Dim ControlName As String = ""
                        ControlName = "qmb20WCTaxBase" + TT01Key.ToString
                        With CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxBase(TT01Key) = CDbl("0" + .Text)
                        End With
                        ControlName = "qmb20WCTaxBase" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxBase(TT01Key + 10) = CDbl("0" + .Text)
                        End With
                        ControlName = "qmb20WCTaxBase" + (TT01Key + 20).ToString
                        With CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxBase(TT01Key + 20) = CDbl("0" + .Text)
                        End With
                    End If
                Next
                ' For 2020 tax percentages, only row 0 of each block is fixed at zero. For
                ' example, 22 typed in qmb20WSTaxPct15 is stored as 0.22 at index 15.
                For TT01Key = 0 To 9
                    If TT01Key = 0 Then
                        .Txfit0020WSTaxPct(TT01Key) = 0
                        .Txfit0020WSTaxPct(TT01Key + 10) = 0
                        .Txfit0020WSTaxPct(TT01Key + 20) = 0
                    Else
                        Dim ControlName As String = ""
                        ControlName = "qmb20WSTaxPct" + TT01Key.ToString
                        With CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSTaxPct(TT01Key) = CDbl("0" + .Text) * 0.01
                        End With
                        ControlName = "qmb20WSTaxPct" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSTaxPct(TT01Key + 10) = CDbl("0" + .Text) * 0.01
                        End With
                        ControlName = "qmb20WSTaxPct" + (TT01Key + 20).ToString
                        With CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WSTaxPct(TT01Key + 20) = CDbl("0" + .Text) * 0.01
                        End With
                    End If
                Next
                ' This loop fills the WC percentages the same way, from the New panels.
                For TT01Key = 0 To 9
                    If TT01Key = 0 Then
                        .Txfit0020WCTaxPct(TT01Key) = 0
                        .Txfit0020WCTaxPct(TT01Key + 10) = 0
                        .Txfit0020WCTaxPct(TT01Key + 20) = 0
                    Else
                        Dim ControlName As String = ""
                        ControlName = "qmb20WCTaxPct" + TT01Key.ToString
                        With CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxPct(TT01Key) = CDbl("0" + .Text) * 0.01
                        End With
                        ControlName = "qmb20WCTaxPct" + (TT01Key + 10).ToString
                        With CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxPct(TT01Key + 10) = CDbl("0" + .Text) * 0.01
                        End With
                        ControlName = "qmb20WCTaxPct" + (TT01Key + 20).ToString
                        With CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl)
                            TT01Rec.Txfit0020WCTaxPct(TT01Key + 20) = CDbl("0" + .Text) * 0.01
                        End With
                    End If
                Next
            Catch e As Exception
                ' Throw with no operand rethrows the original exception with its stack trace
                ' intact. The Return below is then skipped and the caller handles the failure.
                Throw
            End Try
        End With

        ' Returned only when every field was filled.
        Return TT01Rec

    End Function

  End Class
