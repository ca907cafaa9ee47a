' Stands in for the Scripting runtime's file objects (Scripting.FileSystemObject, TextStream, IOMode, Tristate)
' over System.IO; only what frmMain uses.
Imports System.IO

Namespace Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Enum Tristate
        TristateUseDefault = -2
        TristateTrue = -1
        TristateFalse = 0
    End Enum

    Public Class FileSystemObject

        Public Function FileExists(ByVal fileSpec As String) As Boolean
            Return File.Exists(fileSpec)
        End Function

        ''' <summary>Opens a text file; Tristate picks Unicode (True), ASCII (False) or the default encoding.</summary>
        Public Function OpenTextFile(ByVal fileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading, Optional ByVal Create As Boolean = False, Optional ByVal Tristate As Tristate = Tristate.TristateFalse) As TextStream
            ' TristateFalse uses .NET's 7-bit ASCII encoding here, so any character outside 7-bit
            ' ASCII is read or written as '?'. The Scripting runtime handles its ASCII mode in the
            ' system ANSI code page instead.
            Dim encoding As Text.Encoding = If(Tristate = Tristate.TristateTrue, Text.Encoding.Unicode, If(Tristate = Tristate.TristateFalse, Text.Encoding.ASCII, Text.Encoding.Default))
            Select Case IOMode
                Case IOMode.ForReading
                    Return New TextStream(New StreamReader(fileName, encoding))
                Case Else
                    If Not Create AndAlso Not File.Exists(fileName) Then Throw New FileNotFoundException(fileName)
                    Return New TextStream(New StreamWriter(fileName, IOMode = IOMode.ForAppending, encoding))
            End Select
        End Function

    End Class

    Public Class TextStream

        Private ReadOnly _reader As StreamReader
        Private ReadOnly _writer As StreamWriter

        Friend Sub New(ByVal reader As StreamReader)
            _reader = reader
        End Sub

        Friend Sub New(ByVal writer As StreamWriter)
            _writer = writer
        End Sub

        Public Function ReadLine() As String
            Dim line As String = _reader.ReadLine()
            If line Is Nothing Then Throw New EndOfStreamException()
            Return line
        End Function

        Public Sub Close()
            If _reader IsNot Nothing Then _reader.Dispose()
            If _writer IsNot Nothing Then _writer.Dispose()
        End Sub

    End Class

End Namespace
