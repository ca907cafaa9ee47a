' Stand-in for the vendor's record classes (TELTANORSystem.Databases.CMasterfile, PERPAY.TestMaster):
' the two that are no fixed-width masterfile records of their own.

Namespace TELTANORSystem.Databases

    ''' <summary>A masterfile definition as frmBCTMF.MasterFile receives it: its description and security id.
    ''' The program's own VelriLia.CMasterfile carries the full definition; it can stand in for this one
    ''' by inheriting it and overriding the two properties.</summary>
    Public Class CMasterfile
        Public Overridable Property Description As String
        Public Overridable Property SecurityID As String
    End Class

End Namespace

Namespace TELTANORSystem.Databases.PERPAY

    ''' <summary>One test-master row (HRPXMN 04.03): the program cuts it itself, Code 1-4, Name 5-34,
    ''' Abbr 35-42, RFU 43-92, into the elements of a ReDim'd array, so it is a value type.</summary>
    Public Structure TestMaster
        Public Code As String
        Public Name As String
        Public Abbr As String
        Public RFU As String
    End Structure

End Namespace
