' Configures amount-entry limits and handles the toolbar, menu, list and validation events of the
' frmTT01MF tax-table form. The Mode property steers every path: the Add, Change and Inspect
' clicks set it, the save handlers pick the add or update routine from it, and the validation and
' list handlers do nothing in inspect mode. A committed choice in qddSiblings flows into
' LoadRecord, which takes the effective date from the start of the list text and then calls
' GetFederalTaxTables. The Dirty flag is read both by the caption repaint and by the inspect
' confirmation, so they agree on whether there are unsaved edits.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.FixedLengthSpecialFormatString
Imports TELTANORSystem.GUI
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.DateTimeFormatting
Imports TELTANORSystem.GUI.Support
Imports TELTANORSystem.CoreRoutines

Partial Public Class frmTT01MF
  Inherits System.Windows.Forms.Form
  Implements _IComplicatedMasterFile

#Region " Form Level Storage Variables "

#End Region

#Region " Form Tasks "
  ''' <summary>
  ''' Puts the same entry limits, MaxAmount 9999999.99 and MaxLength 12, on the fixed amount boxes
  ''' and then, by built-up names, on the six withholding panels. The returned string is always
  ''' empty, so a caller cannot tell from it whether any box was set.
  ''' </summary>
  Private Function ResizeAmountFields() As String

    ' Each named box in this first block gets only its amount ceiling here. The matching length
    ' limits follow in the next block.
    qmbTxfit00WhAllow.MaxAmount = 9999999.99
    qmbTxfit00EicAMin.MaxAmount = 9999999.99
    qmbTxfit00EicAMax.MaxAmount = 9999999.99
    qmbTxfit00EicAMaxAmt.MaxAmount = 9999999.99
    qmbTxfit00EicAMin_Over.MaxAmount = 9999999.99
    qmbTxfit00EicBMin.MaxAmount = 9999999.99
    qmbTxfit00EicBMax.MaxAmount = 9999999.99
    qmbTxfit00EicBMaxAmt.MaxAmount = 9999999.99
    qmbTxfit00NotOver0.MaxAmount = 9999999.99
    qmbTxfit00NotOver1.MaxAmount = 9999999.99
    qmbTxfit00NotOver2.MaxAmount = 9999999.99
    qmbTxfit00NotOver3.MaxAmount = 9999999.99
    qmbTxfit00NotOver4.MaxAmount = 9999999.99
    qmbTxfit00NotOver5.MaxAmount = 9999999.99
    qmbTxfit00NotOver6.MaxAmount = 9999999.99
    qmbTxfit00NotOver7.MaxAmount = 9999999.99
    qmbTxfit00NotOver8.MaxAmount = 9999999.99
    qmbTxfit00NotOver9.MaxAmount = 9999999.99
    qmbTxfit00TaxBase2.MaxAmount = 9999999.99
    qmbTxfit00TaxBase3.MaxAmount = 9999999.99
    qmbTxfit00TaxBase4.MaxAmount = 9999999.99
    qmbTxfit00TaxBase5.MaxAmount = 9999999.99
    qmbTxfit00TaxBase6.MaxAmount = 9999999.99
    qmbTxfit00TaxBase7.MaxAmount = 9999999.99
    qmbTxfit00TaxBase8.MaxAmount = 9999999.99
    qmbTxfit00TaxBase9.MaxAmount = 9999999.99
    qmbTxfit00NotOver10.MaxAmount = 9999999.99
    qmbTxfit00NotOver11.MaxAmount = 9999999.99
    qmbTxfit00NotOver12.MaxAmount = 9999999.99
    qmbTxfit00NotOver13.MaxAmount = 9999999.99
    qmbTxfit00NotOver14.MaxAmount = 9999999.99
    qmbTxfit00NotOver15.MaxAmount = 9999999.99
    qmbTxfit00NotOver16.MaxAmount = 9999999.99
    qmbTxfit00NotOver17.MaxAmount = 9999999.99
    qmbTxfit00NotOver18.MaxAmount = 9999999.99
    qmbTxfit00NotOver19.MaxAmount = 9999999.99
    qmbTxfit00TaxBase12.MaxAmount = 9999999.99
    qmbTxfit00TaxBase13.MaxAmount = 9999999.99
    qmbTxfit00TaxBase14.MaxAmount = 9999999.99
    qmbTxfit00TaxBase15.MaxAmount = 9999999.99
    qmbTxfit00TaxBase16.MaxAmount = 9999999.99
    qmbTxfit00TaxBase17.MaxAmount = 9999999.99
    qmbTxfit00TaxBase18.MaxAmount = 9999999.99
    qmbTxfit00TaxBase19.MaxAmount = 9999999.99
    qmbTxfit00NraWageAdj.MaxAmount = 9999999.99
    qmbTxfit00NraWageAdj2020.MaxAmount = 9999999.99
    qmbTxfit002020SAdjust.MaxAmount = 9999999.99
    qmbTxfit002020MAdjust.MaxAmount = 9999999.99

    ' The Neic boxes get the same ceiling as the fields above them.
    qmbTxfit00NeicAMin.MaxAmount = 9999999.99
    qmbTxfit00NeicAMax.MaxAmount = 9999999.99
    qmbTxfit00NeicAMaxAmt.MaxAmount = 9999999.99
    qmbTxfit00NeicBMin.MaxAmount = 9999999.99
    qmbTxfit00NeicBMax.MaxAmount = 9999999.99
    qmbTxfit00NeicBMaxAmt.MaxAmount = 9999999.99
    qmbTxfit00NeicCMin.MaxAmount = 9999999.99
    qmbTxfit00NeicCMax.MaxAmount = 9999999.99
    qmbTxfit00NeicCMaxAmt.MaxAmount = 9999999.99

    ' MaxLength caps how many characters can be typed, while MaxAmount caps the value, so both are
    ' set on each box.
    qmbTxfit00WhAllow.MaxLength = 12
    qmbTxfit00EicAMin.MaxLength = 12
    qmbTxfit00EicAMax.MaxLength = 12
    qmbTxfit00EicAMaxAmt.MaxLength = 12
    qmbTxfit00EicBMin.MaxLength = 12
    qmbTxfit00EicBMax.MaxLength = 12
    qmbTxfit00EicBMaxAmt.MaxLength = 12
    qmbTxfit00NotOver0.MaxLength = 12
    qmbTxfit00NotOver1.MaxLength = 12
    qmbTxfit00NotOver2.MaxLength = 12
    qmbTxfit00NotOver3.MaxLength = 12
    qmbTxfit00NotOver4.MaxLength = 12
    qmbTxfit00NotOver5.MaxLength = 12
    qmbTxfit00NotOver6.MaxLength = 12
    qmbTxfit00NotOver7.MaxLength = 12
    qmbTxfit00NotOver8.MaxLength = 12
    qmbTxfit00NotOver9.MaxLength = 12
    qmbTxfit00TaxBase2.MaxLength = 12
    qmbTxfit00TaxBase3.MaxLength = 12
    qmbTxfit00TaxBase4.MaxLength = 12
    qmbTxfit00TaxBase5.MaxLength = 12
    qmbTxfit00TaxBase6.MaxLength = 12
    qmbTxfit00TaxBase7.MaxLength = 12
    qmbTxfit00TaxBase8.MaxLength = 12
    qmbTxfit00TaxBase9.MaxLength = 12
    qmbTxfit00NotOver10.MaxLength = 12
    qmbTxfit00NotOver11.MaxLength = 12
    qmbTxfit00NotOver12.MaxLength = 12
    qmbTxfit00NotOver13.MaxLength = 12
    qmbTxfit00NotOver14.MaxLength = 12
    qmbTxfit00NotOver15.MaxLength = 12
    qmbTxfit00NotOver16.MaxLength = 12
    qmbTxfit00NotOver17.MaxLength = 12
    qmbTxfit00NotOver18.MaxLength = 12
    qmbTxfit00NotOver19.MaxLength = 12
    qmbTxfit00TaxBase12.MaxLength = 12
    qmbTxfit00TaxBase13.MaxLength = 12
    qmbTxfit00TaxBase14.MaxLength = 12
    qmbTxfit00TaxBase15.MaxLength = 12
    qmbTxfit00TaxBase16.MaxLength = 12
    qmbTxfit00TaxBase17.MaxLength = 12
    qmbTxfit00TaxBase18.MaxLength = 12
    qmbTxfit00TaxBase19.MaxLength = 12
    qmbTxfit00NraWageAdj.MaxLength = 12
    qmbTxfit00NraWageAdj2020.MaxLength = 12
    qmbTxfit002020SAdjust.MaxLength = 12
    qmbTxfit002020MAdjust.MaxLength = 12

    qmbTxfit00NeicAMin.MaxLength = 12
    qmbTxfit00NeicAMax.MaxLength = 12
    qmbTxfit00NeicAMaxAmt.MaxLength = 12
    qmbTxfit00NeicBMin.MaxLength = 12
    qmbTxfit00NeicBMax.MaxLength = 12
    qmbTxfit00NeicBMaxAmt.MaxLength = 12
    qmbTxfit00NeicCMin.MaxLength = 12
    qmbTxfit00NeicCMax.MaxLength = 12
    qmbTxfit00NeicCMaxAmt.MaxLength = 12

    Dim strControlName As String
    Dim intCount As Integer

    ' Each pass builds control names from the counter, and an offset picks the group: plus 10 for
    ' the married panels and plus 20 for the HOH panels. For example, a count of 3 gives
    ' qmb20WSOver3 on WitholdSingleOld, qmb20WSOver13 on WitholdMarriedOld and qmb20WSOver23 on
    ' WitholdHOHOld. Controls.Item(key) searches only the direct children of each panel, so every
    ' built name must exist there.
    For intCount = 0 To 9
      strControlName = ""

      ' The Over boxes are numbered from 1 on each panel, so a count of 0 skips this block and
      ' only the NotOver boxes are set for it.
      If intCount <> 0 Then
        strControlName = "qmb20WSOver" & intCount.ToString
        ' The cast assumes the named child is a TELTANORMoneyTextBoxControl, because the With
        ' block sets properties of that type.
        With DirectCast(WitholdSingleOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With

        strControlName = "qmb20WCOver" & intCount.ToString
        With DirectCast(WitholdSingleNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With


        ' The married panels use the same numbering shifted by ten, so counts 1 to 9 reach Over11
        ' through Over19.
        strControlName = "qmb20WSOver" & (intCount + 10).ToString
        With DirectCast(WitholdMarriedOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With

        strControlName = "qmb20WCOver" & (intCount + 10).ToString
        With DirectCast(WitholdMarriedNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With


        ' The HOH panels are shifted by twenty, giving Over21 through Over29.
        strControlName = "qmb20WSOver" & (intCount + 20).ToString
        With DirectCast(WitholdHOHOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With

        strControlName = "qmb20WCOver" & (intCount + 20).ToString
        With DirectCast(WitholdHOHNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
          .MaxLength = 12
          .MaxAmount = 9999999.99
        End With
      End If

      ' NotOver boxes exist for every count from 0 to 9, giving 0 to 9, 10 to 19 and 20 to 29
      ' across the three groups.
      strControlName = "qmb20WSNotOver" & intCount.ToString
      With DirectCast(WitholdSingleOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCNotOver" & intCount.ToString
      With DirectCast(WitholdSingleNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With


      strControlName = "qmb20WSNotOver" & (intCount + 10).ToString
      With DirectCast(WitholdMarriedOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCNotOver" & (intCount + 10).ToString
      With DirectCast(WitholdMarriedNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WSNotOver" & (intCount + 20).ToString
      With DirectCast(WitholdHOHOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCNotOver" & (intCount + 20).ToString
      With DirectCast(WitholdHOHNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      ' TaxBase boxes start at 2, so counts 0 and 1 stop here. This block has to stay after the
      ' Over and NotOver blocks, or those boxes would be skipped for the first two counts.
      If intCount = 0 OrElse intCount = 1 Then Continue For

      ' For a count of 2 this sets qmb20WSTaxBase2, and below it TaxBase12 and TaxBase22 on the
      ' married and HOH panels.
      strControlName = "qmb20WSTaxBase" & intCount.ToString
      With DirectCast(WitholdSingleOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCTaxBase" & intCount.ToString
      With DirectCast(WitholdSingleNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With


      strControlName = "qmb20WSTaxBase" & (intCount + 10).ToString
      With DirectCast(WitholdMarriedOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCTaxBase" & (intCount + 10).ToString
      With DirectCast(WitholdMarriedNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WSTaxBase" & (intCount + 20).ToString
      With DirectCast(WitholdHOHOld.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

      strControlName = "qmb20WCTaxBase" & (intCount + 20).ToString
      With DirectCast(WitholdHOHNew.Controls.Item(strControlName), TELTANORMoneyTextBoxControl)
        .MaxLength = 12
        .MaxAmount = 9999999.99
      End With

    Next

    ' The result is a constant empty string, whatever was set above.
    Return ""
  End Function
#End Region

#Region " Form Events "
  ''' <summary>
  ''' The caption is rebuilt on every repaint, so it gains or drops the trailing asterisk as Dirty
  ''' changes, once the form next paints.
  ''' </summary>
  Private Sub frmTT01MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    If Dirty Then
      CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
    Else
      CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
    End If
  End Sub

  ''' <summary>
  ''' The toolbar button and the menu item share this handler, so both clear the form in the same
  ''' way.
  ''' </summary>
  Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
    ClearForm()
  End Sub

  Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' The flag is reset before the save so that a result from an earlier save cannot carry over. In
  ''' inspect mode neither branch runs, so the flag stays False.
  ''' </summary>
  Private Sub SaveandStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
    _SaveSuceeded = False

    ' The mode alone picks between inserting a new table and updating the loaded one.
    If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
      AddFederalTaxTable()
    ElseIf Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
      UpdateFederalTaxTable()
    End If
  End Sub

  ''' <summary>
  ''' PerformClick runs the save-and-stay handler synchronously, so the flag is already set when it
  ''' is tested below. The form closes only when that save left the flag True.
  ''' </summary>
  Private Sub SaveandReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
    tsbSaveandStay.PerformClick()
    If _SaveSuceeded Then Close()
  End Sub

  ''' <summary>
  ''' When there are unsaved edits, only an answer other than Yes drops them. It switches to inspect
  ''' mode and reloads the tables from storage. Answering Yes leaves the mode unchanged so the user
  ''' can still save.
  ''' </summary>
  Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
    If Dirty Then
      If MessageBox.Show( _
        "The data on this form has been changed." & vbNewLine _
        & "Do you wish to return and save your changes?", _
        "Confirm Cancel Changes", _
        MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
        Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
        LoadFederalTaxTables()
      End If
    Else
      ' With no edits, the mode switches without a reload, because the fields already hold the
      ' stored data.
      Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
    End If
  End Sub

  ''' <summary>
  ''' The mode changes here and nothing is reloaded, so editing starts from the values already
  ''' shown.
  ''' </summary>
  Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
    Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE
  End Sub

  ''' <summary>
  ''' The mode is set to add before AddTT01 runs, so that routine runs with add mode already in
  ''' effect.
  ''' </summary>
  Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
    Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
    AddTT01()
  End Sub

  Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
    ' PrintForm receives the form itself, so it prints what the form currently shows.
    Call PrintForm(Me)
  End Sub

  ''' <summary>
  ''' A committed choice reloads the record only in inspect mode and only while both suppression
  ''' flags are False. This keeps a list change from discarding edits in add or change mode.
  ''' </summary>
  Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
    If Not _IgnoreQddSiblingsChange AndAlso Not _GettingTT01Tables AndAlso Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then LoadRecord()
  End Sub

  ''' <summary>
  ''' Reads the effective date from the selected sibling's text and then fetches the tables for that
  ''' date. An entry that does not parse as a date blanks the form instead.
  ''' </summary>
  Private Sub LoadRecord()
    Dim dtmEffDate As DateTime
    Dim strEffDate As String

    ' InStr is 1-based and points at the space before the colon, so Left keeps the date plus that
    ' space, and Trim removes the space. For a ten-character date part, InStr gives 11 and Left
    ' takes 11 characters. With no " : " in the text, InStr gives 0 and the result is an empty
    ' string.
    strEffDate = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim

    ' An empty or unparsable date part clears the form, the label and the date picker, then leaves
    ' without fetching any tables.
    If Not IsDate(strEffDate) Then
      ClearForm()
      SetSiblingsLabel()
      qdpTxfit00EffDate.ClearDate()
      qlTxfit00EffDate.Text = ""
      Exit Sub
    Else
      ' The picker and label are filled before GetFederalTaxTables is called.
      dtmEffDate = CDate(strEffDate)
      qdpTxfit00EffDate.Value = dtmEffDate
      qlTxfit00EffDate.Text = FormatTELTANORDate(dtmEffDate)
    End If

    GetFederalTaxTables()
  End Sub

  ''' <summary>
  ''' The handlers from here to the end copy a field's text into companion controls when focus
  ''' leaves the field. They do nothing in inspect mode, where no edits can be made. They never set
  ''' e.Cancel, so they never hold focus, and any exception during the copy is swallowed.
  ''' </summary>
  Private Sub qmbTxfit00NeicAMaxAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicAMaxAmt.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      ' The _Also box is filled with ClipText from this field's Text, so the two show the same
      ' amount.
      qmbTxfit00NeicAMaxAmt_Also.ClipText = qmbTxfit00NeicAMaxAmt.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicBMaxAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicBMaxAmt.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicBMaxAmt_Also.ClipText = qmbTxfit00NeicBMaxAmt.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicCMaxAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicCMaxAmt.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicCMaxAmt_Also.ClipText = qmbTxfit00NeicCMaxAmt.Text
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' A Max field feeds two mirrors: an _Over money box and a label, both from the same text.
  ''' </summary>
  Private Sub qmbTxfit00NeicAMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicAMax.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicAMax_Over.ClipText = qmbTxfit00NeicAMax.Text
      qlTxfit00NeicAMax_Over.Text = qmbTxfit00NeicAMax.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicBMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicBMax.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicBMax_Over.ClipText = qmbTxfit00NeicBMax.Text
      qlTxfit00NeicBMax_Over.Text = qmbTxfit00NeicBMax.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicCMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicCMax.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicCMax_Over.ClipText = qmbTxfit00NeicCMax.Text
      qlTxfit00NeicCMax_Over.Text = qmbTxfit00NeicCMax.Text
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Min fields have a single _Over mirror and no label.
  ''' </summary>
  Private Sub qmbTxfit00NeicAMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicAMin.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicAMin_Over.ClipText = qmbTxfit00NeicAMin.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicBMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicBMin.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicBMin_Over.ClipText = qmbTxfit00NeicBMin.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00NeicCMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00NeicCMin.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00NeicCMin_Over.ClipText = qmbTxfit00NeicCMin.Text
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' The Eic handlers follow the same pattern as the Neic handlers above, but cover only the A and
  ''' B sets.
  ''' </summary>
  Private Sub qmbTxfit00EicAMaxAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00EicAMaxAmt.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00EicAMaxAmt_Also.ClipText = qmbTxfit00EicAMaxAmt.Text
    Catch ex As Exception

    End Try
  End Sub

  Private Sub qmbTxfit00EicBMaxAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00EicBMaxAmt.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00EicBMaxAmt_Also.ClipText = qmbTxfit00EicBMaxAmt.Text
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' As with the Neic Max fields, both the _Over box and its label take the typed text.
  ''' </summary>
  Private Sub qmbTxfit00EicAMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00EicAMax.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00EicAMax_Over.ClipText = qmbTxfit00EicAMax.Text
      qlTxfit00EicAMax_Over.Text = qmbTxfit00EicAMax.Text
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Like the A handler above, this copies the same text to both the _Over box and its label.
  ''' </summary>
  Private Sub qmbTxfit00EicBMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbTxfit00EicBMax.Validating
    Try
      If Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then Exit Sub
      qmbTxfit00EicBMax_Over.ClipText = qmbTxfit00EicBMax.Text
      qlTxfit00EicBMax_Over.Text = qmbTxfit00EicBMax.Text
    Catch ex As Exception

    End Try
  End Sub
#End Region

End Class
