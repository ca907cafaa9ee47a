' Adapts the editor to the bonus type selected in qcmbType, and tracks unsaved edits through
' Me.Dirty. ProcessTypeValues reads the LevelFlag, RuleFlag, FTEFlag, ProrateFlag, TypeCode and
' NumberOfLevels columns from the selected DataRowView. From them it relabels the Level and Amount
' columns, enables or clears the dependent inputs, and sets up the twenty level, amount and BC
' rows. Setting values there can raise the change handlers below, so reconfiguring a type can
' itself mark the form dirty.
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Properties"

#End Region

#Region "Private Methods"
    Private Sub ProcessTypeValues()
        Dim intRow As Integer
        Dim drvType As DataRowView

        ' Labels return to their defaults first, so text from a previous type does not persist,
        ' even when nothing is selected.
        lblLevel1.Text = "Level"
        lblLevel2.Text = "Level"
        lblAmount1.Text = "Amount"
        lblAmount2.Text = "Amount"

        ' DirectCast accepts only a DataRowView or Nothing here; any other item type throws
        ' InvalidCastException.
        drvType = DirectCast(qcmbType.SelectedItem, DataRowView)
        If drvType Is Nothing = False Then
            If drvType("LevelFlag").ToString() = "M" Then
                lblLevel1.Text = "Month"
                lblLevel2.Text = "Month"
            ElseIf drvType("LevelFlag").ToString() = "Y" Then
                lblLevel1.Text = "Year"
                lblLevel2.Text = "Year"
            End If
            ' CBool throws if the flag column holds DBNull or text that cannot convert.
            If CBool(drvType("RuleFlag")) Then
                qcmbRule.Enabled = True
            Else
                ' The rule selection is cleared to " " before the combo is disabled, so a disabled
                ' combo keeps no rule from the previous type.
                qcmbRule.SelectedValue = " "
                qcmbRule.Enabled = False
            End If
            If CBool(drvType("FTEFlag")) Then
                qchkUseFTE.Enabled = True
            Else
                qchkUseFTE.Enabled = False
                qchkUseFTE.Checked = False
            End If
            If CBool(drvType("ProrateFlag")) Then
                qchkProrate.Enabled = True
            Else
                qchkProrate.Enabled = False
                qchkProrate.Checked = False
            End If
            ' A "PD" LevelFlag matches neither "M" nor "Y" above, so its level labels stay "Level"
            ' while its amount labels change.
            If drvType("LevelFlag").ToString() = "PD" Then
                lblAmount1.Text = "P-D Days"
                lblAmount2.Text = "P-D Days"
            End If
            ' Trim lets padded codes such as "PD " still match these cases.
            Select Case Trim(drvType("TypeCode").ToString())
                Case "LG", "DG", "PD", "PDM"
                    qcmbDP.SelectedValue = " "
                    qcmbDP.Enabled = False
                Case Else
                    ' DP resets to "D" only when it was disabled. Switching from "LG" to another
                    ' type therefore yields "D", while switching between two unlisted types keeps
                    ' the user's choice.
                    If qcmbDP.Enabled = False Then
                        qcmbDP.Enabled = True
                        qcmbDP.SelectedValue = "D"
                    Else
                        'Do nothing
                    End If
            End Select
            For intRow = 1 To 20
                ' Controls.Item looks only at the form's direct children and returns Nothing for a
                ' missing name, which would fail at the first property set below.
                Dim qtxtLevel As TELTANORTextBox = DirectCast(Me.Controls.Item("qtxtLevel" + intRow.ToString()), TELTANORTextBox)
                Dim qtxtAmount As TELTANORTextBox = DirectCast(Me.Controls.Item("qtxtAmount" + intRow.ToString()), TELTANORTextBox)
                Dim qcmbBC As TELTANORComboBox = DirectCast(Me.Controls.Item("qcmbBC" + intRow.ToString()), TELTANORComboBox)
                ' Zero levels clears and locks all twenty rows.
                If CInt(drvType("NumberOfLevels").ToString()) = 0 Then
                    qtxtLevel.Enabled = False
                    qtxtLevel.Text = ""
                    qtxtAmount.Enabled = False
                    qtxtAmount.Text = ""
                    qcmbBC.Enabled = False
                    qcmbBC.SelectedValue = ""
                    qtxtLevel.Editable = False
                    qtxtAmount.Editable = False
                    qcmbBC.Editable = False
                ElseIf CInt(drvType("NumberOfLevels").ToString()) = 1 OrElse CInt(drvType("NumberOfLevels").ToString()) = 5 OrElse CInt(drvType("NumberOfLevels").ToString()) = 20 Then
                    If CInt(drvType("NumberOfLevels").ToString()) >= intRow Then
                        ' Level text is editable only for Year or Month types. Active rows keep
                        ' their existing text.
                        If drvType("LevelFlag").ToString() = "Y" OrElse drvType("LevelFlag").ToString() = "M" Then
                            qtxtLevel.Enabled = True
                            qtxtLevel.Editable = True
                        Else
                            qtxtLevel.Enabled = False
                            qtxtLevel.Editable = False
                        End If
                        qtxtAmount.Enabled = True
                        qcmbBC.Enabled = True
                        qtxtAmount.Editable = True
                        qcmbBC.Editable = True
                    Else
                        qtxtLevel.Enabled = False
                        qtxtLevel.Text = ""
                        qtxtAmount.Enabled = False
                        qtxtAmount.Text = ""
                        qcmbBC.Enabled = False
                        qcmbBC.SelectedValue = ""
                        qtxtLevel.Editable = False
                        qtxtAmount.Editable = False
                        qcmbBC.Editable = False
                    End If
                End If
            Next
        Else
            'Do nothing
        End If
    End Sub
