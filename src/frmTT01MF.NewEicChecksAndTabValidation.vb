' Validates the tax-table form's tab pages and money fields, and copies entered values into mirror
' controls. Each tab's Validating handler calls VerifyTaxTable with a section prefix. On failure
' it shows a message box, writes the text to the status line and cancels the event, so focus stays
' on the tab. VerifyNEIC checks the ranges of the three NEIC groups, collects every problem into
' one StringBuilder rather than stopping at the first, then refreshes the NEIC mirrors.
' MoneyTextChanged marks the record Dirty and colours out-of-range entries as they are typed. The
' tab handlers and MoneyTextChanged do nothing while Mode is NO_RECORD_MODE.
Imports System.Text
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.DataForms

Partial Public Class frmTT01MF
#Region "Auto-Generated Code - Do Not Modify"
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#End Region

#Region "Declarations"
    ''' <summary>
    ''' Returns an empty builder when every NEIC field passes; otherwise it holds one line per
    ''' broken rule, in the order group a, b, then c. Each field is checked against its own
    ''' control's MinAmount and MaxAmount, inclusive at both ends, and each Max is also compared
    ''' with its Min. A failed rule never stops the method, so the mirror copies at the end always
    ''' run.
    ''' </summary>
    Private Function VerifyNEIC() As StringBuilder
        Dim sMsg As New StringBuilder()
        Const sPre As String = "NEIC "
        ' sField is reassigned before each block so that the label in the message always matches
        ' the control being checked.
        Dim sField As String = ""

        sField = "NEIC (a) Min"
        With qmbTxfit00NeicAMin
            ' Prefixing "0" lets an empty box read as 0 instead of failing in CDbl: "" becomes
            ' "0", and "12.5" becomes "012.5", which is 12.5. Text that is still not numeric makes
            ' CDbl throw, and nothing in this method catches it.
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                ' The message quotes the control's own bounds, so changing MinAmount or MaxAmount
                ' on the control changes both the check and the text.
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (a) Max"
        With qmbTxfit00NeicAMax
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If

            ' Cross-field rule: with Min 500 and Max 300, 300 < 500, so a line is added; equal
            ' values pass. Min's text is read again here, so this check runs even when Min already
            ' failed its own range check.
            If CDbl("0" & .Text) < CDbl("0" & qmbTxfit00NeicAMin.Text) Then
                sMsg.AppendLine("NEIC (a) Min cannot be larger than " & sField)
            End If
        End With

        sField = "NEIC (a) Min Pct"
        With qmbTxfit00NeicAMinPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (a) Max Amt"
        With qmbTxfit00NeicAMaxAmt
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (a) Max Pct"
        With qmbTxfit00NeicAMaxPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        '-- NEIC (b) Min
        sField = "NEIC (b) Min"
        With qmbTxfit00NeicBMin
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        '-- NEIC (b) Max
        sField = "NEIC (b) Max"
        With qmbTxfit00NeicBMax
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
            ' Same rule as group (a): Max may equal Min but not fall below it.
            If CDbl("0" & .Text) < CDbl("0" & qmbTxfit00NeicBMin.Text) Then
                sMsg.AppendLine("NEIC (b) Min cannot be larger than " & sField)
            End If
        End With


        sField = "NEIC (b) Min Pct"
        With qmbTxfit00NeicBMinPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (b) Max Amt"
        With qmbTxfit00NeicBMaxAmt
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (b) Max Pct"
        With qmbTxfit00NeicBMaxPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        '-- NEIC (c) Min
        sField = "NEIC (c) Min"
        With qmbTxfit00NeicCMin
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        '-- NEIC (c) Max
        sField = "NEIC (c) Max"
        With qmbTxfit00NeicCMax
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
            ' Same rule for group (c).
            If CDbl("0" & .Text) < CDbl("0" & qmbTxfit00NeicCMin.Text) Then
                sMsg.AppendLine("NEIC (c) Min cannot be larger than " & sField)
            End If
        End With


        sField = "NEIC (c) Min Pct"
        With qmbTxfit00NeicCMinPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (c) Max Amt"
        With qmbTxfit00NeicCMaxAmt
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sField = "NEIC (c) Max Pct"
        With qmbTxfit00NeicCMaxPct
            If CDbl("0" & .Text) < .MinAmount OrElse CDbl("0" & .Text) > .MaxAmount Then
                sMsg.AppendLine(sField & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        ' The mirrors are refreshed after all checks and whatever sMsg holds, so they show the
        ' entered values even when errors were reported. Each group copies its Min, its Max (to a
        ' money box and a label) and its Max Amt.
        qmbTxfit00NeicAMin_Over.ClipText = qmbTxfit00NeicAMin.Text
        qmbTxfit00NeicAMax_Over.ClipText = qmbTxfit00NeicAMax.Text
        qlTxfit00NeicAMax_Over.Text = qmbTxfit00NeicAMax.Text

        qmbTxfit00NeicAMaxAmt_Also.ClipText = qmbTxfit00NeicAMaxAmt.Text

        qmbTxfit00NeicBMin_Over.ClipText = qmbTxfit00NeicBMin.Text
        qmbTxfit00NeicBMax_Over.ClipText = qmbTxfit00NeicBMax.Text
        qlTxfit00NeicBMax_Over.Text = qmbTxfit00NeicBMax.Text
        qmbTxfit00NeicBMaxAmt_Also.ClipText = qmbTxfit00NeicBMaxAmt.Text

        qmbTxfit00NeicCMin_Over.ClipText = qmbTxfit00NeicCMin.Text
        qmbTxfit00NeicCMax_Over.ClipText = qmbTxfit00NeicCMax.Text
        qlTxfit00NeicCMax_Over.Text = qmbTxfit00NeicCMax.Text
        qmbTxfit00NeicCMaxAmt_Also.ClipText = qmbTxfit00NeicCMaxAmt.Text
        ' The caller treats a Length of 0 as success; the lines are separated by AppendLine's line
        ' breaks.
        Return sMsg
    End Function

#End Region

    ''' <summary>
    ''' Validating fires when focus tries to leave the tab. Setting e.Cancel keeps focus here until
    ''' the fields pass. "EIC" chooses the section that VerifyTaxTable checks, and sMsg is read
    ''' after the call, which relies on VerifyTaxTable filling it in.
    ''' </summary>
    Private Sub TabPage1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage1.Validating
        ' With no record loaded there is nothing to check, so leaving the tab is always allowed.
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "EIC"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            ' Line breaks become ".  " so the message reads as one line in DisplayMessage.
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike TabPage1, this handler writes a progress message first and then always writes sMsg to
    ''' the status line, replacing the progress text whether the check passed or failed. After a
    ''' passing check it may also copy GroupBox3 values into GroupBox4.
    ''' </summary>
    Private Sub TabPage2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage2.Validating


        If Mode <> DATA_FORM_MODE.NO_RECORD_MODE Then
            Dim sMsg As String = ""
            Dim sPre As String = "WHA"
            DisplayMessage("Validating WH (a) ...")

            If Not VerifyTaxTable(sPre, sMsg) Then
                MessageBox.Show(sMsg)
                e.Cancel = True
            End If
            ' Here the line breaks become two spaces, not ".  " as in the other tabs.
            DisplayMessage(Replace(sMsg, vbCrLf, "  "))

            ' Copying runs only after a passing check, so invalid values are never carried into
            ' GroupBox4.
            If e.Cancel = False Then
                ' Any exception while copying is swallowed by the empty Catch. The loop stops at
                ' the failing control, e.Cancel stays False, and the tab may still be left.
                Try
                    ' _PopulateCfromA works as a one-shot flag. It is cleared before copying, so
                    ' it stays cleared even if the copy throws, and later leaves copy nothing
                    ' until something sets it again.
                    If _PopulateCfromA Then
                        _PopulateCfromA = False
                        Dim qmb As TELTANORMoneyTextBoxControl
                        Dim qmbc As TELTANORMoneyTextBoxControl
                        Dim ql As TELTANORLabel
                        Dim qlb As TELTANORLabel

                        Dim iPlus As Integer
                        Dim sName As String = ""
                        ' Each GroupBox3 control is paired with the GroupBox4 control whose name
                        ' has its last character raised by 20. For example, "qlTxfit00Over3" maps
                        ' to "qlTxfit00Over23". Only the final character is read, so the rest of
                        ' the name must match exactly.
                        For Each ctl As Control In GroupBox3.Controls
                            ' These resets clear the previous control's match at the start of each
                            ' pass.
                            qmbc = Nothing
                            qlb = Nothing
                            sName = ""
                            iPlus = -1

                            qmb = TryCast(ctl, TELTANORMoneyTextBoxControl)
                            If qmb IsNot Nothing Then
                                ' Money boxes whose names do not end in a digit are skipped.
                                ' Controls.Item returns Nothing for an unknown name, and TryCast
                                ' then yields Nothing, so a missing counterpart is skipped as
                                ' well.
                                If IsNumeric(Strings.Right(qmb.Name, 1)) Then
                                    iPlus = CInt(Strings.Right(qmb.Name, 1)) + 20
                                    sName = Strings.Left(qmb.Name, qmb.Name.Length - 1) & iPlus.ToString
                                    qmbc = TryCast(GroupBox4.Controls.Item(sName), TELTANORMoneyTextBoxControl)
                                    If qmbc IsNot Nothing Then
                                        ' The value is written through ClipText, the same property
                                        ' VerifyNEIC uses for its mirrors.
                                        qmbc.ClipText = qmb.Text
                                    End If
                                End If

                            Else
                                ql = TryCast(ctl, TELTANORLabel)
                                ' Only labels with this prefix are mirrored. There is no digit
                                ' check in this branch, so a non-digit final character makes CInt
                                ' throw, which ends the loop through the Catch.
                                If ql IsNot Nothing AndAlso ql.Name.StartsWith("qlTxfit00Over") Then
                                    iPlus = CInt(Strings.Right(ql.Name, 1)) + 20
                                    sName = Strings.Left(ql.Name, ql.Name.Length - 1) & iPlus.ToString
                                    qlb = TryCast(GroupBox4.Controls.Item(sName), TELTANORLabel)
                                    If qlb IsNot Nothing Then
                                        qlb.Text = ql.Text
                                    End If
                                End If
                            End If
                        Next

                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TabPage1, keyed by "WHB".
    ''' </summary>
    Private Sub TabPage3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage3.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "WHB"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TabPage1, keyed by "WHC".
    ''' </summary>
    Private Sub TabPage4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage4.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "WHC"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TabPage1, keyed by "WHS".
    ''' </summary>
    Private Sub TabPage5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage5.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "WHS"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TabPage1, keyed by "WHM".
    ''' </summary>
    Private Sub TabPage6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage6.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "WHM"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TabPage1, keyed by "NEIC".
    ''' </summary>
    Private Sub TabPageNewEIC_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPageNewEIC.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub

        Dim sMsg As String = ""
        Dim sPre As String = "NEIC"

        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            DisplayMessage(Replace(sMsg, vbCrLf, ".  "))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Uses TabPage2's message order: progress text first, then sMsg always written with two-space
    ''' separators. It has no copy step.
    ''' </summary>
    Private Sub TabPageNRA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPageNRA.Validating
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub
        Dim sMsg As String = ""
        Dim sPre As String = "NRA"
        DisplayMessage("Validating NRA ...")
        If Not VerifyTaxTable(sPre, sMsg) Then
            MessageBox.Show(sMsg)
            e.Cancel = True
        End If
        DisplayMessage(Replace(sMsg, vbCrLf, "  "))
    End Sub

    ''' <summary>
    ''' One TextChanged handler serves every listed money box, so it runs on each keystroke in any
    ''' of them. It only gives feedback: it never blocks input or leaving a tab, which the
    ''' Validating handlers do.
    ''' </summary>
    Private Sub MoneyTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        qmbTxfit00EicAMax.TextChanged,
        qmbTxfit00EicAMin.TextChanged,
        qmbTxfit00WhAllow.TextChanged,
        qmbTxfit00SupRate.TextChanged,
        qmbTxfit00EicAMinPct.TextChanged,
        qmbTxfit00EicAMaxPct.TextChanged,
        qmbTxfit00EicAMaxAmt.TextChanged,
        qmbTxfit00EicBMinPct.TextChanged,
        qmbTxfit00EicBMaxPct.TextChanged,
        qmbTxfit00EicBMin.TextChanged,
        qmbTxfit00EicBMax.TextChanged,
        qmbTxfit00EicBMaxAmt.TextChanged,
        qmbTxfit00TaxPct9.TextChanged,
        qmbTxfit00TaxPct8.TextChanged,
        qmbTxfit00TaxPct7.TextChanged,
        qmbTxfit00TaxPct6.TextChanged,
        qmbTxfit00TaxPct5.TextChanged,
        qmbTxfit00TaxPct4.TextChanged,
        qmbTxfit00TaxPct3.TextChanged,
        qmbTxfit00TaxPct1.TextChanged,
        qmbTxfit00TaxPct2.TextChanged,
        qmbTxfit00TaxBase9.TextChanged,
        qmbTxfit00NotOver9.TextChanged,
        qmbTxfit00TaxBase8.TextChanged,
        qmbTxfit00NotOver8.TextChanged,
        qmbTxfit00TaxBase7.TextChanged,
        qmbTxfit00NotOver7.TextChanged,
        qmbTxfit00TaxBase6.TextChanged,
        qmbTxfit00NotOver6.TextChanged,
        qmbTxfit00TaxBase5.TextChanged,
        qmbTxfit00NotOver5.TextChanged,
        qmbTxfit00TaxBase4.TextChanged,
        qmbTxfit00NotOver4.TextChanged,
        qmbTxfit00TaxBase3.TextChanged,
        qmbTxfit00NotOver3.TextChanged,
        qmbTxfit00TaxBase2.TextChanged,
        qmbTxfit00NotOver2.TextChanged,
        qmbTxfit00NotOver1.TextChanged,
        qmbTxfit00NotOver0.TextChanged,
        qmbTxfit00TaxPct19.TextChanged,
        qmbTxfit00TaxPct18.TextChanged,
        qmbTxfit00TaxPct17.TextChanged,
        qmbTxfit00TaxPct16.TextChanged,
        qmbTxfit00TaxPct14.TextChanged,
        qmbTxfit00TaxPct15.TextChanged,
        qmbTxfit00TaxPct13.TextChanged,
        qmbTxfit00TaxPct11.TextChanged,
        qmbTxfit00TaxPct12.TextChanged,
        qmbTxfit00TaxBase19.TextChanged,
        qmbTxfit00NotOver19.TextChanged,
        qmbTxfit00TaxBase18.TextChanged,
        qmbTxfit00NotOver18.TextChanged,
        qmbTxfit00TaxBase17.TextChanged,
        qmbTxfit00NotOver17.TextChanged,
        qmbTxfit00TaxBase16.TextChanged,
        qmbTxfit00NotOver16.TextChanged,
        qmbTxfit00TaxBase15.TextChanged,
        qmbTxfit00NotOver15.TextChanged,
        qmbTxfit00TaxBase14.TextChanged,
        qmbTxfit00NotOver14.TextChanged,
        qmbTxfit00TaxBase13.TextChanged,
        qmbTxfit00NotOver13.TextChanged,
        qmbTxfit00TaxBase12.TextChanged,
        qmbTxfit00NotOver12.TextChanged,
        qmbTxfit00NotOver11.TextChanged,
        qmbTxfit00NotOver10.TextChanged,
        qmb20WSTaxPct29.TextChanged,
        qmb20WSTaxPct28.TextChanged,
        qmb20WSTaxPct27.TextChanged,
        qmb20WSTaxPct26.TextChanged,
        qmb20WSTaxPct24.TextChanged,
        qmb20WSTaxPct25.TextChanged,
        qmb20WSTaxPct23.TextChanged,
        qmb20WSTaxPct21.TextChanged,
        qmb20WSTaxPct22.TextChanged,
        qmb20WSTaxBase29.TextChanged,
        qmb20WSNotOver29.TextChanged,
        qmb20WSTaxBase28.TextChanged,
        qmb20WSNotOver28.TextChanged,
        qmb20WSTaxBase27.TextChanged,
        qmb20WSNotOver27.TextChanged,
        qmb20WSTaxBase26.TextChanged,
        qmb20WSNotOver26.TextChanged,
        qmb20WSTaxBase25.TextChanged,
        qmb20WSNotOver25.TextChanged,
        qmb20WSTaxBase24.TextChanged,
        qmb20WSNotOver24.TextChanged,
        qmb20WSTaxBase23.TextChanged,
        qmb20WSNotOver23.TextChanged,
        qmb20WSTaxBase22.TextChanged,
        qmb20WSNotOver22.TextChanged,
        qmb20WSNotOver21.TextChanged,
        qmb20WSNotOver20.TextChanged,
        qmbTxfit00NeicCMinPct.TextChanged, qmbTxfit00NeicBMinPct.TextChanged, qmbTxfit00NeicCMaxPct.TextChanged, qmbTxfit00NeicBMaxPct.TextChanged, qmbTxfit00NeicCMin.TextChanged, qmbTxfit00NeicCMax.TextChanged, qmbTxfit00NeicCMaxAmt.TextChanged,
        qmbTxfit00NeicBMaxAmt.TextChanged, qmbTxfit00NeicBMax.TextChanged, qmbTxfit00NeicBMin.TextChanged, qmbTxfit00NeicAMinPct.TextChanged, qmbTxfit00NeicAMaxPct.TextChanged, qmbTxfit00NeicAMaxAmt.TextChanged, qmbTxfit00NeicAMax.TextChanged,
        qmbTxfit00NeicAMin.TextChanged, qmb20WSTaxPct9.TextChanged, qmb20WSTaxPct8.TextChanged, qmb20WSTaxPct7.TextChanged, qmb20WSTaxPct6.TextChanged,
        qmb20WSTaxPct5.TextChanged, qmb20WSTaxPct4.TextChanged, qmb20WSTaxPct3.TextChanged, qmb20WSTaxPct1.TextChanged, qmb20WSTaxPct2.TextChanged,
        qmb20WSTaxBase9.TextChanged, qmb20WSNotOver9.TextChanged, qmb20WSTaxBase8.TextChanged, qmb20WSNotOver8.TextChanged, qmb20WSTaxBase7.TextChanged,
        qmb20WSNotOver7.TextChanged, qmb20WSTaxBase6.TextChanged, qmb20WSNotOver6.TextChanged, qmb20WSTaxBase5.TextChanged, qmb20WSNotOver5.TextChanged,
        qmb20WSTaxBase4.TextChanged, qmb20WSNotOver4.TextChanged, qmb20WSTaxBase3.TextChanged, qmb20WSNotOver3.TextChanged, qmb20WSTaxBase2.TextChanged,
        qmb20WSNotOver2.TextChanged, qmb20WSNotOver1.TextChanged, qmb20WSNotOver0.TextChanged, qmb20WSTaxPct19.TextChanged,
        qmb20WSTaxPct18.TextChanged, qmb20WSTaxPct17.TextChanged, qmb20WSTaxPct16.TextChanged, qmb20WSTaxPct14.TextChanged, qmb20WSTaxPct15.TextChanged,
        qmb20WSTaxPct13.TextChanged, qmb20WSTaxPct11.TextChanged, qmb20WSTaxPct12.TextChanged, qmb20WSTaxBase19.TextChanged, qmb20WSNotOver19.TextChanged,
        qmb20WSTaxBase18.TextChanged, qmb20WSNotOver18.TextChanged, qmb20WSTaxBase17.TextChanged, qmb20WSNotOver17.TextChanged, qmb20WSTaxBase16.TextChanged,
        qmb20WSNotOver16.TextChanged, qmb20WSTaxBase15.TextChanged, qmb20WSNotOver15.TextChanged, qmb20WSTaxBase14.TextChanged, qmb20WSNotOver14.TextChanged,
        qmb20WSTaxBase13.TextChanged, qmb20WSNotOver13.TextChanged, qmb20WSTaxBase12.TextChanged, qmb20WSNotOver12.TextChanged, qmb20WSNotOver11.TextChanged,
        qmb20WSNotOver10.TextChanged, qmb20WCTaxPct29.TextChanged, qmb20WCTaxPct28.TextChanged, qmb20WCTaxPct27.TextChanged, qmb20WCTaxPct26.TextChanged,
        qmb20WCTaxPct25.TextChanged, qmb20WCTaxPct24.TextChanged, qmb20WCTaxPct23.TextChanged, qmb20WCTaxPct21.TextChanged, qmb20WCTaxPct22.TextChanged,
        qmb20WCTaxBase29.TextChanged, qmb20WCNotOver29.TextChanged, qmb20WCTaxBase28.TextChanged, qmb20WCNotOver28.TextChanged, qmb20WCTaxBase27.TextChanged,
        qmb20WCNotOver27.TextChanged, qmb20WCTaxBase26.TextChanged, qmb20WCNotOver26.TextChanged, qmb20WCTaxBase25.TextChanged, qmb20WCNotOver25.TextChanged,
        qmb20WCTaxBase24.TextChanged, qmb20WCNotOver24.TextChanged, qmb20WCTaxBase23.TextChanged, qmb20WCNotOver23.TextChanged, qmb20WCTaxBase22.TextChanged,
        qmb20WCNotOver22.TextChanged, qmb20WCNotOver21.TextChanged, qmb20WCNotOver20.TextChanged, qmb20WCTaxPct9.TextChanged, qmb20WCTaxPct8.TextChanged,
        qmb20WCTaxPct7.TextChanged, qmb20WCTaxPct6.TextChanged, qmb20WCTaxPct5.TextChanged, qmb20WCTaxPct4.TextChanged, qmb20WCTaxPct3.TextChanged,
        qmb20WCTaxPct1.TextChanged, qmb20WCTaxPct2.TextChanged, qmb20WCTaxBase9.TextChanged, qmb20WCNotOver9.TextChanged, qmb20WCTaxBase8.TextChanged,
        qmb20WCNotOver8.TextChanged, qmb20WCTaxBase7.TextChanged, qmb20WCNotOver7.TextChanged, qmb20WCTaxBase6.TextChanged, qmb20WCNotOver6.TextChanged,
        qmb20WCTaxBase5.TextChanged, qmb20WCNotOver5.TextChanged, qmb20WCTaxBase4.TextChanged, qmb20WCNotOver4.TextChanged, qmb20WCTaxBase3.TextChanged,
        qmb20WCNotOver3.TextChanged, qmb20WCTaxBase2.TextChanged, qmb20WCNotOver2.TextChanged, qmb20WCNotOver1.TextChanged, qmb20WCNotOver0.TextChanged,
        qmb20WCTaxPct19.TextChanged, qmb20WCTaxPct18.TextChanged, qmb20WCTaxPct17.TextChanged, qmb20WCTaxPct16.TextChanged, qmb20WCTaxPct15.TextChanged,
        qmb20WCTaxPct14.TextChanged, qmb20WCTaxPct13.TextChanged, qmb20WCTaxPct11.TextChanged, qmb20WCTaxPct12.TextChanged, qmb20WCTaxBase19.TextChanged,
        qmb20WCNotOver19.TextChanged, qmb20WCTaxBase18.TextChanged, qmb20WCNotOver18.TextChanged, qmb20WCTaxBase17.TextChanged, qmb20WCNotOver17.TextChanged,
        qmb20WCTaxBase16.TextChanged, qmb20WCNotOver16.TextChanged, qmb20WCTaxBase15.TextChanged, qmb20WCNotOver15.TextChanged, qmb20WCTaxBase14.TextChanged,
        qmb20WCNotOver14.TextChanged, qmb20WCTaxBase13.TextChanged, qmb20WCNotOver13.TextChanged, qmb20WCTaxBase12.TextChanged, qmb20WCNotOver12.TextChanged,
        qmb20WCNotOver11.TextChanged, qmb20WCNotOver10.TextChanged, qmbTxfit002020SAdjust.TextChanged, qmbTxfit002020MAdjust.TextChanged

        ' This check comes before Dirty, so text set while no record is loaded does not mark the
        ' form as changed.
        If Mode = DATA_FORM_MODE.NO_RECORD_MODE Then Exit Sub
        ' Any change sets Dirty, even one that leaves the value the same as before.
        Dirty = True

        ' CType assumes every wired control is a TELTANORMoneyTextBoxControl; any other type would
        ' throw InvalidCastException.
        Dim qmbTxt As TELTANORMoneyTextBoxControl = CType(sender, TELTANORMoneyTextBoxControl)
        ' The "0" prefix works as in VerifyNEIC, so an empty box reads as 0.
        Dim d As Double = GetDoubleX("0" & qmbTxt.Text)

        ' The bounds are inclusive. With MinAmount 0 and MaxAmount 100, "100" passes and "150" is
        ' flagged. An empty box passes when MinAmount is 0 or below.
        If d < qmbTxt.MinAmount OrElse d > qmbTxt.MaxAmount Then
            ' For the "QDBI" server type the maximum is shown unformatted. Otherwise it is
            ' formatted to the box's MoneyPrecision. A precision other than 2 or 4 shows no
            ' message, but the box is still coloured.
            If _MySocketProxy.ServerDataType = "QDBI" Then
                DisplayMessage("Amount out of range " & qmbTxt.MinAmount.ToString & " to " & qmbTxt.MaxAmount)
            Else
                If qmbTxt.MoneyPrecision = 2 Then
                    DisplayMessage("Amount out of range " & qmbTxt.MinAmount.ToString & " to " & TryToFormatNumber(qmbTxt.MaxAmount.ToString, True, True, 2))
                ElseIf qmbTxt.MoneyPrecision = 4 Then
                    DisplayMessage("Amount out of range " & qmbTxt.MinAmount.ToString & " to " & TryToFormatNumber(qmbTxt.MaxAmount.ToString, True, True, 4))
                End If
            End If
            ' DeepPink flags the bad value and stays until a later change brings the value back
            ' into range.
            qmbTxt.BackColor = Color.DeepPink

        Else
            ' Restores the focus colour while the user is still in the box, otherwise white.
            If qmbTxt.Focused Then
                qmbTxt.BackColor = qmbTxt.BackColorOnFocus
            Else
                qmbTxt.BackColor = Color.White
            End If
            ' Clearing the status line here also removes any message that another handler wrote
            ' there earlier.
            DisplayMessage("")
        End If


    End Sub

End Class
