' Copies one federal tax table record, held in the form's txfit00 field, onto the form's controls.
' The load first calls LoadFederaltaxtablesToTextBox, then goes through the record's fields in a
' fixed order: single values, EIC and NEIC tiers, bracket arrays, tax bases and percentages. Some
' boxes and labels are filled from the text of other controls rather than from the record, so the
' order of those lines matters. The wage bracket grids are spread over six panels (Single, Married
' and HOH, Old and New) and are filled only when Txfit0020WHFlag is "**". Each control in those
' panels is reached by building its name from a loop counter. Any failure is shown in a message
' box, and the form is then marked as not dirty.
#Region " Imports "

Imports VelriLia.modGlobal
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls


#End Region

Partial Public Class frmTT01MF
    Inherits Form
    Implements _IComplicatedMasterFile

#Region " Methods "

    ''' <summary>
    ''' Display the Tax table data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadFederalTaxTables()

        ' Any exception inside this block ends the load at that point, and the Catch shows it.
        ' Controls not yet reached keep their previous contents, and Dirty is still cleared below.
        Try

            ' This runs before any control is set here, so a control it also sets ends up with the
            ' value written below. If it throws, none of the fields below are loaded.
            LoadFederaltaxtablesToTextBox()

            ' Every value below is read from txfit00 and nothing is written back to it. The flow
            ' is strictly from the record to the screen.
            With txfit00

                qtbTxfit00Comment.Text = .Txfit00Comment
                qdpTxfit00EffDate.Value = .Txfit00EffDate
                ' The picker holds the date value and the label shows it through
                ' FormatTELTANORDate. Both come from the same field, so they agree after every
                ' load.
                qlTxfit00EffDate.Text = FormatTELTANORDate(.Txfit00EffDate)

                'EIC applicable years
                qmbTxfit00EicAMax.ClipText = .Txfit00EicAMax.ToString
                ' The _Over box is filled from the Text of the box set on the line above, not from
                ' the record. For EicAMax the chain is: the record fills qmbTxfit00EicAMax, its
                ' Text fills the _Over box, and that box's Text fills the label. Moving a copy
                ' above its source would show stale text from the previous record.
                qmbTxfit00EicAMax_Over.ClipText = qmbTxfit00EicAMax.Text
                qlTxfit00EicAMax_Over.Text = qmbTxfit00EicAMax_Over.Text
                qmbTxfit00EicAMaxAmt.ClipText = .Txfit00EicAMaxAmt.ToString
                ' The _Also box mirrors the Text of the amount box set just above it, with the
                ' same ordering rule as the _Over copies.
                qmbTxfit00EicAMaxAmt_Also.ClipText = qmbTxfit00EicAMaxAmt.Text
                ' Percentages are stored as fractions and shown as percents, so a stored 0.25
                ' appears as 25 in the box.
                qmbTxfit00EicAMaxPct.ClipText = (.Txfit00EicAMaxPct * 100).ToString
                qmbTxfit00EicAMin.ClipText = .Txfit00EicAMin.ToString
                qmbTxfit00EicAMin_Over.ClipText = qmbTxfit00EicAMin.Text
                qmbTxfit00EicAMinPct.ClipText = (.Txfit00EicAMinPct * 100).ToString

                ' Tier B repeats tier A exactly: value, _Over copy, label from the copy, amount,
                ' _Also copy, percent, minimum, minimum copy, minimum percent.
                qmbTxfit00EicBMax.ClipText = .Txfit00EicBMax.ToString
                qmbTxfit00EicBMax_Over.ClipText = qmbTxfit00EicBMax.Text
                qlTxfit00EicBMax_Over.Text = qmbTxfit00EicBMax_Over.Text
                qmbTxfit00EicBMaxAmt.ClipText = .Txfit00EicBMaxAmt.ToString
                qmbTxfit00EicBMaxAmt_Also.ClipText = qmbTxfit00EicBMaxAmt.Text
                qmbTxfit00EicBMaxPct.ClipText = (.Txfit00EicBMaxPct * 100).ToString
                qmbTxfit00EicBMin.ClipText = .Txfit00EicBMin.ToString
                qmbTxfit00EicBMin_Over.ClipText = qmbTxfit00EicBMin.Text
                qmbTxfit00EicBMinPct.ClipText = (.Txfit00EicBMinPct * 100).ToString

                'NEIC applicable years
                If Not .Txfit00NotOver Is Nothing Then
                    Dim notOver20 = .Txfit00NotOver(20)
                End If
                ' The NEIC tiers A, B and C follow the same pattern as the EIC tiers, including
                ' the copies that read the Text of the box just filled.
                qmbTxfit00NeicAMax.ClipText = .Txfit00NeicAMax.ToString
                qmbTxfit00NeicAMax_Over.ClipText = qmbTxfit00NeicAMax.Text
                qlTxfit00NeicAMax_Over.Text = qmbTxfit00NeicAMax_Over.Text
                qmbTxfit00NeicAMaxAmt.ClipText = .Txfit00NeicAMaxAmt.ToString
                qmbTxfit00NeicAMaxAmt_Also.ClipText = qmbTxfit00NeicAMaxAmt.Text
                ' The display is the Double's ToString, so a fraction such as 0.07 can show extra
                ' digits from binary rounding.
                qmbTxfit00NeicAMaxPct.ClipText = (.Txfit00NeicAMaxPct * 100).ToString
                qmbTxfit00NeicAMin.ClipText = .Txfit00NeicAMin.ToString
                qmbTxfit00NeicAMin_Over.ClipText = qmbTxfit00NeicAMin.Text
                qmbTxfit00NeicAMinPct.ClipText = (.Txfit00NeicAMinPct * 100).ToString

                qmbTxfit00NeicBMax.ClipText = .Txfit00NeicBMax.ToString
                qmbTxfit00NeicBMax_Over.ClipText = qmbTxfit00NeicBMax.Text
                qlTxfit00NeicBMax_Over.Text = qmbTxfit00NeicBMax_Over.Text
                qmbTxfit00NeicBMaxAmt.ClipText = .Txfit00NeicBMaxAmt.ToString
                qmbTxfit00NeicBMaxAmt_Also.ClipText = qmbTxfit00NeicBMaxAmt.Text
                qmbTxfit00NeicBMaxPct.ClipText = (.Txfit00NeicBMaxPct * 100).ToString
                qmbTxfit00NeicBMin.ClipText = .Txfit00NeicBMin.ToString
                qmbTxfit00NeicBMin_Over.ClipText = qmbTxfit00NeicBMin.Text
                qmbTxfit00NeicBMinPct.ClipText = (.Txfit00NeicBMinPct * 100).ToString

                qmbTxfit00NeicCMax.ClipText = .Txfit00NeicCMax.ToString
                qmbTxfit00NeicCMax_Over.ClipText = qmbTxfit00NeicCMax.Text
                qlTxfit00NeicCMax_Over.Text = qmbTxfit00NeicCMax_Over.Text
                qmbTxfit00NeicCMaxAmt.ClipText = .Txfit00NeicCMaxAmt.ToString
                qmbTxfit00NeicCMaxAmt_Also.ClipText = qmbTxfit00NeicCMaxAmt.Text
                qmbTxfit00NeicCMaxPct.ClipText = (.Txfit00NeicCMaxPct * 100).ToString
                qmbTxfit00NeicCMin.ClipText = .Txfit00NeicCMin.ToString
                qmbTxfit00NeicCMin_Over.ClipText = qmbTxfit00NeicCMin.Text
                qmbTxfit00NeicCMinPct.ClipText = (.Txfit00NeicCMinPct * 100).ToString

                ' The box is checked only when the flag is exactly "**". Any other text, including
                ' an empty or missing value, leaves it unchecked.
                qckTxfit00NeicFlag.Checked = (.Txfit00NeicFlag = "**")

                ' Both bracket arrays must be present, or none of the bracket boxes below is
                ' written and they keep what they showed before. When present, each array must
                ' reach index 19. A shorter array throws, and the Catch ends the load at that
                ' bracket.
                If Not .Txfit00NotOver Is Nothing AndAlso Not .Txfit00Over Is Nothing Then

                    ' Bracket 0 has only a not-over box, so Over(0) is never displayed.
                    qmbTxfit00NotOver0.ClipText = .Txfit00NotOver(0).ToString

                    qmbTxfit00Over1.ClipText = .Txfit00Over(1).ToString
                    ' Each over amount is shown twice: its raw ToString goes into the box, and the
                    ' TryToFormatNumber result goes into the label beside it.
                    qlTxfit00Over1.Text = TryToFormatNumber(.Txfit00Over(1).ToString, True, True)
                    qmbTxfit00NotOver1.ClipText = .Txfit00NotOver(1).ToString

                    qmbTxfit00Over2.ClipText = .Txfit00Over(2).ToString
                    qlTxfit00Over2.Text = TryToFormatNumber(.Txfit00Over(2).ToString, True, True)
                    qmbTxfit00NotOver2.ClipText = .Txfit00NotOver(2).ToString

                    qmbTxfit00Over3.ClipText = .Txfit00Over(3).ToString
                    qlTxfit00Over3.Text = TryToFormatNumber(.Txfit00Over(3).ToString, True, True)
                    qmbTxfit00NotOver3.ClipText = .Txfit00NotOver(3).ToString

                    qmbTxfit00Over4.ClipText = .Txfit00Over(4).ToString
                    qlTxfit00Over4.Text = TryToFormatNumber(.Txfit00Over(4).ToString, True, True)
                    qmbTxfit00NotOver4.ClipText = .Txfit00NotOver(4).ToString

                    qmbTxfit00Over5.ClipText = .Txfit00Over(5).ToString
                    qlTxfit00Over5.Text = TryToFormatNumber(.Txfit00Over(5).ToString, True, True)
                    qmbTxfit00NotOver5.ClipText = .Txfit00NotOver(5).ToString

                    qmbTxfit00Over6.ClipText = .Txfit00Over(6).ToString
                    qlTxfit00Over6.Text = TryToFormatNumber(.Txfit00Over(6).ToString, True, True)
                    qmbTxfit00NotOver6.ClipText = .Txfit00NotOver(6).ToString

                    qmbTxfit00Over7.ClipText = .Txfit00Over(7).ToString
                    qlTxfit00Over7.Text = TryToFormatNumber(.Txfit00Over(7).ToString, True, True)
                    qmbTxfit00NotOver7.ClipText = .Txfit00NotOver(7).ToString

                    qmbTxfit00Over8.ClipText = .Txfit00Over(8).ToString
                    qlTxfit00Over8.Text = TryToFormatNumber(.Txfit00Over(8).ToString, True, True)
                    qmbTxfit00NotOver8.ClipText = .Txfit00NotOver(8).ToString

                    qmbTxfit00Over9.ClipText = .Txfit00Over(9).ToString
                    qlTxfit00Over9.Text = TryToFormatNumber(.Txfit00Over(9).ToString, True, True)
                    qmbTxfit00NotOver9.ClipText = .Txfit00NotOver(9).ToString

                    ' Index 10 is handled like index 0, with only a not-over box, and Over(10) is
                    ' not read. Indexes 11 to 19 then repeat the pattern used for 1 to 9.
                    qmbTxfit00NotOver10.ClipText = .Txfit00NotOver(10).ToString
                    qmbTxfit00Over11.ClipText = .Txfit00Over(11).ToString
                    qlTxfit00Over11.Text = TryToFormatNumber(.Txfit00Over(11).ToString, True, True)
                    qmbTxfit00NotOver11.ClipText = .Txfit00NotOver(11).ToString

                    qmbTxfit00Over12.ClipText = .Txfit00Over(12).ToString
                    qlTxfit00Over12.Text = TryToFormatNumber(.Txfit00Over(12).ToString, True, True)
                    qmbTxfit00NotOver12.ClipText = .Txfit00NotOver(12).ToString

                    qmbTxfit00Over13.ClipText = .Txfit00Over(13).ToString
                    qlTxfit00Over13.Text = TryToFormatNumber(.Txfit00Over(13).ToString, True, True)
                    qmbTxfit00NotOver13.ClipText = .Txfit00NotOver(13).ToString

                    qmbTxfit00Over14.ClipText = .Txfit00Over(14).ToString
                    qlTxfit00Over14.Text = TryToFormatNumber(.Txfit00Over(14).ToString, True, True)
                    qmbTxfit00NotOver14.ClipText = .Txfit00NotOver(14).ToString

                    qmbTxfit00Over15.ClipText = .Txfit00Over(15).ToString
                    qlTxfit00Over15.Text = TryToFormatNumber(.Txfit00Over(15).ToString, True, True)
                    qmbTxfit00NotOver15.ClipText = .Txfit00NotOver(15).ToString

                    qmbTxfit00Over16.ClipText = .Txfit00Over(16).ToString
                    qlTxfit00Over16.Text = TryToFormatNumber(.Txfit00Over(16).ToString, True, True)
                    qmbTxfit00NotOver16.ClipText = .Txfit00NotOver(16).ToString

                    qmbTxfit00Over17.ClipText = .Txfit00Over(17).ToString
                    qlTxfit00Over17.Text = TryToFormatNumber(.Txfit00Over(17).ToString, True, True)
                    qmbTxfit00NotOver17.ClipText = .Txfit00NotOver(17).ToString

                    qmbTxfit00Over18.ClipText = .Txfit00Over(18).ToString
                    qlTxfit00Over18.Text = TryToFormatNumber(.Txfit00Over(18).ToString, True, True)
                    qmbTxfit00NotOver18.ClipText = .Txfit00NotOver(18).ToString

                    qmbTxfit00Over19.ClipText = .Txfit00Over(19).ToString
                    qlTxfit00Over19.Text = TryToFormatNumber(.Txfit00Over(19).ToString, True, True)
                    qmbTxfit00NotOver19.ClipText = .Txfit00NotOver(19).ToString

                End If

                ' The six wage bracket panels are written only when this flag is exactly "**".
                ' Otherwise every control in them keeps whatever it showed before this load.
                If .Txfit0020WHFlag = "**" Then

                    'Wage Bracket Method p1
                    If Not .Txfit0020WSOver Is Nothing AndAlso Not .Txfit0020WSNotOver Is Nothing Then
                        Dim ctrlName As String
                        ' One pass fills three panels at once, with offset 0 for WitholdSingleOld,
                        ' 10 for WitholdMarriedOld and 20 for WitholdHOHOld. For ctr = 3 the names
                        ' are qmb20WSOver3, qmb20WSOver13 and qmb20WSOver23, which read indexes 3,
                        ' 13 and 23. Each array therefore needs at least 30 elements.
                        For ctr As Integer = 0 To 9
                            ctrlName = ""
                            'Set over and not over amounts on the old withholding table
                            If ctr <> 0 Then
                                ctrlName = "qmb20WSOver" & ctr.ToString
                                ' Controls.Item with a name returns Nothing when the panel has no
                                ' child of that name, and the ClipText assignment then throws. A
                                ' control of another type fails the CType instead. Either way the
                                ' Catch ends the load here, so the designer names and types must
                                ' follow this pattern exactly.
                                CType(WitholdSingleOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSOver(ctr).ToString, True, True)
                                ctrlName = "qmb20WSOver" & (ctr + 10).ToString
                                CType(WitholdMarriedOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSOver(ctr + 10).ToString, True, True)
                                ctrlName = "qmb20WSOver" & (ctr + 20).ToString
                                CType(WitholdHOHOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSOver(ctr + 20).ToString, True, True)

                                ' Each label shows the same formatted over value as the box
                                ' written just above for that index.
                                ctrlName = "ql20WSOver" & ctr.ToString
                                CType(WitholdSingleOld.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WSOver(ctr).ToString, True, True)
                                ctrlName = "ql20WSOver" & (ctr + 10).ToString
                                CType(WitholdMarriedOld.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WSOver(ctr + 10).ToString, True, True)
                                ctrlName = "ql20WSOver" & (ctr + 20).ToString
                                CType(WitholdHOHOld.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WSOver(ctr + 20).ToString, True, True)
                            End If
                            ' Not-over boxes are written for every ctr, including 0, so indexes 0
                            ' to 29 are all read.
                            ctrlName = "qmb20WSNotOver" & ctr.ToString
                            CType(WitholdSingleOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSNotOver(ctr).ToString, True, True)
                            ctrlName = "qmb20WSNotOver" & (ctr + 10).ToString
                            CType(WitholdMarriedOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSNotOver(ctr + 10).ToString, True, True)
                            ctrlName = "qmb20WSNotOver" & (ctr + 20).ToString
                            CType(WitholdHOHOld.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSNotOver(ctr + 20).ToString, True, True)
                        Next
                    End If

                    'Wage Bracket Method p2
                    If Not .Txfit0020WCOver Is Nothing AndAlso Not .Txfit0020WCNotOver Is Nothing Then
                        Dim ctrlName As String
                        ' This loop uses the same layout as the one above, but works on the three
                        ' New panels, the WC arrays and the WC control names. When ctr = 0 it
                        ' again writes only the not-over boxes.
                        For ctr As Integer = 0 To 9
                            ctrlName = ""
                            'Set over and not over amounts on the new withholding table
                            If ctr <> 0 Then
                                ctrlName = "qmb20WCOver" & ctr.ToString
                                CType(WitholdSingleNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCOver(ctr).ToString, True, True)
                                ctrlName = "qmb20WCOver" & (ctr + 10).ToString
                                CType(WitholdMarriedNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCOver(ctr + 10).ToString, True, True)
                                ctrlName = "qmb20WCOver" & (ctr + 20).ToString
                                CType(WitholdHOHNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCOver(ctr + 20).ToString, True, True)

                                ctrlName = "ql20WCOver" & ctr.ToString
                                CType(WitholdSingleNew.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WCOver(ctr).ToString, True, True)
                                ctrlName = "ql20WCOver" & (ctr + 10).ToString
                                CType(WitholdMarriedNew.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WCOver(ctr + 10).ToString, True, True)
                                ctrlName = "ql20WCOver" & (ctr + 20).ToString
                                CType(WitholdHOHNew.Controls.Item(ctrlName), TELTANORLabel).Text = TryToFormatNumber(.Txfit0020WCOver(ctr + 20).ToString, True, True)
                            End If

                            ctrlName = "qmb20WCNotOver" & ctr.ToString
                            CType(WitholdSingleNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCNotOver(ctr).ToString, True, True)
                            ctrlName = "qmb20WCNotOver" & (ctr + 10).ToString
                            CType(WitholdMarriedNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCNotOver(ctr + 10).ToString, True, True)
                            ctrlName = "qmb20WCNotOver" & (ctr + 20).ToString
                            CType(WitholdHOHNew.Controls.Item(ctrlName), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCNotOver(ctr + 20).ToString, True, True)

                        Next
                    End If
                End If

                'set percent
                qmbTxfit00SupRate.ClipText = (.Txfit00SupRate * 100).ToString

                ' Indexes 10 and 11 have no box, so only 2 to 9 and 12 to 19 are shown. The array
                ' must reach index 19.
                If Not .Txfit00TaxBase Is Nothing Then
                    qmbTxfit00TaxBase2.ClipText = .Txfit00TaxBase(2).ToString
                    qmbTxfit00TaxBase3.ClipText = .Txfit00TaxBase(3).ToString
                    qmbTxfit00TaxBase4.ClipText = .Txfit00TaxBase(4).ToString
                    qmbTxfit00TaxBase5.ClipText = .Txfit00TaxBase(5).ToString
                    qmbTxfit00TaxBase6.ClipText = .Txfit00TaxBase(6).ToString
                    qmbTxfit00TaxBase7.ClipText = .Txfit00TaxBase(7).ToString
                    qmbTxfit00TaxBase8.ClipText = .Txfit00TaxBase(8).ToString
                    qmbTxfit00TaxBase9.ClipText = .Txfit00TaxBase(9).ToString
                    qmbTxfit00TaxBase12.ClipText = .Txfit00TaxBase(12).ToString
                    qmbTxfit00TaxBase13.ClipText = .Txfit00TaxBase(13).ToString
                    qmbTxfit00TaxBase14.ClipText = .Txfit00TaxBase(14).ToString
                    qmbTxfit00TaxBase15.ClipText = .Txfit00TaxBase(15).ToString
                    qmbTxfit00TaxBase16.ClipText = .Txfit00TaxBase(16).ToString
                    qmbTxfit00TaxBase17.ClipText = .Txfit00TaxBase(17).ToString
                    qmbTxfit00TaxBase18.ClipText = .Txfit00TaxBase(18).ToString
                    qmbTxfit00TaxBase19.ClipText = .Txfit00TaxBase(19).ToString
                End If


                ' The tax base grids use the same flag test as the bracket amounts, so the two
                ' always load or skip together.
                If .Txfit0020WHFlag = "**" Then
                    'Wage Bracket Method p4
                    If Not .Txfit0020WSTaxBase Is Nothing Then
                        Dim strCtl As String
                        ' The loop starts at 2, matching the main tax base boxes, and for ctr = 9
                        ' it reads indexes 9, 19 and 29. Unlike the bracket amounts, these values
                        ' are passed to TryToFormatNumber with an extra argument of 2.
                        For ctr As Integer = 2 To 9
                            strCtl = ""
                            strCtl = "qmb20WSTaxBase" & ctr.ToString
                            CType(WitholdSingleOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSTaxBase(ctr).ToString, True, True, 2)
                            strCtl = "qmb20WSTaxBase" & (ctr + 10).ToString
                            CType(WitholdMarriedOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSTaxBase(ctr + 10).ToString, True, True, 2)
                            strCtl = "qmb20WSTaxBase" & (ctr + 20).ToString
                            CType(WitholdHOHOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WSTaxBase(ctr + 20).ToString, True, True, 2)
                        Next
                    End If

                    'Wage Bracket Method p5
                    If Not .Txfit0020WCTaxBase Is Nothing Then
                        Dim strCtl As String
                        ' This loop uses the same index layout as the loop above, but reads the WC
                        ' tax base array into the three New panels.
                        For ctr As Integer = 2 To 9
                            strCtl = ""
                            strCtl = "qmb20WCTaxBase" & ctr.ToString
                            CType(WitholdSingleNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCTaxBase(ctr).ToString, True, True, 2)
                            strCtl = "qmb20WCTaxBase" & (ctr + 10).ToString
                            CType(WitholdMarriedNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCTaxBase(ctr + 10).ToString, True, True, 2)
                            strCtl = "qmb20WCTaxBase" & (ctr + 20).ToString
                            CType(WitholdHOHNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber(.Txfit0020WCTaxBase(ctr + 20).ToString, True, True, 2)
                        Next
                    End If

                End If

                ' The percent boxes cover indexes 1 to 9 and 11 to 19, and index 10 is skipped. A
                ' stored 0.5 shows as 50.
                If Not .Txfit00TaxPct Is Nothing Then
                    qmbTxfit00TaxPct1.ClipText = (.Txfit00TaxPct(1) * 100).ToString
                    qmbTxfit00TaxPct2.ClipText = (.Txfit00TaxPct(2) * 100).ToString
                    qmbTxfit00TaxPct3.ClipText = (.Txfit00TaxPct(3) * 100).ToString
                    qmbTxfit00TaxPct4.ClipText = (.Txfit00TaxPct(4) * 100).ToString
                    qmbTxfit00TaxPct5.ClipText = (.Txfit00TaxPct(5) * 100).ToString
                    qmbTxfit00TaxPct6.ClipText = (.Txfit00TaxPct(6) * 100).ToString
                    qmbTxfit00TaxPct7.ClipText = (.Txfit00TaxPct(7) * 100).ToString
                    qmbTxfit00TaxPct8.ClipText = (.Txfit00TaxPct(8) * 100).ToString
                    qmbTxfit00TaxPct9.ClipText = (.Txfit00TaxPct(9) * 100).ToString
                    qmbTxfit00TaxPct11.ClipText = (.Txfit00TaxPct(11) * 100).ToString
                    qmbTxfit00TaxPct12.ClipText = (.Txfit00TaxPct(12) * 100).ToString
                    qmbTxfit00TaxPct13.ClipText = (.Txfit00TaxPct(13) * 100).ToString
                    qmbTxfit00TaxPct14.ClipText = (.Txfit00TaxPct(14) * 100).ToString
                    qmbTxfit00TaxPct15.ClipText = (.Txfit00TaxPct(15) * 100).ToString
                    qmbTxfit00TaxPct16.ClipText = (.Txfit00TaxPct(16) * 100).ToString
                    qmbTxfit00TaxPct17.ClipText = (.Txfit00TaxPct(17) * 100).ToString
                    qmbTxfit00TaxPct18.ClipText = (.Txfit00TaxPct(18) * 100).ToString
                    qmbTxfit00TaxPct19.ClipText = (.Txfit00TaxPct(19) * 100).ToString
                End If


                ' The percentage grids use the same flag test, so all wage bracket grids load or
                ' skip as one group.
                If .Txfit0020WHFlag = "**" Then
                    'Wage Bracket Method p3
                    If Not .Txfit0020WSTaxPct Is Nothing Then
                        Dim strCtl As String
                        ' The loop starts at 1, so ctr = 1 reads indexes 1, 11 and 21. Each value
                        ' is multiplied by 100 before formatting, so the panels show percents in
                        ' the same way as the main table.
                        For ctr As Integer = 1 To 9
                            strCtl = ""
                            strCtl = "qmb20WSTaxPct" & ctr.ToString
                            CType(WitholdSingleOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WSTaxPct(ctr) * 100).ToString, True, True, 2)
                            strCtl = "qmb20WSTaxPct" & (ctr + 10).ToString
                            CType(WitholdMarriedOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WSTaxPct(ctr + 10) * 100).ToString, True, True, 2)
                            strCtl = "qmb20WSTaxPct" & (ctr + 20).ToString
                            CType(WitholdHOHOld.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WSTaxPct(ctr + 20) * 100).ToString, True, True, 2)
                        Next
                    End If

                    'Wage Bracket Method p4
                    If Not .Txfit0020WCTaxPct Is Nothing Then
                        Dim strCtl As String
                        ' This loop uses the same layout as the loop above, but on the New panels
                        ' with the WC percentage array and names.
                        For ctr As Integer = 1 To 9

                            strCtl = ""
                            strCtl = "qmb20WCTaxPct" & ctr.ToString
                            CType(WitholdSingleNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WCTaxPct(ctr) * 100).ToString, True, True, 2)
                            strCtl = "qmb20WCTaxPct" & (ctr + 10).ToString
                            CType(WitholdMarriedNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WCTaxPct(ctr + 10) * 100).ToString, True, True, 2)
                            strCtl = "qmb20WCTaxPct" & (ctr + 20).ToString
                            CType(WitholdHOHNew.Controls.Item(strCtl), TELTANORMoneyTextBoxControl).ClipText = TryToFormatNumber((.Txfit0020WCTaxPct(ctr + 20) * 100).ToString, True, True, 2)
                        Next
                    End If
                End If

                ' The withholding allowance is a single value shown with its plain ToString, with
                ' no formatting.
                qmbTxfit00WhAllow.ClipText = .Txfit00WhAllow.ToString

                'Alternative Withholding Method
                For x As Integer = 0 To 9
                    If .Txfit00NraNotOver(x) = dblAmt Then Exit For
                Next

                ' The wage adjustment is shown with its plain ToString, as the other single values
                ' are.
                qmbTxfit00NraWageAdj.ClipText = .Txfit00NraWageAdj.ToString

                'Added 11/24/2020
                qmbTxfit00NraWageAdj2020.ClipText = .Txfit00Nra2020WageAdj.ToString
                ' These last fields are reached only if every step above succeeded, because any
                ' exception earlier skips straight to the Catch.
                qmbTxfit002020SAdjust.ClipText = .Txfit002020SAdjust.ToString
                qmbTxfit002020MAdjust.ClipText = .Txfit002020MAdjust.ToString

            End With

        Catch ex As Exception
            ' Only the exception message is shown. The form stays open with whatever was loaded up
            ' to the failing step.
            MessageBox.Show(ex.Message, Me.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Dirty is cleared even when the Try block ended early, so a partly failed load still
        ' leaves the form marked as unchanged, after the message above has said so.
        Dirty = False

    End Sub

#End Region


End Class
