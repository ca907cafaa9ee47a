' Stand-in for the vendor framework's IMasterfileRetriever: what every record class offers the XDS masterfile dictionaries.
Namespace TELTANORSystem.TELTANORNetBase

    Public Interface IMasterfileRetriever
        ''' <summary>A new record of the same class read from its fixed-width record string.</summary>
        Function RetrieveFromString(recordString As String, serverDataType As String) As IMasterfileRetriever
        ''' <summary>The record as its fixed-width record string.</summary>
        Function RetrieveAsString(serverDataType As String) As String
        ''' <summary>The value of a field by its property name (the key field SetupMF names), "" when there is none.</summary>
        Function RetrieveFieldValue(fieldName As String) As String
    End Interface

End Namespace
