' Moves codes chosen in a source list box into a row of up to twenty destination list boxes,
' qlstbx0 through qlstbx19, each used as a single-value slot. The Add button handler looks at the
' data-binding mode, the master-file type and the calling form. It then either appends each
' selected entry to the first empty slot (AddTo) or overwrites a slot's current entry
' (AddToLevel). Overwriting an unselected slot depends on placeholders of a single space, seeded
' by AddItem5 or AddItem10, so one of those must run before AddToLevel can use its fallback.
' ClearTo empties every slot, and the HideListBoxes routines hide all slots from a given index
' upward so the form shows only the slots it uses.
Imports QSSNETShared.MasterFileSelection
Imports System.Data.SqlClient

Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The source list; whatever the user has selected here is what btnAdd_Click copies into the
    ''' destination slots.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend WithEvents qlstBxFrom As System.Windows.Forms.ListBox

#Region " ListBox Event Handlers "
    ''' <summary>
    ''' Copies every selected source entry into the destination slots, choosing per case between
    ''' filling an empty slot and overwriting an existing one.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' With nothing selected, only a status message is shown and no slot changes.
        If qlstBxFrom.SelectedItems.Count = 0 Then
            ' Here if user didn't make a selection
            DisplayStatus("Please select items")
            Exit Sub
        End If

        ' In data-table mode the list items are DataRowView rows, so the value added is the cell
        ' in the column named by DescByCodeColumnName rather than the row itself. Selected items
        ' that are not DataRowView are skipped, and this mode always goes through AddTo whatever
        ' the type or calling form.
        If _UseDatatable = True Then
            Dim columnName = Me.DescByCodeColumnName
            For Each item As Object In qlstBxFrom.SelectedItems
                Dim ritem As System.Data.DataRowView = TryCast(item, System.Data.DataRowView)
                If Not ritem Is Nothing Then
                    Dim obj = ritem.Item(columnName)
                    AddTo(obj)
                End If
            Next
        Else
            ' The master-file type and calling form pick the routine: listed form codes use
            ' AddToLevel, which overwrites a slot, and all others use AddTo, which fills an empty
            ' slot and skips duplicates. The form lists differ per type, e.g. bm0800 overwrites
            ' for level and package codes but not plan codes, while bm0810 and bm0830 overwrite
            ' only for plan codes.
            Select Case strMFType
                Case "plan code", "plan range", "plan code from", "plan code new", "plan code add"
                    Select Case strCallingForm
                        Case "bm0200", "bm0210", "bm0220", "bm0230", "bm0240", "bm0260", "bm0270", "bm0810", "bm0830", "bm0850", "bm0920", "bmi010", "bmi100"
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddToLevel(item)
                                ' Clears the status line after each overwrite, removing any
                                ' earlier "Please select items" prompt.
                                DisplayStatus("")
                            Next
                        Case Else
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddTo(item)
                            Next
                    End Select
                Case "level code", "package level code"
                    Select Case strCallingForm
                        Case "bm0200", "bm0210", "bm0220", "bm0230", "bm0240", "bm0260", "bm0270", "bm0800", "bm0850", "bm0920", "bmi010", "bmi100"
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddToLevel(item)
                                DisplayStatus("")
                            Next
                        Case Else
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddTo(item)
                            Next
                    End Select
                Case "package code"
                    Select Case strCallingForm
                        Case "bm0230", "bm0800", "bm0850", "bmi010"
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddToLevel(item)
                                DisplayStatus("")
                            Next
                        Case Else
                            For Each item As Object In qlstBxFrom.SelectedItems()
                                AddTo(item)
                            Next
                    End Select
                ' Any other master-file type always appends through AddTo.
                Case Else
                    For Each item As Object In qlstBxFrom.SelectedItems()
                        AddTo(item)
                    Next
            End Select
        End If
    End Sub
