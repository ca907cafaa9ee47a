''' <summary>
''' Lets an implementer supply its own string form through AsString.
''' </summary>
Friend Interface IString
    Function AsString() As String
End Interface
