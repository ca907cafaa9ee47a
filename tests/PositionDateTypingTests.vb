' Dates typed in a DAP account line as the Account Distribution tab asks, five and seven digits with a one-digit month
' (MDDYY, MDDYYYY), are the line's dates (J58 DAP).

Partial Public Class PositionTests

    <Fact>
    Public Sub J58_DatesTypedWithAOneDigitMonthInAnAccountLineAreSaved()
        Dim added = PositionWithAnAccountLine("TYPED DATES J58", "TYPDAT58")
        Dim f As frmDAPMF = added.Form, code As String = added.Code
        ' The fiscal year's first and last day (7/01/YY, 6/30/YYYY: 70126, 6302027), typed after one click into the
        ' empty Start and End cells, then Tab.
        Dim first As Integer = 2000 + CInt(FY) - 1
        For Each typed In {(5, "701" & (first Mod 100).ToString("00")), (6, "630" & (first + 1))}
            Call New ComplexFileTests(h).ClickCell(f.grdMain, typed.Item1, 0)
            h.Ui(Sub()
                     ComplexFileTests.Type(f.grdMain, typed.Item2)
                     ProgramHarness.KeyWhereFocused(f, Keys.Tab, &H100)
                 End Sub)
        Next
        h.Post(Sub() f.tsbSaveandStay.PerformClick())
        Assert.Equal("Position " & code & " Saved", Answer("OK"))
        Dim line As String = StoreText("DAP-ACCT").Split({vbLf}, StringSplitOptions.None).Single(Function(l) l.Contains("01" & FY & code))
        Assert.Contains(first & "0701" & (first + 1) & "0630", line)
        CloseForm(f)
    End Sub

    ''' <summary>Opens DAP's add, adds a district position and gives it, in Change, one account line (100.00, 01-0000-1100).</summary>
    Private Function PositionWithAnAccountLine(name As String, abbr As String) As (Form As frmDAPMF, Code As String)
        Click("DAP")
        Dim f As frmDAPMF = Open(Of frmDAPMF)(m.tsmAddNewDownloadDefinition)
        Assert.True(h.WaitFor(Function() f.Visible AndAlso f.txtPosition.Text = "*AUTO*", 30))
        Dim code As String = AddDistrictPosition(f, name, abbr)
        h.Ui(Sub()
                 f.tsbChange.PerformClick()
                 f.TabAddresses.SelectedTab = f.tabAccounts
                 EnterAccount(f.grdMain, 0, "100.00", "01-0000-1100")
             End Sub)
        Return (f, code)
    End Function

End Class