#Region " List Box Routines "
    ''' <summary>
    ''' Places a code by overwriting the first entry of one of slots 0 to 9, with no duplicate
    ''' check, unlike AddTo. A slot the user has selected wins, tested in order 0 to 9; if none is
    ''' selected, the first slot still holding the " " placeholder is used. Example: after
    ''' AddItem10, with slots 0 and 1 already overwritten and nothing selected, the code lands in
    ''' slot 2.
    ''' </summary>
    Private Sub AddToLevel(ByVal fromCode As Object)
        If qlstbx0.SelectedItem IsNot Nothing Then
            ' Remove then Add: in a slot holding a single entry, the new code becomes that slot's
            ' only entry.
            qlstbx0.Items.Remove(qlstbx0.Items.Item(0))
            qlstbx0.Items.Add(fromCode)
        ElseIf qlstbx1.SelectedItem IsNot Nothing Then
            qlstbx1.Items.Remove(qlstbx1.Items.Item(0))
            qlstbx1.Items.Add(fromCode)
        ElseIf qlstbx2.SelectedItem IsNot Nothing Then
            qlstbx2.Items.Remove(qlstbx2.Items.Item(0))
            qlstbx2.Items.Add(fromCode)
        ElseIf qlstbx3.SelectedItem IsNot Nothing Then
            qlstbx3.Items.Remove(qlstbx3.Items.Item(0))
            qlstbx3.Items.Add(fromCode)
        ElseIf qlstbx4.SelectedItem IsNot Nothing Then
            qlstbx4.Items.Remove(qlstbx4.Items.Item(0))
            qlstbx4.Items.Add(fromCode)
        ElseIf qlstbx5.SelectedItem IsNot Nothing Then
            qlstbx5.Items.Remove(qlstbx5.Items.Item(0))
            qlstbx5.Items.Add(fromCode)
        ElseIf qlstbx6.SelectedItem IsNot Nothing Then
            qlstbx6.Items.Remove(qlstbx6.Items.Item(0))
            qlstbx6.Items.Add(fromCode)
        ElseIf qlstbx7.SelectedItem IsNot Nothing Then
            qlstbx7.Items.Remove(qlstbx7.Items.Item(0))
            qlstbx7.Items.Add(fromCode)
        ElseIf qlstbx8.SelectedItem IsNot Nothing Then
            qlstbx8.Items.Remove(qlstbx8.Items.Item(0))
            qlstbx8.Items.Add(fromCode)
        ElseIf qlstbx9.SelectedItem IsNot Nothing Then
            qlstbx9.Items.Remove(qlstbx9.Items.Item(0))
            qlstbx9.Items.Add(fromCode)
        Else
            ' The fallback reads each slot's first entry, so slots 0 to 4 must hold at least one
            ' entry, normally the placeholder from AddItem5 or AddItem10.
            If qlstbx0.Items.Item(0).ToString = " " Then
                qlstbx0.Items.Remove(qlstbx0.Items.Item(0))
                qlstbx0.Items.Add(fromCode)
            ElseIf qlstbx1.Items.Item(0).ToString = " " Then
                qlstbx1.Items.Remove(qlstbx1.Items.Item(0))
                qlstbx1.Items.Add(fromCode)
            ElseIf qlstbx2.Items.Item(0).ToString = " " Then
                qlstbx2.Items.Remove(qlstbx2.Items.Item(0))
                qlstbx2.Items.Add(fromCode)
            ElseIf qlstbx3.Items.Item(0).ToString = " " Then
                qlstbx3.Items.Remove(qlstbx3.Items.Item(0))
                qlstbx3.Items.Add(fromCode)
            ElseIf qlstbx4.Items.Item(0).ToString = " " Then
                qlstbx4.Items.Remove(qlstbx4.Items.Item(0))
                qlstbx4.Items.Add(fromCode)
            ElseIf qlstbx5.Items.Count = 0 Then
                ' Slots from here on were not seeded, so the code is dropped.
            ElseIf qlstbx5.Items.Item(0).ToString = " " Then
                qlstbx5.Items.Remove(qlstbx5.Items.Item(0))
                qlstbx5.Items.Add(fromCode)
            ElseIf qlstbx6.Items.Item(0).ToString = " " Then
                qlstbx6.Items.Remove(qlstbx6.Items.Item(0))
                qlstbx6.Items.Add(fromCode)
            ElseIf qlstbx7.Items.Item(0).ToString = " " Then
                qlstbx7.Items.Remove(qlstbx7.Items.Item(0))
                qlstbx7.Items.Add(fromCode)
            ElseIf qlstbx8.Items.Item(0).ToString = " " Then
                qlstbx8.Items.Remove(qlstbx8.Items.Item(0))
                qlstbx8.Items.Add(fromCode)
            ElseIf qlstbx9.Items.Item(0).ToString = " " Then
                ' Slot 9 is the last one tested; when every seeded slot already holds a real code
                ' and none is selected, the code is not placed anywhere.
                qlstbx9.Items.Remove(qlstbx9.Items.Item(0))
                qlstbx9.Items.Add(fromCode)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends the code to the first empty slot among the first _itemCount slots, so slot n is
    ''' considered only when _itemCount is greater than n. Example: with _itemCount 3, slot 0 filled
    ''' and slot 1 empty, the code goes to slot 1; if slots 0 to 2 are all filled, it is dropped
    ''' silently even though slots 3 to 19 exist.
    ''' </summary>
    Private Sub AddTo(ByVal fromCode As Object)
        'Added a check of the To listbox to find out if the item is already in the To listbox
        If FindInTo(fromCode) = True Then
            Exit Sub
        End If
        ' A slot holding the " " placeholder counts as occupied here, so AddTo never fills slots
        ' seeded by AddItem5 or AddItem10.
        If _itemCount > 0 AndAlso qlstbx0.Items.Count = 0 Then
            qlstbx0.Items.Add(fromCode)
        ElseIf _itemCount > 1 AndAlso qlstbx1.Items.Count = 0 Then
            qlstbx1.Items.Add(fromCode)
        ElseIf _itemCount > 2 AndAlso qlstbx2.Items.Count = 0 Then
            qlstbx2.Items.Add(fromCode)
        ElseIf _itemCount > 3 AndAlso qlstbx3.Items.Count = 0 Then
            qlstbx3.Items.Add(fromCode)
        ElseIf _itemCount > 4 AndAlso qlstbx4.Items.Count = 0 Then
            qlstbx4.Items.Add(fromCode)
        ElseIf _itemCount > 5 AndAlso qlstbx5.Items.Count = 0 Then
            qlstbx5.Items.Add(fromCode)
        ElseIf _itemCount > 6 AndAlso qlstbx6.Items.Count = 0 Then
            qlstbx6.Items.Add(fromCode)
        ElseIf _itemCount > 7 AndAlso qlstbx7.Items.Count = 0 Then
            qlstbx7.Items.Add(fromCode)
        ElseIf _itemCount > 8 AndAlso qlstbx8.Items.Count = 0 Then
            qlstbx8.Items.Add(fromCode)
        ElseIf _itemCount > 9 AndAlso qlstbx9.Items.Count = 0 Then
            qlstbx9.Items.Add(fromCode)
        ElseIf _itemCount > 10 AndAlso qlstbx10.Items.Count = 0 Then
            qlstbx10.Items.Add(fromCode)
        ElseIf _itemCount > 11 AndAlso qlstbx11.Items.Count = 0 Then
            qlstbx11.Items.Add(fromCode)
        ElseIf _itemCount > 12 AndAlso qlstbx12.Items.Count = 0 Then
            qlstbx12.Items.Add(fromCode)
        ElseIf _itemCount > 13 AndAlso qlstbx13.Items.Count = 0 Then
            qlstbx13.Items.Add(fromCode)
        ElseIf _itemCount > 14 AndAlso qlstbx14.Items.Count = 0 Then
            qlstbx14.Items.Add(fromCode)
        ElseIf _itemCount > 15 AndAlso qlstbx15.Items.Count = 0 Then
            qlstbx15.Items.Add(fromCode)
        ElseIf _itemCount > 16 AndAlso qlstbx16.Items.Count = 0 Then
            qlstbx16.Items.Add(fromCode)
        ElseIf _itemCount > 17 AndAlso qlstbx17.Items.Count = 0 Then
            qlstbx17.Items.Add(fromCode)
        ElseIf _itemCount > 18 AndAlso qlstbx18.Items.Count = 0 Then
            qlstbx18.Items.Add(fromCode)
        ElseIf _itemCount > 19 AndAlso qlstbx19.Items.Count = 0 Then
            qlstbx19.Items.Add(fromCode)
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the first entry of the slot at the given index, 0 to 9; any other index changes
    ''' nothing. The slot must already hold an entry, typically the placeholder, because its first
    ''' entry is read before it is removed.
    ''' </summary>
    Private Sub AddToPlan(ByVal fromCode As Object, ByVal index As Integer)
        If index = 0 Then
            qlstbx0.Items.Remove(qlstbx0.Items.Item(0))
            qlstbx0.Items.Add(fromCode)
        ElseIf index = 1 Then
            qlstbx1.Items.Remove(qlstbx1.Items.Item(0))
            qlstbx1.Items.Add(fromCode)
        ElseIf index = 2 Then
            qlstbx2.Items.Remove(qlstbx2.Items.Item(0))
            qlstbx2.Items.Add(fromCode)
        ElseIf index = 3 Then
            qlstbx3.Items.Remove(qlstbx3.Items.Item(0))
            qlstbx3.Items.Add(fromCode)
        ElseIf index = 4 Then
            qlstbx4.Items.Remove(qlstbx4.Items.Item(0))
            qlstbx4.Items.Add(fromCode)
        ElseIf index = 5 Then
            qlstbx5.Items.Remove(qlstbx5.Items.Item(0))
            qlstbx5.Items.Add(fromCode)
        ElseIf index = 6 Then
            qlstbx6.Items.Remove(qlstbx6.Items.Item(0))
            qlstbx6.Items.Add(fromCode)
        ElseIf index = 7 Then
            qlstbx7.Items.Remove(qlstbx7.Items.Item(0))
            qlstbx7.Items.Add(fromCode)
        ElseIf index = 8 Then
            qlstbx8.Items.Remove(qlstbx8.Items.Item(0))
            qlstbx8.Items.Add(fromCode)
        ElseIf index = 9 Then
            qlstbx9.Items.Remove(qlstbx9.Items.Item(0))
            qlstbx9.Items.Add(fromCode)
        End If
    End Sub
    ''' <summary>
    ''' Seeds slots 0 to 4 with one " " placeholder each, the marker AddToLevel's fallback searches
    ''' for. Slots 5 onward stay empty, which AddToLevel's slot-5 count test treats as the end of
    ''' the seeded slots.
    ''' </summary>
    Private Sub AddItem5()
        qlstbx0.Items.Add(" ")
        qlstbx1.Items.Add(" ")
        qlstbx2.Items.Add(" ")
        qlstbx3.Items.Add(" ")
        qlstbx4.Items.Add(" ")
    End Sub
    ''' <summary>
    ''' Seeds slots 0 to 9, every slot AddToLevel and AddToPlan can reach, with one " " placeholder
    ''' each.
    ''' </summary>
    Private Sub AddItem10()
        qlstbx0.Items.Add(" ")
        qlstbx1.Items.Add(" ")
        qlstbx2.Items.Add(" ")
        qlstbx3.Items.Add(" ")
        qlstbx4.Items.Add(" ")
        qlstbx5.Items.Add(" ")
        qlstbx6.Items.Add(" ")
        qlstbx7.Items.Add(" ")
        qlstbx8.Items.Add(" ")
        qlstbx9.Items.Add(" ")
    End Sub
    ''' <summary>
    ''' Empties all twenty slots, placeholders included, so AddItem5 or AddItem10 must run again
    ''' before AddToLevel's fallback can place a code.
    ''' </summary>
    Private Sub ClearTo()
        qlstbx0.Items.Clear()
        qlstbx1.Items.Clear()
        qlstbx2.Items.Clear()
        qlstbx3.Items.Clear()
        qlstbx4.Items.Clear()
        qlstbx5.Items.Clear()
        qlstbx6.Items.Clear()
        qlstbx7.Items.Clear()
        qlstbx8.Items.Clear()
        qlstbx9.Items.Clear()
        qlstbx10.Items.Clear()
        qlstbx11.Items.Clear()
        qlstbx12.Items.Clear()
        qlstbx13.Items.Clear()
        qlstbx14.Items.Clear()
        qlstbx15.Items.Clear()
        qlstbx16.Items.Clear()
        qlstbx17.Items.Clear()
        qlstbx18.Items.Clear()
        qlstbx19.Items.Clear()
    End Sub
    ''' <summary>
    ''' Hides slots 2 to 19, leaving slots 0 and 1 visible. Only visibility changes: AddTo is
    ''' bounded by _itemCount, not by visibility, so a hidden slot can still receive a code if
    ''' _itemCount reaches it.
    ''' </summary>
    Private Sub HideListBoxes2()
        qlstbx2.Visible = False
        qlstbx3.Visible = False
        qlstbx4.Visible = False
        qlstbx5.Visible = False
        qlstbx6.Visible = False
        qlstbx7.Visible = False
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
    ''' <summary>
    ''' Hides slots 1 to 19, leaving only slot 0 visible.
    ''' </summary>
    Private Sub HideListBoxes1()
        qlstbx1.Visible = False
        qlstbx2.Visible = False
        qlstbx3.Visible = False
        qlstbx4.Visible = False
        qlstbx5.Visible = False
        qlstbx6.Visible = False
        qlstbx7.Visible = False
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
    ''' <summary>
    ''' Hides slots 5 to 19, leaving slots 0 to 4 visible, the same five that AddItem5 seeds.
    ''' </summary>
    Private Sub HideListBoxes5()
        qlstbx5.Visible = False
        qlstbx6.Visible = False
        qlstbx7.Visible = False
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
    ''' <summary>
    ''' Hides slots 6 to 19, leaving slots 0 to 5 visible.
    ''' </summary>
    Private Sub HideListBoxes6()
        qlstbx6.Visible = False
        qlstbx7.Visible = False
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
#End Region
End Class
