' Builds and fills the input controls of a credential master-file editor. LoadSiblings turns
' fixed-width strings into a key/description table bound to the siblings combo and selects the
' code from the main form's current grid row. Setdata copies the fields of _Credential into the
' text boxes and the eighteen subject combos. Both raise _FormLoading while they work and clear it
' in Finally, even when an error is rethrown. The change handlers below set Dirty, so Setdata
' clears it last. Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports System.ComponentModel

Partial Public Class frmCRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Interface Bindings"
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Const c_SIBLINGCODE As Integer = 0

        Const c_SIB_KEY As String = "Key"
        Const c_SIB_DESCRIPTION As String = "Description"

        Dim _nRow As DataRow
        Dim _i As Integer
        Dim _strSib As String

        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add(c_SIB_KEY, System.Type.GetType("System.String"))
                .Columns.Add(c_SIB_DESCRIPTION, System.Type.GetType("System.String"))

                For _i = 0 To UBound(pstrSibs)
                    _strSib = pstrSibs(_i)
                    _nRow = .NewRow
                    ' Columns 1-30 hold the key and columns 31-60 the text, so "ENG" padded to 30
                    ' and followed by "English" gives key "ENG" and description "ENG - English".
                    ' Mid returns an empty string past the end, so a string of 30 characters or
                    ' fewer gets a description ending in " - ".
                    _nRow(c_SIB_KEY) = RTrim(Mid(_strSib, 1, 30))
                    _nRow(c_SIB_DESCRIPTION) = RTrim(Mid(_strSib, 1, 30)) & _
                                            " - " & RTrim(Mid(_strSib, 31, 30))
                    .Rows.Add(_nRow)
                Next
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = c_SIB_KEY
                .DisplayMember = c_SIB_DESCRIPTION

                Try
                    ' Column 0 of the main grid's current row holds the sibling code. If that
                    ' lookup fails, the combo keeps its default selection.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(c_SIBLINGCODE, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch _x As Exception
                    'don't do anything
                End Try
            End With
        Catch _nex As Exception
            Throw
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            With _Credential
                ' In query mode the name, code and abbreviation boxes keep what the user typed.
                If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.QueryMode Then
                    txtName.Text = .Name
                    txtCode.Text = .Code
                    qtxtAbbr.Text = .NameAbbr
                End If

                qcmbCertLevel.SelectedValue = .Level
                qcmbCertType.SelectedValue = .Kind

                Dim _cmbBox As TELTANORComboBox

                For _i As Integer = 1 To 18
                    _cmbBox = CType(GroupBox1.Controls("qcmbSubject" & _i.ToString), TELTANORComboBox)
                    ' Subject is zero-based and the combos are numbered from 1. A stored 0 clears
                    ' the combo, and any other value is padded to four digits, so Subject(2) = 45
                    ' selects "0045" in qcmbSubject3.
                    If .Subject(_i - 1) = 0 Then
                        _cmbBox.SelectedValue = ""
                    Else
                        _cmbBox.SelectedValue = .Subject(_i - 1).ToString.PadLeft(4, "0"c)
                    End If
                Next
            End With

            ' The assignments above raise the change handlers, which set Dirty. It is cleared here
            ' so a freshly loaded record does not count as edited.
            Me.Dirty = False
        Catch _Ex As Exception
            Throw
        Finally
            _FormLoading = False
        End Try

    End Sub
#End Region

#Region "Event Handlers"
    Private Sub qcmbCertType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles qcmbCertType.SelectedValueChanged, _
    qcmbCertLevel.SelectedValueChanged, _
    qcmbSubject12.SelectedValueChanged, qcmbSubject6.SelectedValueChanged, _
    qcmbSubject11.SelectedValueChanged, qcmbSubject5.SelectedValueChanged, _
    qcmbSubject16.SelectedValueChanged, qcmbSubject10.SelectedValueChanged, _
    qcmbSubject4.SelectedValueChanged, qcmbSubject15.SelectedValueChanged, _
    qcmbSubject9.SelectedValueChanged, qcmbSubject3.SelectedValueChanged, _
    qcmbSubject14.SelectedValueChanged, qcmbSubject8.SelectedValueChanged, _
    qcmbSubject2.SelectedValueChanged, qcmbSubject13.SelectedValueChanged, _
    qcmbSubject7.SelectedValueChanged, qcmbSubject1.SelectedValueChanged

        Dim _CmbBox As TELTANORComboBox = CType(sender, TELTANORComboBox)
        ' A Nothing selection is turned into "", the same blank value Setdata uses for an empty
        ' subject.
        If _CmbBox.SelectedValue Is Nothing Then _CmbBox.SelectedValue = ""
        Dirty = True
    End Sub

    Private Sub qtxtAbbr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles qtxtAbbr.TextChanged, _
    txtName.TextChanged, txtCode.TextChanged
        Dirty = True
    End Sub

    Private Sub txtCode_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        ' Setting Text raises TextChanged, so upper-casing the code also marks the form dirty.
        txtCode.Text = txtCode.Text.ToUpper
    End Sub
#End Region
End Class
