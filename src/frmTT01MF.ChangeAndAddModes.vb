' Two routines put the form into an editing state, one for changing an existing record and one for
' adding a new record. Both disable the Change, Add and Delete buttons and menu items and enable
' Inspect, the two Save actions and Import. Both lock the sibling dropdown, unlock the fixed rate
' fields, and then loop over six withholding-table containers to unlock the fields inside them.
' The two routines differ only in the effective date: it stays locked in change mode and is
' unlocked in add mode. Any field added to one routine needs the same line in the other, or the
' two modes will drift apart.
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

#Region "Control Access"

#Region "Enable/Disable"

    ''' <summary>
    ''' Prepares the form for editing an existing record. Apart from the effective date at the start
    ''' of the field list, it is line-for-line the same as EnableControls_Add.
    ''' </summary>
    Private Sub EnableControls_Change()
        '----------------------------------------*
        ' Purpose: to set UI based on Tasks active
        ' Params:
        '  n/a
        ' Returns:
        '  nothing
        '----------------------------------------*

        Dim iCnt As Integer
        Dim sCntrl As String

        ' Each toolbar button set here has a menu item set the same way in the block below. Keep
        ' those pairs matching so that toolbar and menu offer the same actions while editing.
        tsbChange.Enabled = False
        tsbAdd.Enabled = False
        tsbDelete.Enabled = False
        tsbInspect.Enabled = True
        tsbSaveandStay.Enabled = True
        tsbSaveandReturn.Enabled = True
        tsbImport.Enabled = True

        mnuOptions_Change.Enabled = False
        mnuOptions_Add.Enabled = False
        mnuOptions_Delete.Enabled = False
        mnuOptions_Inspect.Enabled = True
        mnuOptions_SaveAndStay.Enabled = True
        mnuOptions_SaveAndReturn.Enabled = True
        mnuImport.Enabled = True

        ' The sibling dropdown is non-editable in both modes, so the record being edited cannot be
        ' switched from here while the fields are open.
        qddSiblings.Editable = False
        ' The effective date is locked only in change mode; EnableControls_Add sets the same
        ' control to True instead.
        qdpTxfit00EffDate.Editable = False
        qtbTxfit00Comment.Editable = True
        qckTxfit00NeicFlag.Editable = True

        ' EIC groups A and B each have five fields: Max, MaxAmt, MaxPct, Min and MinPct.
        qmbTxfit00EicAMax.Editable = True
        qmbTxfit00EicAMaxAmt.Editable = True
        qmbTxfit00EicAMaxPct.Editable = True
        qmbTxfit00EicAMin.Editable = True
        qmbTxfit00EicAMinPct.Editable = True
        qmbTxfit00EicBMax.Editable = True
        qmbTxfit00EicBMaxAmt.Editable = True
        qmbTxfit00EicBMaxPct.Editable = True
        qmbTxfit00EicBMin.Editable = True
        qmbTxfit00EicBMinPct.Editable = True

        ' NEIC has one more group than EIC, so groups A to C give fifteen fields, with the same
        ' five suffixes as the EIC groups.
        qmbTxfit00NeicAMax.Editable = True
        qmbTxfit00NeicAMaxAmt.Editable = True
        qmbTxfit00NeicAMaxPct.Editable = True
        qmbTxfit00NeicAMin.Editable = True
        qmbTxfit00NeicAMinPct.Editable = True
        qmbTxfit00NeicBMax.Editable = True
        qmbTxfit00NeicBMaxAmt.Editable = True
        qmbTxfit00NeicBMaxPct.Editable = True
        qmbTxfit00NeicBMin.Editable = True
        qmbTxfit00NeicBMinPct.Editable = True
        qmbTxfit00NeicCMax.Editable = True
        qmbTxfit00NeicCMaxAmt.Editable = True
        qmbTxfit00NeicCMaxPct.Editable = True
        qmbTxfit00NeicCMin.Editable = True
        qmbTxfit00NeicCMinPct.Editable = True

        ' All twenty NotOver fields, 0 to 19, are unlocked. They are listed in text order rather
        ' than numeric order, which has no effect because each assignment stands alone.
        qmbTxfit00NotOver0.Editable = True
        qmbTxfit00NotOver1.Editable = True
        qmbTxfit00NotOver10.Editable = True
        qmbTxfit00NotOver11.Editable = True
        qmbTxfit00NotOver12.Editable = True
        qmbTxfit00NotOver13.Editable = True
        qmbTxfit00NotOver14.Editable = True
        qmbTxfit00NotOver15.Editable = True
        qmbTxfit00NotOver16.Editable = True
        qmbTxfit00NotOver17.Editable = True
        qmbTxfit00NotOver18.Editable = True
        qmbTxfit00NotOver19.Editable = True
        qmbTxfit00NotOver2.Editable = True
        qmbTxfit00NotOver3.Editable = True
        qmbTxfit00NotOver4.Editable = True
        qmbTxfit00NotOver5.Editable = True
        qmbTxfit00NotOver6.Editable = True
        qmbTxfit00NotOver7.Editable = True
        qmbTxfit00NotOver8.Editable = True
        qmbTxfit00NotOver9.Editable = True

        ' The TaxBase fields set here are 2 to 9 and 12 to 19, and the TaxPct fields are 1 to 9
        ' and 11 to 19. TaxBase0, 1, 10 and 11 and TaxPct0 and 10 are not touched, so those
        ' controls, if present, keep whatever Editable state they already had.
        qmbTxfit00SupRate.Editable = True
        qmbTxfit00TaxBase12.Editable = True
        qmbTxfit00TaxBase13.Editable = True
        qmbTxfit00TaxBase14.Editable = True
        qmbTxfit00TaxBase15.Editable = True
        qmbTxfit00TaxBase16.Editable = True
        qmbTxfit00TaxBase17.Editable = True
        qmbTxfit00TaxBase18.Editable = True
        qmbTxfit00TaxBase19.Editable = True
        qmbTxfit00TaxBase2.Editable = True
        qmbTxfit00TaxBase3.Editable = True
        qmbTxfit00TaxBase4.Editable = True
        qmbTxfit00TaxBase5.Editable = True
        qmbTxfit00TaxBase6.Editable = True
        qmbTxfit00TaxBase7.Editable = True
        qmbTxfit00TaxBase8.Editable = True
        qmbTxfit00TaxBase9.Editable = True
        qmbTxfit00TaxPct1.Editable = True
        qmbTxfit00TaxPct11.Editable = True
        qmbTxfit00TaxPct12.Editable = True
        qmbTxfit00TaxPct13.Editable = True
        qmbTxfit00TaxPct14.Editable = True
        qmbTxfit00TaxPct15.Editable = True
        qmbTxfit00TaxPct16.Editable = True
        qmbTxfit00TaxPct17.Editable = True
        qmbTxfit00TaxPct18.Editable = True
        qmbTxfit00TaxPct19.Editable = True
        qmbTxfit00TaxPct2.Editable = True
        qmbTxfit00TaxPct3.Editable = True
        qmbTxfit00TaxPct4.Editable = True
        qmbTxfit00TaxPct5.Editable = True
        qmbTxfit00TaxPct6.Editable = True
        qmbTxfit00TaxPct7.Editable = True
        qmbTxfit00TaxPct8.Editable = True
        qmbTxfit00TaxPct9.Editable = True

        qmbTxfit00WhAllow.Editable = True

        qtbTxfit00Comment.Editable = True
        ' Adjustment fields are set one by one. They are not part of any numbered series the loop
        ' below could reach.
        qmbTxfit002020MAdjust.Editable = True
        qmbTxfit002020SAdjust.Editable = True
        qmbTxfit00NraWageAdj.Editable = True
        qmbTxfit00NraWageAdj2020.Editable = True

        ' iCnt is the row within one table, from 0 to 9. Adding 10 or 20 selects the same row in
        ' the second and third table. Example: iCnt = 3 touches suffixes 3 in the Single
        ' containers, 13 in the Married containers and 23 in the HOH containers. Containers named
        ' Old hold controls with the WS prefix and containers named New hold the WC prefix.
        For iCnt = 0 To 9
            sCntrl = ""
            ' Over fields start at row 1, so on the first pass no Over0, Over10 or Over20 name is
            ' looked up.
            If iCnt <> 0 Then
                sCntrl = "qmb20WSOver" & iCnt.ToString
                ' Controls.Item(name) looks up a child control by name and returns Nothing if
                ' there is none. The Editable assignment would then raise a
                ' NullReferenceException, and CType raises an InvalidCastException if the control
                ' is not a money box. Renaming one of these designer controls therefore breaks
                ' this loop at run time.
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSOver" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSOver" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If

            ' NotOver fields exist for every row, including 0. With iCnt = 0 this block sets
            ' qmb20WSNotOver0, 10 and 20 in the three Old containers and qmb20WCNotOver0, 10 and
            ' 20 in the three New containers.
            sCntrl = "qmb20WSNotOver" & iCnt.ToString
            CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & iCnt.ToString
            CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WSNotOver" & (iCnt + 10).ToString
            CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & (iCnt + 10).ToString
            CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WSNotOver" & (iCnt + 20).ToString
            CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & (iCnt + 20).ToString
            CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True

            ' TaxBase fields start at row 2. iCnt = 2 gives suffixes 2, 12 and 22, and rows 0 and
            ' 1 of every table are skipped.
            If iCnt <> 0 AndAlso iCnt <> 1 Then
                sCntrl = "qmb20WSTaxBase" & iCnt.ToString
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxBase" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxBase" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If

            ' TaxPct fields start at row 1, the same as the Over fields, so only iCnt = 0 is
            ' skipped.
            If iCnt <> 0 Then
                sCntrl = "qmb20WSTaxPct" & iCnt.ToString
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxPct" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxPct" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Prepares the form for entering a new record. It sets every control EnableControls_Change
    ''' sets, with the same values, except that the effective date is made editable.
    ''' </summary>
    Private Sub EnableControls_Add()
        '----------------------------------------*
        ' Purpose: to set UI based on Tasks active
        ' Params:
        '  n/a
        ' Returns:
        '  nothing
        '----------------------------------------*
        Dim iCnt As Integer
        Dim sCntrl As String

        ' The action buttons and menu items get the same states as in change mode. Only the field
        ' list below differs.
        tsbChange.Enabled = False
        tsbAdd.Enabled = False
        tsbDelete.Enabled = False
        tsbInspect.Enabled = True
        tsbSaveandStay.Enabled = True
        tsbSaveandReturn.Enabled = True
        tsbImport.Enabled = True

        mnuOptions_Change.Enabled = False
        mnuOptions_Add.Enabled = False
        mnuOptions_Delete.Enabled = False
        mnuOptions_Inspect.Enabled = True
        mnuOptions_SaveAndStay.Enabled = True
        mnuOptions_SaveAndReturn.Enabled = True
        mnuImport.Enabled = True

        qddSiblings.Editable = False
        ' The effective date is editable only in add mode, so a new record can be given its date
        ' here.
        qdpTxfit00EffDate.Editable = True
        qtbTxfit00Comment.Editable = True
        qckTxfit00NeicFlag.Editable = True

        qmbTxfit00EicAMax.Editable = True
        qmbTxfit00EicAMaxAmt.Editable = True
        qmbTxfit00EicAMaxPct.Editable = True
        qmbTxfit00EicAMin.Editable = True
        qmbTxfit00EicAMinPct.Editable = True
        qmbTxfit00EicBMax.Editable = True
        qmbTxfit00EicBMaxAmt.Editable = True
        qmbTxfit00EicBMaxPct.Editable = True
        qmbTxfit00EicBMin.Editable = True
        qmbTxfit00EicBMinPct.Editable = True

        qmbTxfit00NeicAMax.Editable = True
        qmbTxfit00NeicAMaxAmt.Editable = True
        qmbTxfit00NeicAMaxPct.Editable = True
        qmbTxfit00NeicAMin.Editable = True
        qmbTxfit00NeicAMinPct.Editable = True
        qmbTxfit00NeicBMax.Editable = True
        qmbTxfit00NeicBMaxAmt.Editable = True
        qmbTxfit00NeicBMaxPct.Editable = True
        qmbTxfit00NeicBMin.Editable = True
        qmbTxfit00NeicBMinPct.Editable = True
        qmbTxfit00NeicCMax.Editable = True
        qmbTxfit00NeicCMaxAmt.Editable = True
        qmbTxfit00NeicCMaxPct.Editable = True
        qmbTxfit00NeicCMin.Editable = True
        qmbTxfit00NeicCMinPct.Editable = True

        qmbTxfit00NotOver0.Editable = True
        qmbTxfit00NotOver1.Editable = True
        qmbTxfit00NotOver10.Editable = True
        qmbTxfit00NotOver11.Editable = True
        qmbTxfit00NotOver12.Editable = True
        qmbTxfit00NotOver13.Editable = True
        qmbTxfit00NotOver14.Editable = True
        qmbTxfit00NotOver15.Editable = True
        qmbTxfit00NotOver16.Editable = True
        qmbTxfit00NotOver17.Editable = True
        qmbTxfit00NotOver18.Editable = True
        qmbTxfit00NotOver19.Editable = True
        qmbTxfit00NotOver2.Editable = True
        qmbTxfit00NotOver3.Editable = True
        qmbTxfit00NotOver4.Editable = True
        qmbTxfit00NotOver5.Editable = True
        qmbTxfit00NotOver6.Editable = True
        qmbTxfit00NotOver7.Editable = True
        qmbTxfit00NotOver8.Editable = True
        qmbTxfit00NotOver9.Editable = True

        ' The fixed-field list matches the one in change mode, with the same TaxBase and TaxPct
        ' gaps at rows 0, 1, 10 and 11.
        qmbTxfit00SupRate.Editable = True
        qmbTxfit00TaxBase12.Editable = True
        qmbTxfit00TaxBase13.Editable = True
        qmbTxfit00TaxBase14.Editable = True
        qmbTxfit00TaxBase15.Editable = True
        qmbTxfit00TaxBase16.Editable = True
        qmbTxfit00TaxBase17.Editable = True
        qmbTxfit00TaxBase18.Editable = True
        qmbTxfit00TaxBase19.Editable = True
        qmbTxfit00TaxBase2.Editable = True
        qmbTxfit00TaxBase3.Editable = True
        qmbTxfit00TaxBase4.Editable = True
        qmbTxfit00TaxBase5.Editable = True
        qmbTxfit00TaxBase6.Editable = True
        qmbTxfit00TaxBase7.Editable = True
        qmbTxfit00TaxBase8.Editable = True
        qmbTxfit00TaxBase9.Editable = True
        qmbTxfit00TaxPct1.Editable = True
        qmbTxfit00TaxPct11.Editable = True
        qmbTxfit00TaxPct12.Editable = True
        qmbTxfit00TaxPct13.Editable = True
        qmbTxfit00TaxPct14.Editable = True
        qmbTxfit00TaxPct15.Editable = True
        qmbTxfit00TaxPct16.Editable = True
        qmbTxfit00TaxPct17.Editable = True
        qmbTxfit00TaxPct18.Editable = True
        qmbTxfit00TaxPct19.Editable = True
        qmbTxfit00TaxPct2.Editable = True
        qmbTxfit00TaxPct3.Editable = True
        qmbTxfit00TaxPct4.Editable = True
        qmbTxfit00TaxPct5.Editable = True
        qmbTxfit00TaxPct6.Editable = True
        qmbTxfit00TaxPct7.Editable = True
        qmbTxfit00TaxPct8.Editable = True
        qmbTxfit00TaxPct9.Editable = True

        qmbTxfit00WhAllow.Editable = True

        qtbTxfit00Comment.Editable = True
        qmbTxfit002020MAdjust.Editable = True
        qmbTxfit002020SAdjust.Editable = True
        qmbTxfit00NraWageAdj.Editable = True
        qmbTxfit00NraWageAdj2020.Editable = True

        ' This loop is the same as the one in EnableControls_Change. The last pass, iCnt = 9,
        ' reaches suffixes 9, 19 and 29, so the highest name looked up in the HOH containers ends
        ' in 29.
        For iCnt = 0 To 9
            sCntrl = ""
            If iCnt <> 0 Then
                sCntrl = "qmb20WSOver" & iCnt.ToString
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSOver" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSOver" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCOver" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If

            ' Runs for every iCnt, so each container gets ten NotOver fields. For example,
            ' WitholdMarriedNew gets qmb20WCNotOver10 through qmb20WCNotOver19.
            sCntrl = "qmb20WSNotOver" & iCnt.ToString
            CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & iCnt.ToString
            CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WSNotOver" & (iCnt + 10).ToString
            CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & (iCnt + 10).ToString
            CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WSNotOver" & (iCnt + 20).ToString
            CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            sCntrl = "qmb20WCNotOver" & (iCnt + 20).ToString
            CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True

            ' Rows 0 and 1 have no TaxBase field, so eight TaxBase names are unlocked per
            ' container.
            If iCnt <> 0 AndAlso iCnt <> 1 Then
                sCntrl = "qmb20WSTaxBase" & iCnt.ToString
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxBase" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxBase" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxBase" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If

            ' Rows 1 to 9 have a TaxPct field, so nine TaxPct names are unlocked per container.
            If iCnt <> 0 Then
                sCntrl = "qmb20WSTaxPct" & iCnt.ToString
                CType(WitholdSingleOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & iCnt.ToString
                CType(WitholdSingleNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxPct" & (iCnt + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & (iCnt + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WSTaxPct" & (iCnt + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
                sCntrl = "qmb20WCTaxPct" & (iCnt + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sCntrl), TELTANORMoneyTextBoxControl).Editable = True
            End If
        Next
    End Sub

#End Region

#End Region

End Class
