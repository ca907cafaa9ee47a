''' <summary>
''' Contract for data-entry forms that host the placement control: uctlPlacement reads the
''' hosting form's mode through it.
''' </summary>
Public Interface IDataForm
    Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
End Interface
