Imports System.Text
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both methods read this field without checking it for Nothing.
    ''' </summary>
    Private _txsit05 As New TXSIT05

#Region "Load California State Tax Tables"

    ''' <summary>
    ''' Copies one txsit05 record into the form controls. Missing bracket arrays are allocated on
    ''' the record object itself, so this call changes the loaded record.
    ''' </summary>
    Private Sub LoadCaliforniaStateTaxTables()
        ' If any assignment throws, the fields after it keep their previous contents and the
        ' error is shown to the user.
        Try
            ' The dump runs before the ReDim lines, so it shows the arrays exactly as stored. A
            ' Nothing array is left out of the dump instead of appearing as 31 defaults. Because
            ' this call sits inside the Try, a failure here, or a txsit05 of Nothing, stops the
            ' load before any field is filled.
            LoadCaliforniaStateTaxTablesToTextBox()

            ' ReDim with an upper bound of 30 makes 31 elements, indices 0 through 30, each at its
            ' type's default. The form reads only 0 through 29. Only a Nothing array is replaced,
            ' so a stored array shorter than 30 elements still fails on the indexed reads below.
            If txsit05.Txsit05NotOver Is Nothing Then ReDim txsit05.Txsit05NotOver(30)
            ' Each Nothing check is independent of the others, so a record can arrive with some
            ' arrays filled and others Nothing. Only the missing ones are replaced, and the filled
            ' ones keep their stored length and values.
            If txsit05.Txsit05TaxBase Is Nothing Then ReDim txsit05.Txsit05TaxBase(30)
            If txsit05.Txsit05TaxPct Is Nothing Then ReDim txsit05.Txsit05TaxPct(30)
            If txsit05.Txsit05Over Is Nothing Then ReDim txsit05.Txsit05Over(30)
            ' No control in this load reads an MStat element, yet the array is still allocated
            ' here. Because the allocation lives on the record, a later dump of the same record
            ' lists 31 MStat entries instead of none.
            If txsit05.Txsit05MStat Is Nothing Then ReDim txsit05.Txsit05MStat(30)

            qtbTxsit05Comment.Text = txsit05.Txsit05Comment
            ' The picker and the label below both take Txsit05EffDate, so after a successful load
            ' they agree. The label text comes from FormatTELTANORDate, the same formatter the
            ' dump uses for both of its dates.
            qdpTxsit05EffDate.Value = txsit05.Txsit05EffDate
            qlTxsit05EffDate.Text = FormatTELTANORDate(txsit05.Txsit05EffDate)

            ' Rates are held as fractions and shown as percentages, for example 0.0663 becomes
            ' 6.63.
            qmbTxsit05SupRate.ClipText = (txsit05.Txsit05SupRate * 100).ToString()
            ' Income limits, deductions and the credit are shown as stored, with no percent
            ' scaling.
            qmbTxsit05LowIncS.ClipText = (txsit05.Txsit05LowIncS).ToString()
            ' ToString with no argument formats with the current culture, so the decimal separator
            ' follows the user's settings. For example, 1234.5 becomes "1234,5" in a culture that
            ' uses a comma, and no group separators are added, unlike the Over labels further
            ' down.
            qmbTxsit05LowIncM1.ClipText = (txsit05.Txsit05LowIncM1).ToString()
            qmbTxsit05LowIncM2.ClipText = (txsit05.Txsit05LowIncM2).ToString()
            qmbTxsit05LowIncH.ClipText = (txsit05.Txsit05LowIncH).ToString()
            qmbTxsit05EstDed.ClipText = (txsit05.Txsit05EstDed).ToString()
            qmbTxsit05StdDedS.ClipText = (txsit05.Txsit05StdDedS).ToString()
            qmbTxsit05StdDedM1.ClipText = (txsit05.Txsit05StdDedM1).ToString()
            qmbTxsit05StdDedM2.ClipText = (txsit05.Txsit05StdDedM2).ToString()
            qmbTxsit05StdDedH.ClipText = (txsit05.Txsit05StdDedH).ToString()
            qmbTxsit05TaxCredit.ClipText = (txsit05.Txsit05TaxCredit).ToString()

            ' Rows are tied to fixed indices 0 through 29, one control per row. Changing the row
            ' count means adding or removing controls in each of the blocks that follow, not only
            ' here.
            qmbTxsit05Over0.ClipText = (txsit05.Txsit05Over(0)).ToString()
            ' Over(0) is written to a box here, but VerifyPage2 rewrites only Over1 through Over9
            ' from the NotOver column. Whatever is loaded into Over0 therefore stays as loaded
            ' through verification.
            qmbTxsit05Over1.ClipText = (txsit05.Txsit05Over(1)).ToString()
            qmbTxsit05Over2.ClipText = (txsit05.Txsit05Over(2)).ToString()
            qmbTxsit05Over3.ClipText = (txsit05.Txsit05Over(3)).ToString()
            qmbTxsit05Over4.ClipText = (txsit05.Txsit05Over(4)).ToString()
            qmbTxsit05Over5.ClipText = (txsit05.Txsit05Over(5)).ToString()
            qmbTxsit05Over6.ClipText = (txsit05.Txsit05Over(6)).ToString()
            qmbTxsit05Over7.ClipText = (txsit05.Txsit05Over(7)).ToString()
            qmbTxsit05Over8.ClipText = (txsit05.Txsit05Over(8)).ToString()
            qmbTxsit05Over9.ClipText = (txsit05.Txsit05Over(9)).ToString()
            qmbTxsit05Over10.ClipText = (txsit05.Txsit05Over(10)).ToString()
            qmbTxsit05Over11.ClipText = (txsit05.Txsit05Over(11)).ToString()
            qmbTxsit05Over12.ClipText = (txsit05.Txsit05Over(12)).ToString()
            qmbTxsit05Over13.ClipText = (txsit05.Txsit05Over(13)).ToString()
            qmbTxsit05Over14.ClipText = (txsit05.Txsit05Over(14)).ToString()
            qmbTxsit05Over15.ClipText = (txsit05.Txsit05Over(15)).ToString()
            qmbTxsit05Over16.ClipText = (txsit05.Txsit05Over(16)).ToString()
            qmbTxsit05Over17.ClipText = (txsit05.Txsit05Over(17)).ToString()
            qmbTxsit05Over18.ClipText = (txsit05.Txsit05Over(18)).ToString()
            qmbTxsit05Over19.ClipText = (txsit05.Txsit05Over(19)).ToString()
            qmbTxsit05Over20.ClipText = (txsit05.Txsit05Over(20)).ToString()
            qmbTxsit05Over21.ClipText = (txsit05.Txsit05Over(21)).ToString()
            qmbTxsit05Over22.ClipText = (txsit05.Txsit05Over(22)).ToString()
            qmbTxsit05Over23.ClipText = (txsit05.Txsit05Over(23)).ToString()
            qmbTxsit05Over24.ClipText = (txsit05.Txsit05Over(24)).ToString()
            qmbTxsit05Over25.ClipText = (txsit05.Txsit05Over(25)).ToString()
            qmbTxsit05Over26.ClipText = (txsit05.Txsit05Over(26)).ToString()
            qmbTxsit05Over27.ClipText = (txsit05.Txsit05Over(27)).ToString()
            qmbTxsit05Over28.ClipText = (txsit05.Txsit05Over(28)).ToString()
            ' Index 29 is the last row shown. Any element past it, including index 30 of an array
            ' allocated by the ReDim lines above, never reaches the form and appears only in the
            ' dump.
            qmbTxsit05Over29.ClipText = (txsit05.Txsit05Over(29)).ToString()

            ' The labels repeat the Over values rounded to whole numbers with group separators,
            ' for example 12345.6 shows as "12,346" in a culture that groups with commas. Unlike
            ' the rates, no scaling is applied.
            qlTxsit05Over0.Text = Format(txsit05.Txsit05Over(0), "#,##0")
            ' The labels format the record's value directly rather than copying the box text.
            ' VerifyPage2 later fills labels 1 through 9 by copying the Over boxes' Text, so after
            ' verification those labels show the box text without the "#,##0" grouping applied
            ' here.
            qlTxsit05Over1.Text = Format(txsit05.Txsit05Over(1), "#,##0")
            qlTxsit05Over2.Text = Format(txsit05.Txsit05Over(2), "#,##0")
            qlTxsit05Over3.Text = Format(txsit05.Txsit05Over(3), "#,##0")
            qlTxsit05Over4.Text = Format(txsit05.Txsit05Over(4), "#,##0")
            qlTxsit05Over5.Text = Format(txsit05.Txsit05Over(5), "#,##0")
            qlTxsit05Over6.Text = Format(txsit05.Txsit05Over(6), "#,##0")
            qlTxsit05Over7.Text = Format(txsit05.Txsit05Over(7), "#,##0")
            qlTxsit05Over8.Text = Format(txsit05.Txsit05Over(8), "#,##0")
            qlTxsit05Over9.Text = Format(txsit05.Txsit05Over(9), "#,##0")
            qlTxsit05Over10.Text = Format(txsit05.Txsit05Over(10), "#,##0")
            qlTxsit05Over11.Text = Format(txsit05.Txsit05Over(11), "#,##0")
            qlTxsit05Over12.Text = Format(txsit05.Txsit05Over(12), "#,##0")
            qlTxsit05Over13.Text = Format(txsit05.Txsit05Over(13), "#,##0")
            qlTxsit05Over14.Text = Format(txsit05.Txsit05Over(14), "#,##0")
            qlTxsit05Over15.Text = Format(txsit05.Txsit05Over(15), "#,##0")
            qlTxsit05Over16.Text = Format(txsit05.Txsit05Over(16), "#,##0")
            qlTxsit05Over17.Text = Format(txsit05.Txsit05Over(17), "#,##0")
            qlTxsit05Over18.Text = Format(txsit05.Txsit05Over(18), "#,##0")
            qlTxsit05Over19.Text = Format(txsit05.Txsit05Over(19), "#,##0")
            qlTxsit05Over20.Text = Format(txsit05.Txsit05Over(20), "#,##0")
            qlTxsit05Over21.Text = Format(txsit05.Txsit05Over(21), "#,##0")
            qlTxsit05Over22.Text = Format(txsit05.Txsit05Over(22), "#,##0")
            qlTxsit05Over23.Text = Format(txsit05.Txsit05Over(23), "#,##0")
            qlTxsit05Over24.Text = Format(txsit05.Txsit05Over(24), "#,##0")
            qlTxsit05Over25.Text = Format(txsit05.Txsit05Over(25), "#,##0")
            qlTxsit05Over26.Text = Format(txsit05.Txsit05Over(26), "#,##0")
            qlTxsit05Over27.Text = Format(txsit05.Txsit05Over(27), "#,##0")
            qlTxsit05Over28.Text = Format(txsit05.Txsit05Over(28), "#,##0")
            ' VerifyPage2 rewrites labels 1 to 9 only, so labels 0 and 10 through 29 keep the
            ' grouped format set in this block.
            qlTxsit05Over29.Text = Format(txsit05.Txsit05Over(29), "#,##0")

            ' TaxBase values are shown unscaled. VerifyPage2 reads TaxBase0 through TaxBase9 back
            ' with CDbl("0" & Text) and requires each one, up to the final row, to exceed the one
            ' above it. The values loaded here are what that check compares unless the user edits
            ' them.
            qmbTxsit05TaxBase0.ClipText = (txsit05.Txsit05TaxBase(0)).ToString()
            qmbTxsit05TaxBase1.ClipText = (txsit05.Txsit05TaxBase(1)).ToString()
            qmbTxsit05TaxBase2.ClipText = (txsit05.Txsit05TaxBase(2)).ToString()
            qmbTxsit05TaxBase3.ClipText = (txsit05.Txsit05TaxBase(3)).ToString()
            qmbTxsit05TaxBase4.ClipText = (txsit05.Txsit05TaxBase(4)).ToString()
            qmbTxsit05TaxBase5.ClipText = (txsit05.Txsit05TaxBase(5)).ToString()
            qmbTxsit05TaxBase6.ClipText = (txsit05.Txsit05TaxBase(6)).ToString()
            qmbTxsit05TaxBase7.ClipText = (txsit05.Txsit05TaxBase(7)).ToString()
            qmbTxsit05TaxBase8.ClipText = (txsit05.Txsit05TaxBase(8)).ToString()
            qmbTxsit05TaxBase9.ClipText = (txsit05.Txsit05TaxBase(9)).ToString()
            qmbTxsit05TaxBase10.ClipText = (txsit05.Txsit05TaxBase(10)).ToString()
            qmbTxsit05TaxBase11.ClipText = (txsit05.Txsit05TaxBase(11)).ToString()
            qmbTxsit05TaxBase12.ClipText = (txsit05.Txsit05TaxBase(12)).ToString()
            qmbTxsit05TaxBase13.ClipText = (txsit05.Txsit05TaxBase(13)).ToString()
            qmbTxsit05TaxBase14.ClipText = (txsit05.Txsit05TaxBase(14)).ToString()
            qmbTxsit05TaxBase15.ClipText = (txsit05.Txsit05TaxBase(15)).ToString()
            qmbTxsit05TaxBase16.ClipText = (txsit05.Txsit05TaxBase(16)).ToString()
            qmbTxsit05TaxBase17.ClipText = (txsit05.Txsit05TaxBase(17)).ToString()
            qmbTxsit05TaxBase18.ClipText = (txsit05.Txsit05TaxBase(18)).ToString()
            qmbTxsit05TaxBase19.ClipText = (txsit05.Txsit05TaxBase(19)).ToString()
            qmbTxsit05TaxBase20.ClipText = (txsit05.Txsit05TaxBase(20)).ToString()
            qmbTxsit05TaxBase21.ClipText = (txsit05.Txsit05TaxBase(21)).ToString()
            qmbTxsit05TaxBase22.ClipText = (txsit05.Txsit05TaxBase(22)).ToString()
            qmbTxsit05TaxBase23.ClipText = (txsit05.Txsit05TaxBase(23)).ToString()
            qmbTxsit05TaxBase24.ClipText = (txsit05.Txsit05TaxBase(24)).ToString()
            qmbTxsit05TaxBase25.ClipText = (txsit05.Txsit05TaxBase(25)).ToString()
            qmbTxsit05TaxBase26.ClipText = (txsit05.Txsit05TaxBase(26)).ToString()
            qmbTxsit05TaxBase27.ClipText = (txsit05.Txsit05TaxBase(27)).ToString()
            qmbTxsit05TaxBase28.ClipText = (txsit05.Txsit05TaxBase(28)).ToString()
            qmbTxsit05TaxBase29.ClipText = (txsit05.Txsit05TaxBase(29)).ToString()

            ' VerifyPage2 scans only NotOver0 through NotOver9 for 999,999 to find the final row.
            ' The rows 10 through 29 loaded here are never examined or cleared by it. It also
            ' copies the NotOver(k-1) box text into Over(k) for rows 1 to 9, so the Over values
            ' loaded above for those rows can be replaced after verification.
            qmbTxsit05NotOver0.ClipText = (txsit05.Txsit05NotOver(0)).ToString()
            qmbTxsit05NotOver1.ClipText = (txsit05.Txsit05NotOver(1)).ToString()
            qmbTxsit05NotOver2.ClipText = (txsit05.Txsit05NotOver(2)).ToString()
            qmbTxsit05NotOver3.ClipText = (txsit05.Txsit05NotOver(3)).ToString()
            qmbTxsit05NotOver4.ClipText = (txsit05.Txsit05NotOver(4)).ToString()
            qmbTxsit05NotOver5.ClipText = (txsit05.Txsit05NotOver(5)).ToString()
            qmbTxsit05NotOver6.ClipText = (txsit05.Txsit05NotOver(6)).ToString()
            qmbTxsit05NotOver7.ClipText = (txsit05.Txsit05NotOver(7)).ToString()
            qmbTxsit05NotOver8.ClipText = (txsit05.Txsit05NotOver(8)).ToString()
            qmbTxsit05NotOver9.ClipText = (txsit05.Txsit05NotOver(9)).ToString()
            qmbTxsit05NotOver10.ClipText = (txsit05.Txsit05NotOver(10)).ToString()
            qmbTxsit05NotOver11.ClipText = (txsit05.Txsit05NotOver(11)).ToString()
            qmbTxsit05NotOver12.ClipText = (txsit05.Txsit05NotOver(12)).ToString()
            qmbTxsit05NotOver13.ClipText = (txsit05.Txsit05NotOver(13)).ToString()
            qmbTxsit05NotOver14.ClipText = (txsit05.Txsit05NotOver(14)).ToString()
            qmbTxsit05NotOver15.ClipText = (txsit05.Txsit05NotOver(15)).ToString()
            qmbTxsit05NotOver16.ClipText = (txsit05.Txsit05NotOver(16)).ToString()
            qmbTxsit05NotOver17.ClipText = (txsit05.Txsit05NotOver(17)).ToString()
            qmbTxsit05NotOver18.ClipText = (txsit05.Txsit05NotOver(18)).ToString()
            qmbTxsit05NotOver19.ClipText = (txsit05.Txsit05NotOver(19)).ToString()
            qmbTxsit05NotOver20.ClipText = (txsit05.Txsit05NotOver(20)).ToString()
            qmbTxsit05NotOver21.ClipText = (txsit05.Txsit05NotOver(21)).ToString()
            qmbTxsit05NotOver22.ClipText = (txsit05.Txsit05NotOver(22)).ToString()
            qmbTxsit05NotOver23.ClipText = (txsit05.Txsit05NotOver(23)).ToString()
            qmbTxsit05NotOver24.ClipText = (txsit05.Txsit05NotOver(24)).ToString()
            qmbTxsit05NotOver25.ClipText = (txsit05.Txsit05NotOver(25)).ToString()
            qmbTxsit05NotOver26.ClipText = (txsit05.Txsit05NotOver(26)).ToString()
            qmbTxsit05NotOver27.ClipText = (txsit05.Txsit05NotOver(27)).ToString()
            qmbTxsit05NotOver28.ClipText = (txsit05.Txsit05NotOver(28)).ToString()
            qmbTxsit05NotOver29.ClipText = (txsit05.Txsit05NotOver(29)).ToString()

            ' Same fraction-to-percent scaling as the supplemental rate: a stored 0.011 in row 0
            ' shows as 1.1.
            qmbTxsit05TaxPct0.ClipText = (txsit05.Txsit05TaxPct(0) * 100).ToString()
            ' VerifyPage2 sets TaxPct boxes past the final row to "0" but never compares TaxPct
            ' values. A percentage loaded here for a row up to the final row therefore passes
            ' verification unchanged.
            qmbTxsit05TaxPct1.ClipText = (txsit05.Txsit05TaxPct(1) * 100).ToString()
            qmbTxsit05TaxPct2.ClipText = (txsit05.Txsit05TaxPct(2) * 100).ToString()
            qmbTxsit05TaxPct3.ClipText = (txsit05.Txsit05TaxPct(3) * 100).ToString()
            qmbTxsit05TaxPct4.ClipText = (txsit05.Txsit05TaxPct(4) * 100).ToString()
            qmbTxsit05TaxPct5.ClipText = (txsit05.Txsit05TaxPct(5) * 100).ToString()
            qmbTxsit05TaxPct6.ClipText = (txsit05.Txsit05TaxPct(6) * 100).ToString()
            qmbTxsit05TaxPct7.ClipText = (txsit05.Txsit05TaxPct(7) * 100).ToString()
            qmbTxsit05TaxPct8.ClipText = (txsit05.Txsit05TaxPct(8) * 100).ToString()
            qmbTxsit05TaxPct9.ClipText = (txsit05.Txsit05TaxPct(9) * 100).ToString()
            qmbTxsit05TaxPct10.ClipText = (txsit05.Txsit05TaxPct(10) * 100).ToString()
            qmbTxsit05TaxPct11.ClipText = (txsit05.Txsit05TaxPct(11) * 100).ToString()
            qmbTxsit05TaxPct12.ClipText = (txsit05.Txsit05TaxPct(12) * 100).ToString()
            qmbTxsit05TaxPct13.ClipText = (txsit05.Txsit05TaxPct(13) * 100).ToString()
            qmbTxsit05TaxPct14.ClipText = (txsit05.Txsit05TaxPct(14) * 100).ToString()
            qmbTxsit05TaxPct15.ClipText = (txsit05.Txsit05TaxPct(15) * 100).ToString()
            qmbTxsit05TaxPct16.ClipText = (txsit05.Txsit05TaxPct(16) * 100).ToString()
            qmbTxsit05TaxPct17.ClipText = (txsit05.Txsit05TaxPct(17) * 100).ToString()
            qmbTxsit05TaxPct18.ClipText = (txsit05.Txsit05TaxPct(18) * 100).ToString()
            qmbTxsit05TaxPct19.ClipText = (txsit05.Txsit05TaxPct(19) * 100).ToString()
            qmbTxsit05TaxPct20.ClipText = (txsit05.Txsit05TaxPct(20) * 100).ToString()
            qmbTxsit05TaxPct21.ClipText = (txsit05.Txsit05TaxPct(21) * 100).ToString()
            qmbTxsit05TaxPct22.ClipText = (txsit05.Txsit05TaxPct(22) * 100).ToString()
            qmbTxsit05TaxPct23.ClipText = (txsit05.Txsit05TaxPct(23) * 100).ToString()
            qmbTxsit05TaxPct24.ClipText = (txsit05.Txsit05TaxPct(24) * 100).ToString()
            qmbTxsit05TaxPct25.ClipText = (txsit05.Txsit05TaxPct(25) * 100).ToString()
            qmbTxsit05TaxPct26.ClipText = (txsit05.Txsit05TaxPct(26) * 100).ToString()
            qmbTxsit05TaxPct27.ClipText = (txsit05.Txsit05TaxPct(27) * 100).ToString()
            qmbTxsit05TaxPct28.ClipText = (txsit05.Txsit05TaxPct(28) * 100).ToString()
            ' A second call on the same record skips every ReDim line, since the arrays are no
            ' longer Nothing, and rewrites all controls from the same values. Its dump, however,
            ' now lists the allocated elements that the first dump left out.
            qmbTxsit05TaxPct29.ClipText = (txsit05.Txsit05TaxPct(29) * 100).ToString()

        Catch ex As Exception
            ' The exception is handled here and not rethrown, so the caller returns normally with
            ' a partly filled form and cannot tell from the call that the load failed. Only
            ' ex.Message is shown, with the form caption as the box title.
            System.Windows.Forms.MessageBox.Show(Me, ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the stored values without the percent scaling used on the form, so a rate of 0.0663
    ''' appears as 0.0663, not 6.63. The "Me.qmb..." prefixes are only labels; every value comes
    ''' from txsit05, not from the controls.
    ''' </summary>
    Private Sub LoadCaliforniaStateTaxTablesToTextBox()
        ' All text is gathered in the builder and assigned once at the end. If any read throws
        ' part way, TextBox1 keeps its previous content rather than showing a partial dump, and
        ' the exception passes to the caller's Catch.
        Dim myStrBld As New StringBuilder
        ' The audit date and id appear only in this dump, because LoadCaliforniaStateTaxTables
        ' assigns no control from either of them.
        myStrBld.AppendLine("Txsit05AuditDate = " & FormatTELTANORDate(txsit05.Txsit05AuditDate))
        ' The & operator treats Nothing as an empty string, so a missing id here or a missing
        ' comment two lines down prints as nothing after the equals sign instead of throwing.
        myStrBld.AppendLine("Txsit05AuditId = " & txsit05.Txsit05AuditId)
        myStrBld.AppendLine("Txsit05EffDate = " & FormatTELTANORDate(txsit05.Txsit05EffDate))
        myStrBld.AppendLine("Txsit05Comment = " & txsit05.Txsit05Comment)
        myStrBld.AppendLine("Me.qmbTxsit05SupRate = " & txsit05.Txsit05SupRate.ToString())
        ' Like the form's boxes, these scalar lines use the current culture's default number
        ' format, but without the percent scaling applied to the rate.
        myStrBld.AppendLine("Me.qmbTxsit05LowIncS = " & txsit05.Txsit05LowIncS.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05LowIncM1 = " & txsit05.Txsit05LowIncM1.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05LowIncM2 = " & txsit05.Txsit05LowIncM2.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05LowIncH = " & txsit05.Txsit05LowIncH.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05EstDed = " & txsit05.Txsit05EstDed.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05StdDedS = " & txsit05.Txsit05StdDedS.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05StdDedM1 = " & txsit05.Txsit05StdDedM1.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05StdDedM2 = " & txsit05.Txsit05StdDedM2.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05StdDedH = " & txsit05.Txsit05StdDedH.ToString())
        myStrBld.AppendLine("Me.qmbTxsit05TaxCredit = " & txsit05.Txsit05TaxCredit.ToString())

        ' Each array is checked separately; a Nothing array adds no lines and does not stop the
        ' others from being written.
        If txsit05.Txsit05MStat IsNot Nothing Then
            ' Each loop runs to the array's own length, so an array of 31 elements prints index 30
            ' as well, one more row than the form shows.
            For ndx1 As Integer = 0 To (txsit05.Txsit05MStat.Length - 1)
                ' Unlike the other arrays, the MStat element is joined with & and no ToString
                ' call, so a Nothing element prints as empty rather than throwing. The dump lists
                ' arrays in the order MStat, NotOver, Over, TaxBase, TaxPct, which differs from
                ' the order the form fills them.
                myStrBld.AppendLine("Txsit05MStat(" & ndx1.ToString() & ") = " & txsit05.Txsit05MStat(ndx1))
            Next
        End If
        If txsit05.Txsit05NotOver IsNot Nothing Then
            ' Each loop takes its bound from that array's own Length, so arrays of different
            ' lengths each print all their elements. An array of length zero gives a bound of -1
            ' and adds no lines.
            For ndx1 As Integer = 0 To (txsit05.Txsit05NotOver.Length - 1)
                myStrBld.AppendLine("Txsit05NotOver(" & ndx1.ToString() & ") = " & txsit05.Txsit05NotOver(ndx1).ToString())
            Next
        End If
        If txsit05.Txsit05Over IsNot Nothing Then
            For ndx1 As Integer = 0 To (txsit05.Txsit05Over.Length - 1)
                ' Over is printed with the plain ToString, not the "#,##0" format the labels use,
                ' so 12345.6 appears here as 12345.6 rather than 12,346.
                myStrBld.AppendLine("Txsit05Over(" & ndx1.ToString() & ") = " & txsit05.Txsit05Over(ndx1).ToString())
            Next
        End If
        If txsit05.Txsit05TaxBase IsNot Nothing Then
            For ndx1 As Integer = 0 To (txsit05.Txsit05TaxBase.Length - 1)
                myStrBld.AppendLine("Txsit05TaxBase(" & ndx1.ToString() & ") = " & txsit05.Txsit05TaxBase(ndx1).ToString())
            Next
        End If
        If txsit05.Txsit05TaxPct IsNot Nothing Then
            For ndx1 As Integer = 0 To (txsit05.Txsit05TaxPct.Length - 1)
                myStrBld.AppendLine("Txsit05TaxPct(" & ndx1.ToString() & ") = " & txsit05.Txsit05TaxPct(ndx1).ToString())
            Next
        End If

        ' Replaces the whole text box content on every call.
        TextBox1.Text = myStrBld.ToString()

    End Sub

#End Region

End Class
