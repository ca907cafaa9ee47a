' Stand-in for the vendor's record classes (TELTANORSystem.Databases.SYSCTL):
' the fields and methods the program uses, each record a fixed-width string (engine in MasterfileRecord.vb).

Namespace TELTANORSystem.Databases.SYSCTL

    Public Class D_SETTINGS
        Inherits TELTANORSystem.Databases.MasterfileRecord

        Private Shared ReadOnly _layout As New TELTANORSystem.Databases.RecordLayout(GetType(D_SETTINGS),
            "KeyUserId:20 KeyAppId:8 KeyModId:8 KeySection:32 KeyKey:32 UserId:20 SeAppId:8 SeModId:8 " &
            "SeSection:32 SeUserId:20 Value:80")

        Public KeyUserId As String
        Public KeyAppId As String
        Public KeyModId As String
        Public KeySection As String
        Public KeyKey As String
        Public UserId As String
        Public SeAppId As String
        Public SeModId As String
        Public SeSection As String
        Public SeUserId As String
        Public Value As String

        Public Sub New()
        End Sub

        ''' <summary>A record with every text field "" and every array allocated (New() leaves them Nothing).</summary>
        Public Sub New(initialValue As String)
            Layout.Clear(Me)
        End Sub

        Public Shared Function FromString(recordString As String, serverDataType As String) As D_SETTINGS
            Return Read(Of D_SETTINGS)(recordString)
        End Function

        Public Shared Function GetSize(serverDataType As String) As Integer
            Return _layout.Size
        End Function
    End Class

End Namespace