#End Region

#Region "Event Handling"
    Private Sub qcmbPayrollLoad_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbPayrollLoad.SelectedValueChanged
        ' Dirty is set even when SelectedValue is Nothing. The pay type is enabled only for the
        ' "I" load value.
        If Not qcmbPayrollLoad.SelectedValue Is Nothing Then
            If qcmbPayrollLoad.SelectedValue.ToString() = "I" Then
                qcmbPayType.Enabled = True
            Else
                qcmbPayType.Enabled = False
            End If
        End If
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' This one handler marks the form dirty for every listed text box, including all twenty level
    ''' boxes.
    ''' </summary>
    Private Sub qtxtLevel1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtCode.TextChanged, txtFY.TextChanged, qtxtInclHist.TextChanged, qtxtRFU1.TextChanged, qtxtRFU2.TextChanged, qtxtLevel1.TextChanged, qtxtLevel2.TextChanged, qtxtLevel4.TextChanged, qtxtLevel3.TextChanged, qtxtLevel6.TextChanged, qtxtLevel5.TextChanged, qtxtLevel8.TextChanged, qtxtLevel7.TextChanged, qtxtLevel10.TextChanged, qtxtLevel9.TextChanged, qtxtLevel20.TextChanged, qtxtLevel19.TextChanged, qtxtLevel18.TextChanged, qtxtLevel17.TextChanged, qtxtLevel16.TextChanged, qtxtLevel15.TextChanged, qtxtLevel14.TextChanged, qtxtLevel13.TextChanged, qtxtLevel12.TextChanged, qtxtLevel11.TextChanged, qtxtAbbr.TextChanged
        Me.Dirty = True
    End Sub

    Private Sub qchkProrate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qchkProrate.CheckedChanged, qchkUseFTE.CheckedChanged, qchkAddBase.CheckedChanged, qchkAddBaseInclude.CheckedChanged
        Me.Dirty = True
    End Sub

    Private Sub qcmbRule_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbRule.SelectedValueChanged, qcmbBonusClass.SelectedValueChanged, qcmbPayType.SelectedValueChanged, qcmbDefaultBonus.SelectedValueChanged
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' Typing in the combo and changing its selection both set Dirty, and setting it twice is
    ''' harmless.
    ''' </summary>
    Private Sub qcmbDefaultBonus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbDefaultBonus.TextChanged
        Me.Dirty = True
    End Sub

    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        ' Upper-casing happens after validation, so Validating logic sees the typed case.
        ' Assigning Text raises TextChanged, which sets Dirty again.
        txtCode.Text = txtCode.Text.ToUpper()
    End Sub
#End Region

End Class
