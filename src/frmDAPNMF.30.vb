Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmDAPNMF
    Implements IDataForm

    ''' <summary>
    ''' The placement control (uctlPlacement) reads the form's mode through IDataForm.
    ''' </summary>
    Private Property IDataForm_Mode As DATA_FORM_MODE Implements IDataForm.Mode
        Get
            Return Mode
        End Get
        Set(value As DATA_FORM_MODE)
            Mode = value
        End Set
    End Property

End Class
