' Plain record of public fields describing one column, with no validation or defaults of its own.
Imports TELTANORSystem.GUI.Controls.TELTANORGridNET

Public Class ImportSpec
    Public ColumnHeader As String
    Public ColumnType As ColumnImportType
    Public ColumnFormat As String
    Public ColumnRequired As Boolean
    Public ColumnLength As Integer
End Class
