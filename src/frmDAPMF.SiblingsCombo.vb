' Fills the position combo box with sibling records and restores or sets the selection after a
' reload. LoadSiblings is the entry point: it remembers the current selection key, optionally
' clears the list, and picks its item source. LoadSiblingsCombo turns fixed-width records into
' list items. The _LoadingSiblings flag is held True for the whole load and cleared at the end.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Forms.SharedClasses
Imports TELTANORSystem.GUI.Controls.SharedClasses


Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "ComboBox methods"
    ''' <summary>
    ''' Each record is read as three 30-character fields: code, description and an optional extra
    ''' line. For example, a code of "A1", a description of "Clerk" and an extra of "Floor 2" become
    ''' the item text "A1 : Clerk (Floor 2)" with value "A1".
    ''' </summary>
    Private Sub LoadSiblingsCombo(ByRef pstrSibs() As String)

        Try
            Dim mlstItem As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem
            With cboSelectPosition
                ' A missing array, an empty array or a blank first record adds no items, and only
                ' sets up add mode when the form is in it.
                If pstrSibs Is Nothing OrElse pstrSibs.Length = 0 OrElse Trim(pstrSibs(0)) = "" Then
                    If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                        SetupAdd()
                    End If
                    Exit Sub
                End If

                For mintCounter As Integer = 0 To UBound(pstrSibs)
                    Dim mstrCode As String = Mid(pstrSibs(mintCounter), 1, 30).Trim
                    Dim mstrDisplay As String = String.Concat(mstrCode, " : ", Mid(pstrSibs(mintCounter), 31, 30).Trim)
                    If Mid(pstrSibs(mintCounter), 61, 30).Trim <> "" Then
                        Dim mstrNextLine As String = Mid(pstrSibs(mintCounter), 61, 30).Trim
                        mstrDisplay = String.Concat(mstrDisplay, " (", mstrNextLine, ")")
                    End If

                    mlstItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(mstrDisplay, mstrCode)
                    .Items.Add(mlstItem)
                Next
            End With
        Catch mobjException As Exception

        Finally
            ' This still runs on the early Exit Sub and after a swallowed exception, so the
            ' drop-down width is always recalculated.
            SetDroppedWidth(cboSelectPosition, True)
        End Try
    End Sub

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        _LoadingSiblings = True

        Dim CodeAndDescription As String

        CodeAndDescription = Trim(cboSelectPosition.Text)
        If CodeAndDescription <> "" AndAlso InStr(CodeAndDescription, ":") > 0 Then
            ' InStr is 1-based, so the substring keeps the colon: "A1 : Clerk" gives "A1 :".
            CodeAndDescription = CodeAndDescription.Substring(0, InStr(CodeAndDescription, ":"))
        End If

        If pblnReload Then ClearSiblingsCombo()

        If pstrSibs Is Nothing OrElse pstrSibs.Length = 0 OrElse Trim(pstrSibs(0)) = "" Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                SetupAdd()
            End If
        Else
            ' The mainForm source is used only when location info is wanted and the first record
            ' is not exactly 90 characters, the three-field width.
            If LoadSiblingsWithLocationInfo() And pstrSibs(0).Length <> 30 + 30 + 30 Then
                Call LoadSiblingsCombo(_mainForm.GetAllSiblings(1, 2, 4))
            Else
                LoadSiblingsCombo(pstrSibs)
            End If

            If Not GettingMyOwnSiblings Then
                Try
                    ' With no current grid row, the key remembered from the combo text is kept.
                    If _mainForm.qgrdMasterFileData.GetCurrentRow < 0 Then Exit Try
                    CodeAndDescription = String.Concat(_mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim, " : ")
                Catch mobjException As Exception
                    ' A failure reading the grid skips the selection and add-mode setup but still
                    ' clears the loading flag.
                    GoTo FinishLoading
                End Try
            End If
            Try
                With cboSelectPosition
                    If Not ModeAddNoPreload Then
                        SelectItemByString(cboSelectPosition, CodeAndDescription, True, True, 0)
                    End If
                    If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                        Call SetupAdd()
                        EnableDisableFields()
                        Try
                            txtPosition.Focus()
                        Catch mobjException As Exception

                        End Try
                    End If
                End With
            Catch mobjException As Exception

            End Try
        End If
FinishLoading:
        _LoadingSiblings = False
        EnableDisableFields()
    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        Try
            With cboSelectPosition
                ' With nothing selected, SelectedIndex is -1, RemoveAt throws, and the catch
                ' leaves the list unchanged.
                .Items.RemoveAt(.SelectedIndex)
                .Refresh()
            End With
        Catch mobjException As Exception
        End Try
    End Sub

#End Region

End Class
