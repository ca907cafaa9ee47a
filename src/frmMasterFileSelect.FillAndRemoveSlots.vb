' Manages twenty numbered list boxes (qlstbx0 to qlstbx19) and twenty level labels that make up
' the "To" side of the selection form. The code hides unused slots, pushes typed entries into the
' boxes, copies a box's first entry into a text box, searches the boxes for a code and removes
' selected entries. btnRemove_Click chooses between two removal styles based on strMFType and
' strCallingForm. RemoveSpecific keeps every slot at its position with a blank placeholder, while
' RemoveGeneral deletes selections and then calls Reorder to close the gaps. Reorder reads one
' value per box through FillArray, calls ClearTo and re-adds the values from slot 0 upward. The
' shared state used here is arrayEntryFound, arrayEntryValue, booUseOnlyExistingCodes, strMFType
' and strCallingForm.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases
Imports TELTANORSystem.GUI
Partial Public Class frmMasterFileSelect

    Inherits System.Windows.Forms.Form

    'Array of fields to hold what has been moved to the To Selection Window

    'variable to hold the code of the calling form.

    'variable to save the type of selection for which this form is being used.

    'Variable to ensure that only codes from the master file are used. The use of
    'codes not in the master file is usually allowed.

#Region "8 boxes"
    ''' <summary>
    ''' Hides boxes 8 through 19 so that at most boxes 0 to 7 stay on screen. It never sets any box
    ''' visible, so boxes 0 to 7 keep whatever visibility they already had.
    ''' </summary>
    Private Sub HideListBoxes8()

        qlstbx8.Visible = False
        qlstbx9.Visible = False
        qlstbx10.Visible = False
        qlstbx11.Visible = False
        qlstbx12.Visible = False
        qlstbx13.Visible = False
        qlstbx14.Visible = False
        qlstbx15.Visible = False
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "9 boxes"
    ''' <summary>
    ''' Same pattern as HideListBoxes8, but starts one slot later: boxes 9 to 19 are hidden and
    ''' boxes 0 to 8 are left untouched.
    ''' </summary>
    Private Sub HideListBoxes9()
        qlstbx9.Visible = False
        qlstbx10.Visible = False
        qlstbx11.Visible = False
        qlstbx12.Visible = False
        qlstbx13.Visible = False
        qlstbx14.Visible = False
        qlstbx15.Visible = False
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "10 boxes"
    ''' <summary>
    ''' Hides boxes 10 to 19 and leaves boxes 0 to 9 as they were.
    ''' </summary>
    Private Sub HideListBoxes10()
        qlstbx10.Visible = False
        qlstbx11.Visible = False
        qlstbx12.Visible = False
        qlstbx13.Visible = False
        qlstbx14.Visible = False
        qlstbx15.Visible = False
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "12 boxes"
    ''' <summary>
    ''' Hides boxes 12 to 19, which leaves up to twelve slots (0 to 11). There is no variant here
    ''' for eleven boxes.
    ''' </summary>
    Private Sub HideListBoxes12()
        qlstbx12.Visible = False
        qlstbx13.Visible = False
        qlstbx14.Visible = False
        qlstbx15.Visible = False
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "15 boxes"
    ''' <summary>
    ''' Hides boxes 15 to 19 and leaves boxes 0 to 14 untouched.
    ''' </summary>
    Private Sub HideListBoxes15()
        qlstbx15.Visible = False
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "16 boxes"
    ''' <summary>
    ''' Hides only the last four boxes (16 to 19) and leaves sixteen slots usable.
    ''' </summary>
    Private Sub HideListBoxes16()
        qlstbx16.Visible = False
        qlstbx17.Visible = False
        qlstbx18.Visible = False
        qlstbx19.Visible = False
    End Sub
#End Region

#Region "20 plan codes"
    ''' <summary>
    ''' Hides the second column heading and every one of the twenty level labels, Level1 through
    ''' Level20, with no exceptions.
    ''' </summary>
    Private Sub HidePlanCodes()
        Me.qlblColHeading2.Visible = False
        qlblLevel1.Visible = False
        qlblLevel2.Visible = False
        qlblLevel3.Visible = False
        qlblLevel4.Visible = False
        qlblLevel5.Visible = False
        qlblLevel6.Visible = False
        qlblLevel7.Visible = False
        qlblLevel8.Visible = False
        qlblLevel9.Visible = False
        qlblLevel10.Visible = False
        qlblLevel11.Visible = False
        qlblLevel12.Visible = False
        qlblLevel13.Visible = False
        qlblLevel14.Visible = False
        qlblLevel15.Visible = False
        qlblLevel16.Visible = False
        qlblLevel17.Visible = False
        qlblLevel18.Visible = False
        qlblLevel19.Visible = False
        qlblLevel20.Visible = False
    End Sub
#End Region

#Region "5 plan codes"
    ''' <summary>
    ''' Hides labels Level6 to Level20 and leaves Level1 to Level5 and the second heading in their
    ''' current state. Unlike HidePlanCodes, it does not touch the heading.
    ''' </summary>
    Private Sub HidePlanCodes5()

        qlblLevel6.Visible = False
        qlblLevel7.Visible = False
        qlblLevel8.Visible = False
        qlblLevel9.Visible = False
        qlblLevel10.Visible = False
        qlblLevel11.Visible = False
        qlblLevel12.Visible = False
        qlblLevel13.Visible = False
        qlblLevel14.Visible = False
        qlblLevel15.Visible = False
        qlblLevel16.Visible = False
        qlblLevel17.Visible = False
        qlblLevel18.Visible = False
        qlblLevel19.Visible = False
        qlblLevel20.Visible = False
    End Sub
#End Region

#Region "*10 Plan Codes"
    ''' <summary>
    ''' Hides labels Level11 to Level20 and leaves Level1 to Level10 and the heading unchanged.
    ''' </summary>
    Private Sub HidePlanCodes10()

        qlblLevel11.Visible = False
        qlblLevel12.Visible = False
        qlblLevel13.Visible = False
        qlblLevel14.Visible = False
        qlblLevel15.Visible = False
        qlblLevel16.Visible = False
        qlblLevel17.Visible = False
        qlblLevel18.Visible = False
        qlblLevel19.Visible = False
        qlblLevel20.Visible = False
    End Sub
