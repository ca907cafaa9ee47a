' Decides whether the third and fourth pages of the form hold any data, and produces an instant
' printout of the form. Each page check reads a fixed set of text fields, treats blank text as
' zero, and reports the page as empty only when every field converts to zero. Instaprint makes
' sure the print control inpMain has a save location, clears its text, and loads it with one block
' from InspectDetailString. That block joins the header string and the detail string, in that
' order, before the printout is shown.
Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Methods"

#Region "Page 3 Empty"

    ''' <summary>
    ''' Returns False at the first nonzero field, so later fields are not read. It returns True only
    ''' when all 27 fields are zero: NotOver 10–19, TaxBase 12–19 and TaxPct 11–19.
    ''' </summary>
    Private Function IsPage3Empty() As Boolean

        ' Prefixing "0" lets blank text convert to 0 instead of failing. For example, "" becomes
        ' "0" and gives 0, while "250" becomes "0250" and gives 250, which makes the page count as
        ' not empty.
        If CDbl("0" & qmbTxsit05NotOver10.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver11.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver19.Text) <> 0 Then Return False

        If CDbl("0" & qmbTxsit05TaxBase12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase19.Text) <> 0 Then Return False

        If CDbl("0" & qmbTxsit05TaxPct11.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct12.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct13.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct14.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct15.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct16.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct17.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct18.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct19.Text) <> 0 Then Return False

        Return True
    End Function

#End Region

#Region "Page 4 Empty"
    ''' <summary>
    ''' Runs the same test as IsPage3Empty over the page 4 set: NotOver 20–29, TaxBase 22–29 and
    ''' TaxPct 21–29, which is also 27 fields.
    ''' </summary>
    Private Function IsPage4Empty() As Boolean
        If CDbl("0" & qmbTxsit05NotOver20.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver21.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver22.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver23.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver24.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver25.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver26.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver27.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver28.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05NotOver29.Text) <> 0 Then Return False

        If CDbl("0" & qmbTxsit05TaxBase22.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase23.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase24.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase25.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase26.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase27.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase28.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxBase29.Text) <> 0 Then Return False

        If CDbl("0" & qmbTxsit05TaxPct21.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct22.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct23.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct24.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct25.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct26.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct27.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct28.Text) <> 0 Then Return False
        If CDbl("0" & qmbTxsit05TaxPct29.Text) <> 0 Then Return False

        Return True
    End Function

#End Region

#Region "Instaprint"
    Private Sub Instaprint()
        ' OrElse skips Trim when the location is Nothing, and a location that is blank or only
        ' whitespace is replaced as well.
        If (inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "") Then
            ' The default location is the user's data path with a temp subfolder appended.
            inpMain.FileSaveLocation = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If
        ' Clearing first keeps text from an earlier printout from being carried into this one.
        inpMain.ClearText()
        ' The whole report text is added as a single line.
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)
    End Sub
    Private Function InspectDetailString() As String
        Dim result As New System.Text.StringBuilder
        ' The header is appended before the detail, so it heads the printed text.
        result.Append(InstaprintHeaderString())
        Dim detail As String = InstaprintDetailString()
        result.Append(detail)


        Return result.ToString
    End Function


#End Region

#End Region


End Class
