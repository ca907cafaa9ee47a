Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmDAPNMF
    Implements IDataForm

#Region "IDataForm"

    ''' <summary>
    ''' The four events re-raise the form's own events with Me as the sender, so listeners can use
    ''' the sender as the IDataForm.
    ''' </summary>
    Public Event DataFormShown(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataFormShown
    Public Event DataFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Implements IDataForm.DataFormClosing
    Public Event DataFormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataFormClosed
    Public Event DataObjectChanged(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataObjectChanged

    ''' <summary>
    ''' The placement control (uctlPlacement) reads the form's mode through IDataForm; the other
    ''' members hand on to the form's own dirty flag, display, save, check, delete and clear.
    ''' </summary>
    Private Property IDataForm_Mode As DATA_FORM_MODE Implements IDataForm.Mode
        Get
            Return Mode
        End Get
        Set(value As DATA_FORM_MODE)
            Mode = value
        End Set
    End Property
    ''' <summary>
    ''' ID is read from the position text box, so it follows whatever is typed and can differ from
    ''' the record held in _PositionRecord.
    ''' </summary>
    Private ReadOnly Property IDataForm_ID As String Implements IDataForm.ID
        Get
            Return txtPosition.Text
        End Get
    End Property
    ''' <summary>
    ''' This returns the record that DisplayData(data) last stored, so it changes only when that
    ''' overload runs.
    ''' </summary>
    Private ReadOnly Property IDataForm_CurrDataObject As Object Implements IDataForm.CurrDataObject
        Get
            Return _PositionRecord
        End Get
    End Property
    Private Property IDataForm_HatchColor As System.Drawing.Color Implements IDataForm.HatchColor
    Private Property IDataForm_IsDirty As Boolean Implements IDataForm.IsDirty
        Get
            Return Dirty
        End Get
        Set(value As Boolean)
            Dirty = value
        End Set
    End Property

    ''' <summary>
    ''' The caller argument is ignored, and the form opens in whatever Mode it already has.
    ''' </summary>
    Private Sub IDataForm_ShowForm(caller As Object) Implements IDataForm.ShowForm
        Show()
    End Sub
    ''' <summary>
    ''' Mode is set before Show so the form opens in the requested mode.
    ''' </summary>
    Private Sub IDataForm_ShowForm(caller As Object, mode As DATA_FORM_MODE) Implements IDataForm.ShowForm
        Me.Mode = mode
        Show()
    End Sub
    Private Sub IDataForm_CloseForm() Implements IDataForm.CloseForm
        Close()
    End Sub
    ''' <summary>
    ''' The caller argument is ignored; this closes the form just like the parameterless overload.
    ''' </summary>
    Private Sub IDataForm_CloseForm(caller As Object) Implements IDataForm.CloseForm
        Close()
    End Sub
    Private Sub IDataForm_DisplayData() Implements IDataForm.DisplayData
        LoadScreen()
    End Sub
    ''' <summary>
    ''' The record is stored before LoadScreen runs so the screen shows the new data; its type is
    ''' not checked here.
    ''' </summary>
    Private Sub IDataForm_DisplayData(data As Object) Implements IDataForm.DisplayData
        _PositionRecord = data
        LoadScreen()
    End Sub
    ''' <summary>
    ''' Mode is set first, and the rest goes through the one-argument overload so storing and
    ''' loading happen in one place.
    ''' </summary>
    Private Sub IDataForm_DisplayData(data As Object, mode As DATA_FORM_MODE) Implements IDataForm.DisplayData
        Me.Mode = mode
        IDataForm_DisplayData(data)
    End Sub
    Private Sub IDataForm_SetFormMode() Implements IDataForm.SetFormMode
        SetFormMode(Mode)
    End Sub
    Private Sub IDataForm_SetFormMode(mode As DATA_FORM_MODE) Implements IDataForm.SetFormMode
        SetFormMode(mode)
    End Sub
    Private Sub IDataForm_DisplayStatus(msg As String) Implements IDataForm.DisplayStatus
        DisplayMessage(msg)
    End Sub
    Private Sub IDataForm_ClearForm() Implements IDataForm.ClearForm
        ClearScreen()
    End Sub
    Private Sub IDataForm_ClearDirtyFlag() Implements IDataForm.ClearDirtyFlag
        Dirty = False
    End Sub
    Private Sub IDataForm_SetDirtyFlag() Implements IDataForm.SetDirtyFlag
        Dirty = True
    End Sub
    Private Sub IDataForm_GetData() Implements IDataForm.GetData
        LoadPositionData()
    End Sub
    ''' <summary>
    ''' The parms argument is ignored; both GetData overloads reload through LoadPositionData.
    ''' </summary>
    Private Sub IDataForm_GetData(parms As Object) Implements IDataForm.GetData
        LoadPositionData()
    End Sub
    ''' <summary>
    ''' Save returns nothing, so the result is whatever _booRecordUpdated holds after Save has run.
    ''' </summary>
    Private Function IDataForm_SaveData() As Boolean Implements IDataForm.SaveData
        Save()
        Return _booRecordUpdated
    End Function
    ''' <summary>
    ''' The data argument is ignored, and the form saves its own current record.
    ''' </summary>
    Private Function IDataForm_SaveData(data As Object) As Boolean Implements IDataForm.SaveData
        Return IDataForm_SaveData()
    End Function
    Private Function IDataForm_ValidateData() As Boolean Implements IDataForm.ValidateData
        Return ValidSaveData()
    End Function
    ''' <summary>
    ''' The data argument is ignored; validation checks the form's own fields.
    ''' </summary>
    Private Function IDataForm_ValidateData(data As Object) As Boolean Implements IDataForm.ValidateData
        Return ValidSaveData()
    End Function
    ''' <summary>
    ''' The result is read from _booRecordDeleted after DeleteRecord runs, in the same way SaveData
    ''' reads _booRecordUpdated.
    ''' </summary>
    Private Function IDataForm_DeleteData() As Boolean Implements IDataForm.DeleteData
        DeleteRecord()
        Return _booRecordDeleted
    End Function
    Private Function IDataForm_DeleteData(data As Object) As Boolean Implements IDataForm.DeleteData
        Return IDataForm_DeleteData()
    End Function

    Private Sub IDataForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RaiseEvent DataFormShown(Me, e)
    End Sub
    ''' <summary>
    ''' The same FormClosingEventArgs object is passed on, so a listener that sets Cancel stops the
    ''' form from closing.
    ''' </summary>
    Private Sub IDataForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        RaiseEvent DataFormClosing(Me, e)
    End Sub
    Private Sub IDataForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent DataFormClosed(Me, e)
    End Sub
    ''' <summary>
    ''' SelectedIndexChanged also fires when code changes the selection, for example while the
    ''' siblings list is reloaded, so listeners hear about those changes too.
    ''' </summary>
    Private Sub IDataForm_RecordChanged(sender As Object, e As EventArgs) Handles cboSelectPosition.SelectedIndexChanged
        RaiseEvent DataObjectChanged(Me, e)
    End Sub

#End Region

End Class