#End Region

#Region "Fill To List Box with array"
    ''' <summary>
    ''' Walks all twenty entry slots in order and passes each one to AddTo when three conditions
    ''' hold: the slot's value was not flagged as found, the form is not limited to existing codes,
    ''' and the value is not blank after trimming. The slot index is not passed on, so AddTo
    ''' receives only the value.
    ''' </summary>
    Private Sub FillTo()
        'Adding check in the hope that when an entry is made by pressing enter or clicking ok that a party is not created incorrectly.
        Dim i As Integer
        For i = 0 To 19
            ' A slot whose entry was already matched is skipped, so AddTo only sees entries that
            ' were typed but not matched.
            If arrayEntryFound(i) = False Then

                ' When booUseOnlyExistingCodes is True, this loop adds nothing at all, because
                ' unmatched entries are exactly the ones that would be new codes.
                If Not booUseOnlyExistingCodes = True Then
                    ' Values such as "" or "   " trim to empty and are never added, so blank slots
                    ' do not become entries.
                    If Not arrayEntryValue(i).ToString.Trim() = "" Then
                        AddTo(arrayEntryValue(i))
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#Region "Fill To List Box add while on position"
    ''' <summary>
    ''' Works like FillTo but ignores booUseOnlyExistingCodes and passes the slot index i to
    ''' AddToPlan. For example, an unmatched value in slot 4 goes to AddToPlan with position 4.
    ''' </summary>
    Private Sub FillToPos()
        'Adding check in the hope that when an entry is made by pressing enter or clicking ok that a party is not created incorrectly.
        Dim i As Integer
        For i = 0 To 19
            If arrayEntryFound(i) = False Then
                If Not arrayEntryValue(i).ToString.Trim() = "" Then
                    AddToPlan(arrayEntryValue(i), i)
                End If
            End If
        Next
    End Sub
