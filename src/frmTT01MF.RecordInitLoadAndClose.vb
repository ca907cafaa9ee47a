' Part of the frmTT01MF form that prepares a TXFIT00 record, handles form loading and guards
' closing. InitTT01Structure gives every field a non-null starting value and builds the 30-row
' status tables, grouped as three blocks of ten rows tagged "s", "m" and "h", plus the 10-row NRA
' tables. Load copies the visibility of the main form's hidden panel onto TextBox1, raises the
' amount limit for a "QDBI" server, and then right-aligns the money boxes. FormClosing reads the
' shared Dirty flag to decide whether to ask before letting the form close.
Imports VelriLia.EntryPoint

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements VelriLia._IComplicatedMasterFile

    ''' <summary>
    ''' The record is passed ByRef, so the new arrays and values reach the caller's variable even if
    ''' TXFIT00 is a value type. Any arrays the record already held are replaced, not cleared.
    ''' </summary>
    Private Sub InitTT01Structure(ByRef temptxfit00 As TELTANORSystem.Databases.PERPAY.TXFIT00)
        'Initialize all the fields - since MSDE will not pass us NULLs.

        'TXFIT0
        'Not displayed or input
        temptxfit00.Txfit00AuditDate = zerodate
        temptxfit00.Txfit00AuditId = ""
        temptxfit00.Txfit00Comment = ""
        temptxfit00.Txfit00EffDate = zerodate

        temptxfit00.Txfit00EicAMax = 0.0
        temptxfit00.Txfit00EicAMaxAmt = 0.0
        temptxfit00.Txfit00EicAMaxPct = 0.0
        temptxfit00.Txfit00EicAMin = 0.0
        temptxfit00.Txfit00EicAMinPct = 0.0
        temptxfit00.Txfit00EicBMax = 0.0
        temptxfit00.Txfit00EicBMaxAmt = 0.0
        temptxfit00.Txfit00EicBMaxPct = 0.0
        temptxfit00.Txfit00EicBMin = 0.0
        temptxfit00.Txfit00EicBMinPct = 0.0

        ' A VB array bound is the upper index, so (29) gives 30 slots (0 to 29) and (9) gives 10
        ' slots. The fill loops below depend on these exact bounds.
        temptxfit00.Txfit00MStat = New String(29) {}
        temptxfit00.Txfit00NotOver = New Double(29) {}
        temptxfit00.Txfit00Over = New Double(29) {}
        temptxfit00.Txfit00TaxPct = New Double(29) {}
        ' TaxBase is not in the zeroing loop, but a new Double array already holds 0.0 in every
        ' slot, so it still starts at zero. The same holds for NraOver, NraNotOver and NraTaxBase.
        temptxfit00.Txfit00TaxBase = New Double(29) {}

        temptxfit00.Txfit00NraOver = New Double(9) {}
        temptxfit00.Txfit00NraNotOver = New Double(9) {}
        temptxfit00.Txfit00NraTaxPct = New Object(9) {}
        temptxfit00.Txfit00NraTaxBase = New Double(9) {}
        ' The row index fixes the status. For example, row 14 falls in 10 to 19 and gets "m", and
        ' row 25 gets "h".
        For i = 0 To 9
            temptxfit00.Txfit00MStat(i) = "s"
        Next
        For i = 10 To 19
            temptxfit00.Txfit00MStat(i) = "m"
        Next
        For i = 20 To 29
            temptxfit00.Txfit00MStat(i) = "h"
        Next

        'Init arrays to zero
        For i = 0 To 29
            temptxfit00.Txfit00NotOver(i) = 0.0
            temptxfit00.Txfit00Over(i) = 0.0
            temptxfit00.Txfit00TaxPct(i) = 0.0
        Next
        For j As Integer = 0 To 9
            temptxfit00.Txfit00NraTaxPct(j) = 0.0
        Next
        temptxfit00.Txfit00NraFlag = ""
        temptxfit00.Txfit00NraWageAdj = 0.0
        temptxfit00.Txfit00NraSupRate = 0.0

        temptxfit00.Txfit00NeicAMax = 0.0
        temptxfit00.Txfit00NeicAMaxAmt = 0.0
        temptxfit00.Txfit00NeicAMaxPct = 0.0
        temptxfit00.Txfit00NeicAMin = 0.0
        temptxfit00.Txfit00NeicAMinPct = 0.0
        temptxfit00.Txfit00NeicBMax = 0.0
        temptxfit00.Txfit00NeicBMaxAmt = 0.0
        temptxfit00.Txfit00NeicBMaxPct = 0.0
        temptxfit00.Txfit00NeicBMin = 0.0
        temptxfit00.Txfit00NeicBMinPct = 0.0
        temptxfit00.Txfit00NeicCMax = 0.0
        temptxfit00.Txfit00NeicCMaxAmt = 0.0
        temptxfit00.Txfit00NeicCMaxPct = 0.0
        temptxfit00.Txfit00NeicCMin = 0.0
        temptxfit00.Txfit00NeicCMinPct = 0.0
        ' NeicFlag starts as two blanks, while NraFlag starts empty. Code that compares either
        ' flag must expect exactly these values.
        temptxfit00.Txfit00NeicFlag = "  "
        temptxfit00.Txfit00WhAllow = 0.0

        'Withold 2020 changes
        temptxfit00.Txfit0020WSMStat = New String(29) {}
        temptxfit00.Txfit0020WSOver = New Double(29) {}
        temptxfit00.Txfit0020WSNotOver = New Double(29) {}
        temptxfit00.Txfit0020WSTaxBase = New Double(29) {}
        temptxfit00.Txfit0020WSTaxPct = New Double(29) {}
        temptxfit00.Txfit0020WSWageExcd = New Double(29) {}
        temptxfit00.Txfit0020WCMStat = New String(29) {}
        temptxfit00.Txfit0020WCOver = New Double(29) {}
        temptxfit00.Txfit0020WCNotOver = New Double(29) {}
        temptxfit00.Txfit0020WCTaxBase = New Double(29) {}
        temptxfit00.Txfit0020WCTaxPct = New Double(29) {}
        temptxfit00.Txfit0020WCWageExcd = New Double(29) {}

        ' Both status arrays are filled in the same loops, so row i describes the same status in
        ' the WS set and the WC set.
        For i = 0 To 9
            temptxfit00.Txfit0020WSMStat(i) = "s"
            temptxfit00.Txfit0020WCMStat(i) = "s"
        Next
        For i = 10 To 19
            temptxfit00.Txfit0020WSMStat(i) = "m"
            temptxfit00.Txfit0020WCMStat(i) = "m"
        Next
        For i = 20 To 29
            temptxfit00.Txfit0020WSMStat(i) = "h"
            temptxfit00.Txfit0020WCMStat(i) = "h"
        Next

    End Sub

    Private Sub frmTT01MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim strError As String = ""
            ' Answering Yes means "return and save", so Cancel is set to True to keep the form
            ' open. Answering No lets it close and drops the changes.
            If Dirty Then
                ' strError is always empty here, so the title reads "Confirm Closing " followed by
                ' nothing.
                If MessageBox.Show("The data on this form has been changed." + ControlChars.NewLine + "Do you wish to return and save your changes?", _
                                   "Confirm Closing " + strError, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If
        Catch oExcept As Exception
            'do nothing
        End Try
    End Sub

    Private Sub frmTT01MF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TextBox1 is visible only when the main form's hidden panel is visible.
        TextBox1.Visible = _mainForm.pnlHidden.Visible
        If _MySocketProxy.ServerDataType = "QDBI" Then
            ' dblamt is assigned before ResizeAmountFields runs, so that call sees the larger
            ' limit.
            dblamt = 9999999.0
            ResizeAmountFields()
        End If
        ' Alignment is reset for every server type, and only after any resizing has finished.
        ResetAllignment()
    End Sub

    ''' <summary>
    ''' The function always returns an empty string, and Load ignores the result.
    ''' </summary>
    Private Function ResetAllignment() As String
        qmbTxfit00WhAllow.TextAlign = HorizontalAlignment.Right
        qmbTxfit00SupRate.TextAlign = HorizontalAlignment.Right
        qmbTxfit002020MAdjust.TextAlign = HorizontalAlignment.Right
        qmbTxfit002020SAdjust.TextAlign = HorizontalAlignment.Right
        ' DirectCast throws on any control that is not a money text box, such as a label, and the
        ' empty Catch skips it. Only direct children of each group are visited, so money boxes
        ' nested inside another container keep their alignment.
        For Each ctl As Control In GroupBox2.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In GroupBox3.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In GroupBox4.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In WitholdSingleOld.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception
            End Try
        Next
        For Each ctl As Control In WitholdSingleNew.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In WitholdMarriedOld.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In WitholdMarriedNew.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In WitholdHOHOld.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In WitholdHOHNew.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In GroupBox7.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        For Each ctl As Control In GroupBox6.Controls
            Try
                DirectCast(ctl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl).TextAlign = HorizontalAlignment.Right
            Catch ex As Exception

            End Try
        Next
        Return ""
    End Function

End Class
