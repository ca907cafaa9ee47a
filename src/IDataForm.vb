''' <summary>
''' Contract for a data-entry form that callers can drive without knowing its concrete type. Callers
''' can show and close it, switch it between DATA_FORM_MODE values, display a data object, and get,
''' validate, save or delete data. Most of these have overloads that take an explicit object,
''' parameters or mode. Events report showing, closing, closed and a change of the current data
''' object. IsDirty is paired with SetDirtyFlag and ClearDirtyFlag.
''' </summary>
Public Interface IDataForm
    Event DataFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
    Event DataFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    Event DataFormClosed(ByVal sender As Object, ByVal e As System.EventArgs)
    Event DataObjectChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    ReadOnly Property ID() As String
    ReadOnly Property CurrDataObject() As Object

    Property HatchColor() As System.Drawing.Color
    Property IsDirty() As Boolean

    Sub ShowForm(ByVal caller As Object)
    Sub ShowForm(ByVal caller As Object, ByVal mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
    Sub CloseForm()
    Sub CloseForm(ByVal caller As Object)

    Sub DisplayData()
    Sub DisplayData(ByVal data As Object)
    Sub DisplayData(ByVal data As Object, ByVal mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)

    Sub SetFormMode()
    Sub SetFormMode(ByVal mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
    Sub DisplayStatus(ByVal msg As String)

    Sub ClearForm()
    Sub ClearDirtyFlag()
    Sub SetDirtyFlag()

    Sub GetData()
    Sub GetData(ByVal parms As Object)
    Function SaveData() As Boolean
    Function SaveData(ByVal data As Object) As Boolean
    Function ValidateData() As Boolean
    Function ValidateData(ByVal data As Object) As Boolean
    Function DeleteData() As Boolean
    Function DeleteData(ByVal data As Object) As Boolean
End Interface
