' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.CoreRoutines (string and caption helpers),
' its QSSHPNET conversions and the module-level helpers of TELTANORSystem.TELTANORNetBase.
Imports System.IO
Imports System.Windows.Forms

Namespace TELTANORSystem.TELTANORNetBase

    Public Module CoreRoutines

        ''' <summary>True when the text is Nothing, empty or only blanks (also called as an extension of String).</summary>
        <System.Runtime.CompilerServices.Extension()>
        Public Function BlankStringValue(ByVal value As String) As Boolean
            Return value Is Nothing OrElse value.Trim().Length = 0
        End Function

        ''' <summary>The value cut or padded to length; padRight pads on the right, else on the left.</summary>
        Public Function GetFixedLengthString(ByVal value As String, ByVal length As Integer, Optional ByVal padChar As String = " ", Optional ByVal padRight As Boolean = True) As String
            Dim s As String = If(value, "")
            Dim c As Char = If(String.IsNullOrEmpty(padChar), " "c, padChar(0))
            If s.Length > length Then Return s.Substring(0, length)
            Return If(padRight, s.PadRight(length, c), s.PadLeft(length, c))
        End Function

        ''' <summary>Sets the caption: title - information [system].</summary>
        Public Sub SetupFormCaption(ByVal frm As Form, ByVal title As String, ByVal information As String, Optional ByVal systemName As String = "")
            Dim caption As String = If(title, "")
            If Not BlankStringValue(information) Then caption &= " - " & information.Trim()
            If Not BlankStringValue(systemName) Then caption &= " [" & systemName.Trim() & "]"
            frm.Text = caption
        End Sub

        ''' <summary>A date as the standard display text, MM/dd/yyyy.</summary>
        Public Function GetDateInStandardTELTANORFormat(ByVal value As Date) As String
            Return value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        End Function

    End Module

    ''' <summary>Conversions of HP-style numeric fields.</summary>
    Public Class QSSHPNET

        ''' <summary>An unsigned numeric field (digits) as a number with the given implied decimals.</summary>
        Public Shared Function HPUnsignedNumToVar(ByVal value As String, ByVal decimals As Integer) As Decimal
            Dim digits As String = If(value, "").Trim()
            If digits = "" Then Return 0D
            Return Decimal.Parse(digits, Globalization.CultureInfo.InvariantCulture) / CDec(10 ^ decimals)
        End Function

    End Class

    ''' <summary>Module-level helpers and types of TELTANORSystem.TELTANORNetBase (reachable unqualified where
    ''' TELTANORNetBase is imported).</summary>
    Public Module NetBaseHelpers

        ''' <summary>Status strip modes of the NetBase family.</summary>
        Public Enum TELTANORStatusStripMode
            QSUpperStatusStripOnly
        End Enum

        ''' <summary>Data directory of the IXS/ARIX user (under the temp directory).</summary>
        Public ReadOnly Property TELTANORPathDataIXSARIXUser As String
            Get
                Return Path.Combine(Path.GetTempPath(), "TELTANOR")
            End Get
        End Property

        ''' <summary>An HP time (HHMMSS, or HHMMSSCC with hundredths) formatted with a .NET time format.</summary>
        Public Function HPTimetoStrMulti(ByVal hpTime As Object, ByVal format As String) As String
            Dim s As String = CStr(hpTime).Trim()
            s = If(s.Length > 6, s.PadLeft(8, "0"c).Substring(0, 6), s.PadLeft(6, "0"c))
            Dim t As New Date(1, 1, 1, CInt(s.Substring(0, 2)) Mod 24, CInt(s.Substring(2, 2)) Mod 60, CInt(s.Substring(4, 2)) Mod 60)
            Return t.ToString(format, Globalization.CultureInfo.InvariantCulture)
        End Function

    End Module

End Namespace
