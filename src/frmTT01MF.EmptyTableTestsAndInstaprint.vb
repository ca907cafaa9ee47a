' Checks whether groups of tax-table entry fields on the form all hold zero, and builds and shows
' an instant print of the form's data. Each emptiness check reads a fixed set of masked text boxes
' and stops at the first nonzero value. The two WC-prefixed checks together cover that group's
' entries from index 0 through 19. Both the toolbar button and the menu item send control to
' Instaprint. Instaprint sets a default save folder, clears the print control, loads the header
' and detail text, then shows it.
Imports System.Text
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False as soon as any listed field converts to a nonzero number, so later fields are
    ''' not read. It returns True only when every NotOver, TaxBase and TaxPct box in this block is
    ''' blank or zero.
    ''' </summary>
    Private Function IsWHSNewEmpty() As Boolean
        ' Prefixing "0" lets a blank box convert as "0", giving 0 instead of failing in CDbl. A
        ' box holding "1500" becomes "01500", which still converts to 1500, so the method returns
        ' False here.
        If CDbl("0" & qmb20WCNotOver0.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver1.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver9.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxBase2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase9.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxPct1.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct2.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct3.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct4.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct5.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct6.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct7.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct8.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct9.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Applies the same zero test to the WS-prefixed boxes: NotOver 10 to 19, TaxBase 12 to 19 and
    ''' TaxPct 11 to 19.
    ''' </summary>
    Private Function IsWHMOldEmpty() As Boolean

        If CDbl("0" & qmb20WSNotOver10.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver11.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSNotOver19.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WSTaxBase12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxBase19.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WSTaxPct11.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WSTaxPct19.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Matches IsWHMOldEmpty index for index, but reads the WC-prefixed boxes instead of the WS
    ''' ones.
    ''' </summary>
    Private Function IsWHMNewEmpty() As Boolean
        If CDbl("0" & qmb20WCNotOver10.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver11.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCNotOver19.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxBase12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxBase19.Text) <> 0 Then Return False

        If CDbl("0" & qmb20WCTaxPct11.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct12.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct13.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct14.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct15.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct16.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct17.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct18.Text) <> 0 Then Return False
        If CDbl("0" & qmb20WCTaxPct19.Text) <> 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reads FormattedValue rather than Text and converts it directly, with no "0" prefix. A
    ''' nonzero value in either of the two adjustment controls makes the result False.
    ''' </summary>
    Private Function IsNRAEmpty() As Boolean
        If CDbl(qmbTxfit00NraWageAdj.FormattedValue) <> 0 Then Return False
        If CDbl(qmbTxfit00NraWageAdj2020.FormattedValue) <> 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The toolbar button and the options menu item share this handler, so both produce the same
    ''' print.
    ''' </summary>
    Private Sub Instaprint_Click(sender As Object, e As EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click

        Instaprint()
    End Sub

    Private Sub Instaprint()

        ' OrElse skips Trim when the location is Nothing. A location that is empty or only
        ' whitespace is replaced with a temp folder under the user data path.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If

        ' Clearing first keeps text from an earlier print out of this one.
        inpMain.ClearText()

        ' The complete report is built as one string and added in a single AddLine call before the
        ' print view is shown.
        inpMain.AddLine(InspectDetailString, 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    ''' <summary>
    ''' Joins the header text and then the detail text, in that order, into one string. Instaprint
    ''' passes that string to the print control.
    ''' </summary>
    Private Function InspectDetailString() As String

        Dim strBody As New StringBuilder
        strBody.Append(InstaprintHeaderString)
        strBody.Append(InstaprintDetailString())
        Return strBody.ToString

    End Function

End Class
