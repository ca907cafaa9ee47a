' Stand-in for the vendor's record classes (TELTANORSystem.Databases.GLDSYS): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.GLDSYS

    Public Class BATCH
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(BATCH),
            "Desc:30 Kind:1 No:2 Status:10")

        Public Desc As String
        Public Kind As String
        Public No As String
        Public Status As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(CSSF_OPTION),
            "Key:10 PayBeg:10 PayEnd:10 PyLiab:10")

        Public Key As String
        Public PayBeg As String
        Public PayEnd As String
        Public PyLiab As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(DISTRICT),
            "AcctclassLen:10 AcctTitle:10 AcFieldDelim:10*10 AcFieldId:10*10 AcFieldLen:10*10 " &
            "AcFieldStart:10*10 AcFieldType:1*10 AcNoFields:10 Addr1:10 Addr2:10 AuditDate:8 AuditId:10 " &
            "AuditTime:6 City:10 FicaId:10 GlDiNo:2 Name:30 No:2 ObjectLoc:10 PersOption:10 " &
            "PersPercent:11.2 SitId:10 State:10 StrsOption:10 StrsPercent:11.2 SubobjectLoc:10 SuiId:10 " &
            "WorkCompRate:10 YrNo:10 Zip:10")

        Public AcctclassLen As String
        Public AcctTitle As String
        Public AcFieldDelim() As String
        Public AcFieldId() As String
        Public AcFieldLen() As String
        Public AcFieldStart() As String
        Public AcFieldType() As String
        Public AcNoFields As String
        Public Addr1 As String
        Public Addr2 As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public City As String
        Public FicaId As String
        Public GlDiNo As String
        Public Name As String
        Public No As String
        Public ObjectLoc As String
        Public PersOption As String
        Public PersPercent As Double
        Public SitId As String
        Public State As String
        Public StrsOption As String
        Public StrsPercent As Double
        Public SubobjectLoc As String
        Public SuiId As String
        Public WorkCompRate As String
        Public YrNo As String
        Public Zip As String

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(M_FIELD_MASTER),
            "FieldId:10 FieldMnemonic:10 FieldName:30")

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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(PROGRAM_OPTION),
            "Data:10")

        Public Data As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(VENDOR),
            "IdNo:10 MsgFlag:1 No:2 Ve1099Flag:1 VendorType:1")

        Public IdNo As String
        Public MsgFlag As String
        Public No As String
        Public Ve1099Flag As String
        Public VendorType As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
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

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(VENDOR_RELATIONSHIP),
            "AuditDate:8 AuditId:10 AuditTime:6 Code:4 Dist:2 Name:30 NameAbbr:8")

        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Code As String
        Public Dist As String
        Public Name As String
        Public NameAbbr As String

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
