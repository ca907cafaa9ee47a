' Stand-in for the vendor's record classes (TELTANORSystem.Databases.GLDSYS):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.GLDSYS

    Public Class BATCH
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(BATCH),
            "No:8 Desc:30 Kind:2 Status:1")

        Public No As String
        Public Desc As String
        Public Kind As String
        Public Status As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As BATCH
            Return Read(Of BATCH)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class CSSF_OPTION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(CSSF_OPTION),
            "CssfDiNo:2 Key:2 PyLiab:8 PayBeg:8 PayEnd:8")

        Public CssfDiNo As String
        Public Key As String
        Public PyLiab As String
        Public PayBeg As String
        Public PayEnd As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As CSSF_OPTION
            Return Read(Of CSSF_OPTION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class DISTRICT
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(DISTRICT),
            "No:2 YrNo:2 GlDiNo:2 Name:30 AcctTitle:30 AcNoFields:2 AcctclassLen:2 ObjectLoc:2 " &
            "SubobjectLoc:2 AcFieldId:4*16 AcFieldStart:2*16 AcFieldLen:2*16 AcFieldDelim:1*16 " &
            "AcFieldType:1*16")

        Public No As String
        Public YrNo As String
        Public GlDiNo As String
        Public Name As String
        Public AcctTitle As String
        Public AcNoFields As Integer
        Public AcctclassLen As Integer
        Public ObjectLoc As Integer
        Public SubobjectLoc As Integer
        Public AcFieldId() As String
        Public AcFieldStart() As Integer
        Public AcFieldLen() As Integer
        Public AcFieldDelim() As String
        Public AcFieldType() As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As DISTRICT
            Return Read(Of DISTRICT)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class M_FIELD_MASTER
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(M_FIELD_MASTER),
            "FieldId:4 FieldMnemonic:8 FieldName:30")

        Public FieldId As String
        Public FieldMnemonic As String
        Public FieldName As String

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As M_FIELD_MASTER
            Return Read(Of M_FIELD_MASTER)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class PROGRAM_OPTION
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(PROGRAM_OPTION),
            "Data:100")

        Public Data As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As PROGRAM_OPTION
            Return Read(Of PROGRAM_OPTION)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class VENDOR
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(VENDOR),
            "No:6 VendorType:2 IdNo:11 MsgFlag:1 Ve1099Flag:1")

        Public No As String
        Public VendorType As String
        Public IdNo As String
        Public MsgFlag As String
        Public Ve1099Flag As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As VENDOR
            Return Read(Of VENDOR)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

    Public Class VENDOR_RELATIONSHIP
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(VENDOR_RELATIONSHIP),
            "Dist:2 Code:8 Name:30 NameAbbr:8 AuditDate:8 AuditId:4 AuditTime:8")

        Public Dist As String
        Public Code As String
        Public Name As String
        Public NameAbbr As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer

        Public Sub New()
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As VENDOR_RELATIONSHIP
            Return Read(Of VENDOR_RELATIONSHIP)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
