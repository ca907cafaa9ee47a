' Stand-in for the vendor's record classes (TELTANORSystem.Databases.SYSCTL): fields and methods as the program uses them,
' each record a fixed-width string (layout engine in MasterfileRecord.vb). Not the vendor's code.

Namespace TELTANORSystem.Databases.SYSCTL

    Public Class D_SETTINGS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As TELTANORSystem.Databases.RecordLayout = Define(GetType(D_SETTINGS),
            "KeyAppId:10 KeyKey:10 KeyModId:10 KeySection:10 KeyUserId:10 SeAppId:10 SeModId:10 " &
            "SeSection:10 SeUserId:10 UserId:10 Value:10")

        Public KeyAppId As String
        Public KeyKey As String
        Public KeyModId As String
        Public KeySection As String
        Public KeyUserId As String
        Public SeAppId As String
        Public SeModId As String
        Public SeSection As String
        Public SeUserId As String
        Public UserId As String
        Public Value As String

        Public Sub New()
        End Sub

        Public Sub New(initialValue As String)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_SETTINGS
            Return Read(Of D_SETTINGS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
