' Keeps the bracket boxes in step by copying the upper limit typed into a "NotOver" money box into
' the next bracket's "Over" money box and its matching label, or writing 0 when the typed amount
' equals dblAmt. The shared WS and WC handlers work out the target bracket from the sender's name
' and choose the Single, Married or HOH panel by that number. The Txfit00 handlers each name their
' target directly. Every Validating handler does nothing while Mode is BLANK_MODE and silently
' swallows any exception, so a failed copy leaves the target unchanged and never cancels
' validation. AddTT01 opens the add dialog seeded with the current qddSiblings entry, and its
' cancel event puts the form back in blank mode and reselects that entry.
Option Explicit On

Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORNetDatabases
#Region " Event Handlers (Partial Class) "
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

#Region " TT01 Subform Validation Event Handlers "

    ''' <summary>
    ''' Copies the A minimum into its paired _Over box as typed. Unlike the NotOver handlers there
    ''' is no dblAmt check and no label to update.
    ''' </summary>
    Private Sub qmbTxfit00EicAMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00EicAMin.Validating
        Try
            ' In blank mode the boxes are not propagated. Every handler in this file starts with
            ' this same guard.
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            ' Set the clip text on the Over textbox
            qmbTxfit00EicAMin_Over.ClipText = qmbTxfit00EicAMin.Text

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same copy as the A handler, applied to the B minimum and its _Over box.
    ''' </summary>
    Private Sub qmbTxfit00EicBMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00EicBMin.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            ' Set the clip text on the Over textbox
            qmbTxfit00EicBMin_Over.ClipText = qmbTxfit00EicBMin.Text

        Catch ex As Exception
        End Try
    End Sub

#Region " User Added Code - 20th withold rate validation, etc."

    ''' <summary>
    ''' One handler serves all the WS NotOver boxes on the three "Old" panels. The list skips 9 and
    ''' 19, so the computed targets run 1 to 9, 11 to 19 and 21 to 29.
    ''' </summary>
    Private Sub qmb20WSNotOver0_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmb20WSNotOver0.Validating, qmb20WSNotOver1.Validating, qmb20WSNotOver2.Validating, qmb20WSNotOver3.Validating, qmb20WSNotOver4.Validating, _
    qmb20WSNotOver5.Validating, qmb20WSNotOver6.Validating, qmb20WSNotOver7.Validating, qmb20WSNotOver8.Validating, _
    qmb20WSNotOver10.Validating, qmb20WSNotOver11.Validating, qmb20WSNotOver12.Validating, qmb20WSNotOver13.Validating, qmb20WSNotOver14.Validating, _
    qmb20WSNotOver15.Validating, qmb20WSNotOver16.Validating, qmb20WSNotOver17.Validating, qmb20WSNotOver18.Validating, _
    qmb20WSNotOver20.Validating, qmb20WSNotOver21.Validating, qmb20WSNotOver22.Validating, qmb20WSNotOver23.Validating, qmb20WSNotOver24.Validating, _
    qmb20WSNotOver25.Validating, qmb20WSNotOver26.Validating, qmb20WSNotOver27.Validating, qmb20WSNotOver28.Validating


        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            ' Cast to a money box, so that the code will work
            Dim qmb As TELTANORMoneyTextBoxControl = CType(sender, TELTANORMoneyTextBoxControl)
            ' The target number is the sender's own suffix plus one, so each NotOver box feeds the
            ' Over box of the following bracket.
            Dim intControlNumber As Integer
            ' For example, qmb20WSNotOver7 leaves "7", which gives target 8, and qmb20WSNotOver20
            ' gives 21. A suffix that is not numeric makes CInt throw, and the empty Catch
            ' swallows it.
            intControlNumber = CInt(qmb.Name.Replace("qmb20WSNotOver", "")) + 1
            Dim Over As TELTANORMoneyTextBoxControl
            Dim lblOver As TELTANORLabel

            ' The number alone picks the panel: 1 to 9 go to Single, 11 to 19 to Married, and 21
            ' and above to HOH. Renumbering the controls would send values to the wrong panel.
            If intControlNumber < 10 Then
                ' The lookup is by control name within that panel's Controls collection. If no
                ' control has that name, the result is Nothing, the assignment below throws, and
                ' the exception is swallowed, so nothing is updated.
                Over = CType(WitholdSingleOld.Controls("qmb20WSOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdSingleOld.Controls("ql20WSOver" & intControlNumber.ToString), TELTANORLabel)

            ElseIf intControlNumber < 20 Then
                Over = CType(WitholdMarriedOld.Controls("qmb20WSOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdMarriedOld.Controls("ql20WSOver" & intControlNumber.ToString), TELTANORLabel)

            Else
                Over = CType(WitholdHOHOld.Controls("qmb20WSOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdHOHOld.Controls("ql20WSOver" & intControlNumber.ToString), TELTANORLabel)

            End If

            ' Prefixing "0" makes an empty box convert to 0 instead of failing. For example, ""
            ' becomes "0" (0) and "1500" becomes "01500" (1500). Text that still won't convert
            ' throws and is swallowed.
            If (CDbl(0 & qmb.Text) = dblAmt) Then
                ' When the amount equals dblAmt, the next bracket's box and label both show 0
                ' instead of the copied text.
                Over.ClipText = "0"
                lblOver.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                Over.ClipText = qmb.Text
                ' The label mirrors the same text so the displayed lower bound matches the box.
                lblOver.Text = qmb.Text
            End If

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' This is the WS logic applied to the WC NotOver boxes, targeting the "New" Single, Married
    ''' and HOH panels and the qmb20WCOver and ql20WCOver names.
    ''' </summary>
    Private Sub qmb20WCNotOver0_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmb20WCNotOver0.Validating, qmb20WCNotOver1.Validating, qmb20WCNotOver2.Validating, qmb20WCNotOver3.Validating, qmb20WCNotOver4.Validating, _
    qmb20WCNotOver5.Validating, qmb20WCNotOver6.Validating, qmb20WCNotOver7.Validating, qmb20WCNotOver8.Validating, _
    qmb20WCNotOver10.Validating, qmb20WCNotOver11.Validating, qmb20WCNotOver12.Validating, qmb20WCNotOver13.Validating, qmb20WCNotOver14.Validating, _
    qmb20WCNotOver15.Validating, qmb20WCNotOver16.Validating, qmb20WCNotOver17.Validating, qmb20WCNotOver18.Validating, _
    qmb20WCNotOver20.Validating, qmb20WCNotOver21.Validating, qmb20WCNotOver22.Validating, qmb20WCNotOver23.Validating, qmb20WCNotOver24.Validating, _
    qmb20WCNotOver25.Validating, qmb20WCNotOver26.Validating, qmb20WCNotOver27.Validating, qmb20WCNotOver28.Validating

        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            ' Cast to a money box, so that the code will work
            Dim qmb As TELTANORMoneyTextBoxControl = CType(sender, TELTANORMoneyTextBoxControl)
            Dim intControlNumber As Integer
            ' For example, qmb20WCNotOver12 gives 13, which falls in the 11 to 19 range and so
            ' goes to WitholdMarriedNew.
            intControlNumber = CInt(qmb.Name.Replace("qmb20WCNotOver", "")) + 1
            Dim Over As TELTANORMoneyTextBoxControl
            Dim lblOver As TELTANORLabel

            ' The range split matches the WS handler, so both sets of panels must keep the same
            ' numbering.
            If intControlNumber < 10 Then
                Over = CType(WitholdSingleNew.Controls("qmb20WCOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdSingleNew.Controls("ql20WCOver" & intControlNumber.ToString), TELTANORLabel)

            ElseIf intControlNumber < 20 Then
                Over = CType(WitholdMarriedNew.Controls("qmb20WCOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdMarriedNew.Controls("ql20WCOver" & intControlNumber.ToString), TELTANORLabel)

            Else
                Over = CType(WitholdHOHNew.Controls("qmb20WCOver" & intControlNumber.ToString), TELTANORMoneyTextBoxControl)
                lblOver = CType(WitholdHOHNew.Controls("ql20WCOver" & intControlNumber.ToString), TELTANORLabel)

            End If

            ' This uses the same "0"-prefixed conversion and exact dblAmt comparison as the WS
            ' handler, so an empty box compares as 0.
            If (CDbl(0 & qmb.Text) = dblAmt) Then
                Over.ClipText = "0"
                lblOver.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                Over.ClipText = qmb.Text
                lblOver.Text = qmb.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Each Txfit00 handler is wired to one control and writes into the Over box and label whose
    ''' number is one higher.
    ''' </summary>
    Private Sub qmbTxfit00NotOver0_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver0.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            ' Both operands are strings, so + concatenates here just as & does above. For example,
            ' "" becomes "0" and converts to 0.
            If CDbl("0" + qmbTxfit00NotOver0.Text) = dblAmt Then
                ' The colon puts two statements on one line, setting both the box and the label to
                ' "0".
                qmbTxfit00Over1.ClipText = "0" : qlTxfit00Over1.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over1.ClipText = qmbTxfit00NotOver0.Text
                qlTxfit00Over1.Text = qmbTxfit00NotOver0.Text

            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver1.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver1.Text) = dblAmt Then
                qmbTxfit00Over2.ClipText = "0" : qlTxfit00Over2.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over2.ClipText = qmbTxfit00NotOver1.Text
                qlTxfit00Over2.Text = qmbTxfit00NotOver1.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver2.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver2.Text) = dblAmt Then
                qmbTxfit00Over3.ClipText = "0" : qlTxfit00Over3.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over3.ClipText = qmbTxfit00NotOver2.Text
                qlTxfit00Over3.Text = qmbTxfit00NotOver2.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver3.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver3.Text) = dblAmt Then
                qmbTxfit00Over4.ClipText = "0" : qlTxfit00Over4.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over4.ClipText = qmbTxfit00NotOver3.Text
                qlTxfit00Over4.Text = qmbTxfit00NotOver3.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver4.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver4.Text) = dblAmt Then
                qmbTxfit00Over5.ClipText = "0" : qlTxfit00Over5.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over5.ClipText = qmbTxfit00NotOver4.Text
                qlTxfit00Over5.Text = qmbTxfit00NotOver4.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver5.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver5.Text) = dblAmt Then
                qmbTxfit00Over6.ClipText = "0" : qlTxfit00Over6.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over6.ClipText = qmbTxfit00NotOver5.Text
                qlTxfit00Over6.Text = qmbTxfit00NotOver5.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver6.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver6.Text) = dblAmt Then
                qmbTxfit00Over7.ClipText = "0" : qlTxfit00Over7.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over7.ClipText = qmbTxfit00NotOver6.Text
                qlTxfit00Over7.Text = qmbTxfit00NotOver6.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver7.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver7.Text) = dblAmt Then
                qmbTxfit00Over8.ClipText = "0" : qlTxfit00Over8.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over8.ClipText = qmbTxfit00NotOver7.Text
                qlTxfit00Over8.Text = qmbTxfit00NotOver7.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' This is the last handler before the gap: NotOver8 feeds Over9. There is no NotOver9 handler,
    ''' so no handler here writes Over10.
    ''' </summary>
    Private Sub qmbTxfit00NotOver8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver8.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver8.Text) = dblAmt Then
                qmbTxfit00Over9.ClipText = "0" : qlTxfit00Over9.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over9.ClipText = qmbTxfit00NotOver8.Text
                qlTxfit00Over9.Text = qmbTxfit00NotOver8.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Numbering resumes after the gap, with NotOver10 feeding Over11.
    ''' </summary>
    Private Sub qmbTxfit00NotOver10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver10.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver10.Text) = dblAmt Then
                qmbTxfit00Over11.ClipText = "0" : qlTxfit00Over11.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over11.ClipText = qmbTxfit00NotOver10.Text
                qlTxfit00Over11.Text = qmbTxfit00NotOver10.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver11.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver11.Text) = dblAmt Then
                qmbTxfit00Over12.ClipText = "0" : qlTxfit00Over12.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over12.ClipText = qmbTxfit00NotOver11.Text
                qlTxfit00Over12.Text = qmbTxfit00NotOver11.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver12.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver12.Text) = dblAmt Then
                qmbTxfit00Over13.ClipText = "0" : qlTxfit00Over13.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over13.ClipText = qmbTxfit00NotOver12.Text
                qlTxfit00Over13.Text = qmbTxfit00NotOver12.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver13.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver13.Text) = dblAmt Then
                qmbTxfit00Over14.ClipText = "0" : qlTxfit00Over14.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over14.ClipText = qmbTxfit00NotOver13.Text
                qlTxfit00Over14.Text = qmbTxfit00NotOver13.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver14_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver14.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver14.Text) = dblAmt Then
                qmbTxfit00Over15.ClipText = "0" : qlTxfit00Over15.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over15.ClipText = qmbTxfit00NotOver14.Text
                qlTxfit00Over15.Text = qmbTxfit00NotOver14.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver15.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver15.Text) = dblAmt Then
                qmbTxfit00Over16.ClipText = "0" : qlTxfit00Over16.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over16.ClipText = qmbTxfit00NotOver15.Text
                qlTxfit00Over16.Text = qmbTxfit00NotOver15.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver16.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver16.Text) = dblAmt Then
                qmbTxfit00Over17.ClipText = "0" : qlTxfit00Over17.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over17.ClipText = qmbTxfit00NotOver16.Text
                qlTxfit00Over17.Text = qmbTxfit00NotOver16.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub qmbTxfit00NotOver17_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver17.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver17.Text) = dblAmt Then
                qmbTxfit00Over18.ClipText = "0" : qlTxfit00Over18.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over18.ClipText = qmbTxfit00NotOver17.Text
                qlTxfit00Over18.Text = qmbTxfit00NotOver17.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' This is the last handler: NotOver18 feeds Over19, and nothing in this file writes a higher
    ''' Txfit00 Over box.
    ''' </summary>
    Private Sub qmbTxfit00NotOver18_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles qmbTxfit00NotOver18.Validating
        Try
            If Mode = DATA_FORM_MODE.BLANK_MODE Then Exit Sub
            If CDbl("0" + qmbTxfit00NotOver18.Text) = dblAmt Then
                qmbTxfit00Over19.ClipText = "0" : qlTxfit00Over19.Text = "0"
            Else
                ' Set the clip text on the Over textbox
                qmbTxfit00Over19.ClipText = qmbTxfit00NotOver18.Text
                qlTxfit00Over19.Text = qmbTxfit00NotOver18.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " AddTT01 Subform Event Handler "

    ''' <summary>
    ''' Shows the add dialog modally. The cancel path is handled through the dialog's
    ''' AddTT01Cancelled event rather than a return value.
    ''' </summary>
    Private Sub AddTT01()
        ' The dialog is created once and reused on later calls, so its event wiring and
        ' OriginalTaxTable persist between openings.
        If _frmAddTT01 Is Nothing Then _frmAddTT01 = New frmAddTT01
        ' Set the original code for the state
        With _frmAddTT01
            ' The current selection is stored before the dialog opens so the cancel handler can
            ' restore it afterwards.
            .OriginalTaxTable = qddSiblings.Text
            ' The dialog receives the same item list and current text that qddSiblings holds at
            ' this moment.
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            ' ShowDialog blocks until the dialog closes, so the cancel event fires before this
            ' method returns.
            .ShowDialog()
        End With
    End Sub

#End Region

#Region " Subform Events Handlers "

    ''' <summary>
    ''' On cancel the form returns to blank mode. If the list has entries, the original selection is
    ''' then restored and reloaded.
    ''' </summary>
    Private Sub _frmAddTT01_AddTT01Cancelled() Handles _frmAddTT01.AddTT01Cancelled

        ' if the form is closed, return to the blank mode
        Mode = DATA_FORM_MODE.BLANK_MODE
        ' See if any locality codes are listed.
        If qddSiblings.Items.Count > 0 Then
            ' The flag is cleared before reselecting, so the reselect and the commit call below
            ' run with it off.
            _IgnoreQddSiblingsChange = False

            ' This selects the entry whose text matches the value saved in AddTT01.
            SelectItemByString(qddSiblings, _frmAddTT01.OriginalTaxTable, True, True, -1)

            ' The selection was made in code, so the commit handler is called directly to run the
            ' same work a user's pick would. Its sender and event arguments are passed as Nothing.
            ' With an empty list this step is skipped and the form stays blank.
            Call qddSiblings_SelectionChangeCommitted(Nothing, Nothing)

        End If

    End Sub

#End Region

End Class
#End Region