#End Region

#Region "Fill array"
    ''' <summary>
    ''' Sets toArray to the string form of the last non-Nothing item in listB, because each later
    ''' item overwrites the earlier one. If the box is empty or holds only Nothing, toArray keeps
    ''' the value it came in with. Because the parameter is ByRef, Reorder can pass an array element
    ''' and have it filled in place.
    ''' </summary>
    Private Sub FillArray(ByRef toArray As String, ByVal listB As ListBox)
        Dim o As Object
        ' There is no early exit, so with items "A" and "B" the result is "B". Boxes in this form
        ' are expected to hold one item each.
        For Each o In listB.Items
            If o IsNot Nothing Then
                toArray = o.ToString
            End If
        Next
    End Sub
#End Region

#Region "Fill boxes with from list items"
    ''' <summary>
    ''' Copies the first length characters of listB's first item into target. For example, item
    ''' "ABC123" with length 3 gives "ABC", and a shorter item is copied whole.
    ''' </summary>
    Private Sub FillBox(ByVal target As TELTANORSystem.GUI.Controls.TELTANORTextBox, ByVal listB As ListBox, ByVal length As Integer, Optional ByVal leadingZeros As Boolean = False)
        Try
            'Maybe not the best way but corrected to set leadingZeros to false
            If leadingZeros = True Then
                ' When leadingZeros is set, the cut text is trimmed and handed to
                ' GetFixedLengthString with the arguments 2, "0"c and False.
                target.Text = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Mid(listB.Items.Item(0).ToString, 1, length)), 2, "0"c, False)
            Else
                target.Text = Mid(listB.Items.Item(0).ToString, 1, length)
            End If
        Catch ex As Exception
            ' An empty list makes Items.Item(0) throw, and a negative length makes Mid throw. Both
            ' cases end here with the text box cleared, so the caller never sees an exception.
            target.Text = ""
        End Try
    End Sub

    'for Windows.textbox
    Private Sub FillBoxWin(ByVal target As System.Windows.Forms.TextBox, ByVal listB As ListBox, ByVal length As Integer)
        ' This is the plain TextBox version of FillBox, with no leading-zero option. It uses the
        ' same first-item, first-length-characters rule.
        Try
            target.Text = Mid(listB.Items.Item(0).ToString, 1, length)
        Catch ex As Exception
            ' An empty list or an invalid length clears the text box instead of raising an error.
            target.Text = ""
        End Try
    End Sub
#End Region

#Region "Remove from selected list box"
    ''' <summary>
    ''' Chooses how the Remove button clears entries. Plan-style and level-style selections keep
    ''' each slot at its position, and every other selection type removes the entries and compacts
    ''' the list.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Select Case strMFType

            ' These seven strMFType values always use RemoveSpecific. In these modes a box's
            ' position carries meaning, so the boxes below it must not shift up.
            Case "plan code", "level code", "plan range", "package level code", "plan code from", "plan code new", "plan code add"
                RemoveSpecific()

            Case "package code"
                ' "package code" is positional only when the form was opened from "bm0230". Any
                ' other calling form treats package codes like a general list.
                Select Case strCallingForm
                    Case "bm0230"
                        RemoveSpecific()
                    Case Else
                        RemoveGeneral()
                End Select

            Case Else
                RemoveGeneral()
        End Select

    End Sub
#End Region

