' Checks whether each of five groups of bracket entry boxes on this form holds nothing but blanks
' or zeros, returning True only when every box in the group converts to 0. Each function reads the
' Text of 27 boxes (ten NotOver, eight TaxBase, nine TaxPct) in a fixed order and stops at the
' first nonzero value. The functions share no state beyond the form's controls, which they only
' read, so they can be called in any order and as often as needed. A box whose text is not a
' number makes the conversion throw, so the caller gets an exception rather than a True or False
' answer.
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

#Region " Added Code "

    ''' <summary>
    ''' Covers the qmbTxfit00 boxes numbered 0 to 9. Returns False at the first box that holds a
    ''' nonzero number and True only after all 27 boxes convert to 0.
    ''' </summary>
    Private Function IsWHaEmpty() As Boolean
        ' Prefixing "0" lets a blank box convert to 0 instead of failing, so blank and zero are
        ' treated alike. For example, "" becomes "0", which gives 0; "0.00" becomes "00.00", which
        ' gives 0; and "250" becomes "0250", which gives 250 and returns False here. Because each
        ' check returns on its first nonzero value, boxes after that one are never converted, so
        ' bad text in a later box only raises an error when every earlier box is zero.
        If CDbl("0" & qmbTxfit00NotOver0.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver1.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver2.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver3.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver4.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver5.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver6.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver7.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver8.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver9.Text) <> 0 Then Return False

        ' TaxBase checks start at index 2, while NotOver starts at 0 and TaxPct at 1. Any TaxBase
        ' box below 2 in this group does not affect the result.
        If CDbl("0" & qmbTxfit00TaxBase2.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase3.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase4.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase5.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase6.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase7.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase8.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase9.Text) <> 0 Then Return False

        ' TaxPct checks run from index 1 to 9. A percentage typed as ".5" becomes "0.5" and counts
        ' as nonzero.
        If CDbl("0" & qmbTxfit00TaxPct1.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct2.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct3.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct4.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct5.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct6.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct7.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct8.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct9.Text) <> 0 Then Return False

        ' This line is reached only when all 27 boxes converted to exactly 0, so True means the
        ' whole group is blank or zero.
        Return True
    End Function

    ''' <summary>
    ''' Same test as IsWHaEmpty but over the qmbTxfit00 boxes numbered 10 to 19, with the same
    ''' offsets: NotOver from 10, TaxBase from 12, and TaxPct from 11.
    ''' </summary>
    Private Function IsWHbEmpty() As Boolean
        If CDbl("0" & qmbTxfit00NotOver10.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver11.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00NotOver19.Text) <> 0 Then Return False

        ' TaxBase10 and TaxBase11 are not read, which mirrors the skipped TaxBase0 and TaxBase1 in
        ' the first group.
        If CDbl("0" & qmbTxfit00TaxBase12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxBase19.Text) <> 0 Then Return False

        If CDbl("0" & qmbTxfit00TaxPct11.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxfit00TaxPct19.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reads the qmb20WS boxes numbered 20 to 29, not any qmb20WC boxes. Editing the WS boxes in
    ''' that range therefore changes this result, and editing the WC boxes does not.
    ''' </summary>
    Private Function IsWHCOldEmpty() As Boolean
        ' The same blank-as-zero conversion applies here, so a box left empty never makes this
        ' group non-empty.
        If CDbl("0" & qmb20WSNotOver20.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver21.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver29.Text) <> 0 Then Return False

        ' TaxBase checks start at 22 and TaxPct checks at 21, which keeps the same offset pattern
        ' as the groups above.
        If CDbl("0" & qmb20WSTaxBase22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase29.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WSTaxPct21.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct29.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Mirrors IsWHCOldEmpty over the qmb20WC boxes numbered 20 to 29. Each check uses the same
    ''' blank-as-zero conversion and stops at the first nonzero box.
    ''' </summary>
    Private Function IsWHCNewEmpty() As Boolean
        If CDbl("0" & qmb20WCNotOver20.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver21.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver29.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxBase22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase29.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxPct21.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct22.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct23.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct24.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct25.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct26.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct27.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct28.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct29.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reads the qmb20WS boxes numbered 0 to 9. Together with IsWHCOldEmpty, which reads WS 20 to
    ''' 29, this covers two separate ranges of the same WS prefix; neither function reads the WS
    ''' boxes numbered 10 to 19.
    ''' </summary>
    Private Function IsWHSOldEmpty() As Boolean
        If CDbl("0" & qmb20WSNotOver0.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver1.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver9.Text) <> 0 Then Return False

        ' As in the first group, TaxBase starts at 2 and TaxPct at 1, so the lowest-numbered base
        ' and percent boxes play no part in the test.
        If CDbl("0" & qmb20WSTaxBase2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase9.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WSTaxPct1.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct9.Text) <> 0 Then Return False

        ' True here means all 27 qmb20WS boxes numbered 0 to 9 in this group converted to 0,
        ' either because they were blank or because they held a zero such as "0" or "0.0".
        Return True
    End Function

#End Region

End Class
