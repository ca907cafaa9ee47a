Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Complex master file forms"

    ''' <summary>
    ''' Set when a fiscal year is chosen from a fixed year list.
    ''' </summary>
    Private mblnFYByChange As Boolean

    ''' <summary>
    ''' Whether a complex master file form of this name (for example "frmTT01MF") is open in the mode.
    ''' </summary>
    Private Function IsComplexFormLoaded(ByVal pstrFormName As String, ByVal pMode As TELTANOREnumerations.DATA_FORM_MODE) As Boolean
        Return GetComplexForm(pstrFormName, pMode) IsNot Nothing
    End Function

    ''' <summary>
    ''' The open complex master file form of this name and mode; Nothing when there is none.
    ''' </summary>
    Private Function GetComplexForm(ByVal pstrFormName As String, ByVal pMode As TELTANOREnumerations.DATA_FORM_MODE) As System.Windows.Forms.Form
        For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            Dim cmf As _IComplicatedMasterFile = TryCast(frm, _IComplicatedMasterFile)
            If cmf IsNot Nothing AndAlso String.Equals(frm.Name, pstrFormName, StringComparison.OrdinalIgnoreCase) AndAlso cmf.Mode = pMode Then
                Return frm
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Closes every open complex master file form (each may still ask to keep unsaved changes).
    ''' </summary>
    Private Sub CloseAllComplexQueryForms()
        Dim forms As New List(Of System.Windows.Forms.Form)
        For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            If TypeOf frm Is _IComplicatedMasterFile Then forms.Add(frm)
        Next
        For Each frm As System.Windows.Forms.Form In forms
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Sorts the list by its data key, the hidden "Key Value" column (district and fiscal year
    ''' first), so the rows of each fiscal year come together.
    ''' </summary>
    Private Sub SortByDataKey(ByVal pstrFY As String)
        If qgrdMasterFileData.Columns.Count = 0 Then Exit Sub
        SortResultsGrid(qgrdMasterFileData.Columns.Count - 1, SortOrder.Ascending)
    End Sub

#End Region

End Class