#Region "specific method"
    ''' <summary>
    ''' Clears only the first box, in order from 0 to 19, that has a selected item. For example, if
    ''' boxes 3 and 7 both have a selection, only box 3 is cleared on this click. If nothing is
    ''' selected anywhere, no box changes.
    ''' </summary>
    Private Sub RemoveSpecific()

        ' A box whose selection was removed still ends up holding one item, the " " placeholder.
        ' This keeps its Items.Count above zero, so Reorder would not treat it as an empty slot.
        If qlstbx0.SelectedItem IsNot Nothing Then
            qlstbx0.Items.Remove(qlstbx0.SelectedItem)
            ' The single-space placeholder keeps the box occupied and holds the slot's position,
            ' which differs from RemoveGeneral, where the box is left empty and later compacted.
            qlstbx0.Items.Add(" ")

        ElseIf qlstbx1.SelectedItem IsNot Nothing Then
            qlstbx1.Items.Remove(qlstbx1.SelectedItem)
            qlstbx1.Items.Add(" ")

        ElseIf qlstbx2.SelectedItem IsNot Nothing Then
            qlstbx2.Items.Remove(qlstbx2.SelectedItem)
            qlstbx2.Items.Add(" ")

        ElseIf qlstbx3.SelectedItem IsNot Nothing Then
            qlstbx3.Items.Remove(qlstbx3.SelectedItem)
            qlstbx3.Items.Add(" ")

        ElseIf qlstbx4.SelectedItem IsNot Nothing Then
            qlstbx4.Items.Remove(qlstbx4.SelectedItem)
            qlstbx4.Items.Add(" ")

        ElseIf qlstbx5.SelectedItem IsNot Nothing Then
            qlstbx5.Items.Remove(qlstbx5.SelectedItem)
            qlstbx5.Items.Add(" ")

        ElseIf qlstbx6.SelectedItem IsNot Nothing Then
            qlstbx6.Items.Remove(qlstbx6.SelectedItem)
            qlstbx6.Items.Add(" ")

        ElseIf qlstbx7.SelectedItem IsNot Nothing Then
            qlstbx7.Items.Remove(qlstbx7.SelectedItem)
            qlstbx7.Items.Add(" ")

        ElseIf qlstbx8.SelectedItem IsNot Nothing Then
            qlstbx8.Items.Remove(qlstbx8.SelectedItem)
            qlstbx8.Items.Add(" ")

        ElseIf qlstbx9.SelectedItem IsNot Nothing Then
            qlstbx9.Items.Remove(qlstbx9.SelectedItem)
            qlstbx9.Items.Add(" ")

        ElseIf qlstbx10.SelectedItem IsNot Nothing Then
            qlstbx10.Items.Remove(qlstbx10.SelectedItem)
            qlstbx10.Items.Add(" ")

        ElseIf qlstbx11.SelectedItem IsNot Nothing Then
            qlstbx11.Items.Remove(qlstbx11.SelectedItem)
            qlstbx11.Items.Add(" ")

        ElseIf qlstbx12.SelectedItem IsNot Nothing Then
            qlstbx12.Items.Remove(qlstbx12.SelectedItem)
            qlstbx12.Items.Add(" ")

        ElseIf qlstbx13.SelectedItem IsNot Nothing Then
            qlstbx13.Items.Remove(qlstbx13.SelectedItem)
            qlstbx13.Items.Add(" ")

        ElseIf qlstbx14.SelectedItem IsNot Nothing Then
            qlstbx14.Items.Remove(qlstbx14.SelectedItem)
            qlstbx14.Items.Add(" ")

        ElseIf qlstbx15.SelectedItem IsNot Nothing Then
            qlstbx15.Items.Remove(qlstbx15.SelectedItem)
            qlstbx15.Items.Add(" ")

        ElseIf qlstbx16.SelectedItem IsNot Nothing Then
            qlstbx16.Items.Remove(qlstbx16.SelectedItem)
            qlstbx16.Items.Add(" ")

        ElseIf qlstbx17.SelectedItem IsNot Nothing Then
            qlstbx17.Items.Remove(qlstbx17.SelectedItem)
            qlstbx17.Items.Add(" ")

        ElseIf qlstbx18.SelectedItem IsNot Nothing Then
            qlstbx18.Items.Remove(qlstbx18.SelectedItem)
            qlstbx18.Items.Add(" ")

        ElseIf qlstbx19.SelectedItem IsNot Nothing Then
            qlstbx19.Items.Remove(qlstbx19.SelectedItem)
            qlstbx19.Items.Add(" ")
        End If

    End Sub
#End Region

#Region "removed in reverse"
    ''' <summary>
    ''' Removes the selected item from a single box and then compacts all twenty boxes. Reorder runs
    ''' even when the box had no selection, and nothing happens at all when lb is Nothing.
    ''' </summary>
    Private Sub RemoveOne(ByVal lb As ListBox)
        If lb IsNot Nothing Then
            If lb.SelectedItem IsNot Nothing Then
                lb.Items.Remove(lb.SelectedItem)
            End If
            ' Reorder is called after the removal so the box emptied just now is dropped and the
            ' boxes after it move up by one slot.
            Reorder()
        End If
    End Sub
#End Region

#Region "removeGeneral"
    ''' <summary>
    ''' Removes the selected item from every box in one pass, so several selections across different
    ''' boxes are all cleared at once. It then calls Reorder to close the holes.
    ''' </summary>
    Private Sub RemoveGeneral()
        qlstbx0.Items.Remove(qlstbx0.SelectedItem)
        qlstbx1.Items.Remove(qlstbx1.SelectedItem)
        qlstbx2.Items.Remove(qlstbx2.SelectedItem)
        qlstbx3.Items.Remove(qlstbx3.SelectedItem)
        qlstbx4.Items.Remove(qlstbx4.SelectedItem)
        qlstbx5.Items.Remove(qlstbx5.SelectedItem)
        qlstbx6.Items.Remove(qlstbx6.SelectedItem)
        qlstbx7.Items.Remove(qlstbx7.SelectedItem)
        qlstbx8.Items.Remove(qlstbx8.SelectedItem)
        qlstbx9.Items.Remove(qlstbx9.SelectedItem)
        qlstbx10.Items.Remove(qlstbx10.SelectedItem)
        qlstbx11.Items.Remove(qlstbx11.SelectedItem)
        qlstbx12.Items.Remove(qlstbx12.SelectedItem)
        qlstbx13.Items.Remove(qlstbx13.SelectedItem)
        qlstbx14.Items.Remove(qlstbx14.SelectedItem)
        qlstbx15.Items.Remove(qlstbx15.SelectedItem)
        qlstbx16.Items.Remove(qlstbx16.SelectedItem)
        qlstbx17.Items.Remove(qlstbx17.SelectedItem)
        qlstbx18.Items.Remove(qlstbx18.SelectedItem)
        qlstbx19.Items.Remove(qlstbx19.SelectedItem)
        ' Compacting only after all twenty removals means each box's SelectedItem is read before
        ' any entries move between boxes.
        Reorder()
    End Sub
#End Region

#Region "find in to list"
    ''' <summary>
    ''' Returns True as soon as any of the twenty boxes contains fromCode, using the list's Contains
    ''' equality check. It returns False only after all twenty boxes have been checked.
    ''' </summary>
    Private Function FindInTo(ByVal fromCode As Object) As Boolean
        If qlstbx0.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx1.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx2.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx3.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx4.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx5.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx6.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx7.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx8.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx9.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx10.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx11.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx12.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx13.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx14.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx15.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx16.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx17.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx18.Items.Contains(fromCode) = True Then
            Return True
        ElseIf qlstbx19.Items.Contains(fromCode) = True Then
            Return True

        Else
            Return False
        End If
    End Function
#End Region

#Region "re-Order"
    ''' <summary>
    ''' Closes the gaps between filled boxes while keeping their relative order. For example, if box
    ''' 0 holds "A", box 1 is empty and box 2 holds "B", then after the rebuild box 0 holds "A", box
    ''' 1 holds "B" and box 2 has nothing added.
    ''' </summary>
    Private Sub Reorder()
        'Reorder the name constituents removing holes.
        Dim tempName(19) As String
        ' m is the next free index in tempName. It advances only for non-empty boxes, so it can
        ' reach at most 20, which stays within the bounds of tempName(19).
        Dim m As Integer = 0

        ' A box counts as filled when it has at least one item, even if that item is the " "
        ' placeholder. A box whose items are all Nothing still advances m but leaves tempName(m)
        ' as Nothing, so that slot gets nothing added.
        If qlstbx0.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx0)
            m = m + 1
        End If

        If qlstbx1.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx1)
            m = m + 1
        End If

        If qlstbx2.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx2)
            m = m + 1
        End If

        If qlstbx3.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx3)
            m = m + 1
        End If

        If qlstbx4.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx4)
            m = m + 1
        End If

        If qlstbx5.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx5)
            m = m + 1
        End If

        If qlstbx6.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx6)
            m = m + 1
        End If

        If qlstbx7.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx7)
            m = m + 1
        End If

        If qlstbx8.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx8)
            m = m + 1
        End If

        If qlstbx9.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx9)
            m = m + 1
        End If

        If qlstbx10.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx10)
            m = m + 1
        End If

        If qlstbx11.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx11)
            m = m + 1
        End If

        If qlstbx12.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx12)
            m = m + 1
        End If

        If qlstbx13.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx13)
            m = m + 1
        End If

        If qlstbx14.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx14)
            m = m + 1
        End If

        If qlstbx15.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx15)
            m = m + 1
        End If

        If qlstbx16.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx16)
            m = m + 1
        End If

        If qlstbx17.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx17)
            m = m + 1
        End If

        If qlstbx18.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx18)
            m = m + 1
        End If

        If qlstbx19.Items.Count > 0 Then
            FillArray(tempName(m), qlstbx19)
            m = m + 1
        End If


        ' The snapshot is fully taken before ClearTo is called, so the rebuild below depends only
        ' on tempName and not on what the boxes held.
        ClearTo()

        ' Only non-Nothing values are re-added, so each box receives at most one item and the
        ' trailing slots past the last filled one get nothing added.
        If tempName(0) IsNot Nothing Then qlstbx0.Items.Add(tempName(0))
        If tempName(1) IsNot Nothing Then qlstbx1.Items.Add(tempName(1))
        If tempName(2) IsNot Nothing Then qlstbx2.Items.Add(tempName(2))
        If tempName(3) IsNot Nothing Then qlstbx3.Items.Add(tempName(3))
        If tempName(4) IsNot Nothing Then qlstbx4.Items.Add(tempName(4))
        If tempName(5) IsNot Nothing Then qlstbx5.Items.Add(tempName(5))
        If tempName(6) IsNot Nothing Then qlstbx6.Items.Add(tempName(6))
        If tempName(7) IsNot Nothing Then qlstbx7.Items.Add(tempName(7))
        If tempName(8) IsNot Nothing Then qlstbx8.Items.Add(tempName(8))
        If tempName(9) IsNot Nothing Then qlstbx9.Items.Add(tempName(9))
        If tempName(10) IsNot Nothing Then qlstbx10.Items.Add(tempName(10))
        If tempName(11) IsNot Nothing Then qlstbx11.Items.Add(tempName(11))
        If tempName(12) IsNot Nothing Then qlstbx12.Items.Add(tempName(12))
        If tempName(13) IsNot Nothing Then qlstbx13.Items.Add(tempName(13))
        If tempName(14) IsNot Nothing Then qlstbx14.Items.Add(tempName(14))
        If tempName(15) IsNot Nothing Then qlstbx15.Items.Add(tempName(15))
        If tempName(16) IsNot Nothing Then qlstbx16.Items.Add(tempName(16))
        If tempName(17) IsNot Nothing Then qlstbx17.Items.Add(tempName(17))
        If tempName(18) IsNot Nothing Then qlstbx18.Items.Add(tempName(18))
        If tempName(19) IsNot Nothing Then qlstbx19.Items.Add(tempName(19))

    End Sub
#End Region
End Class
