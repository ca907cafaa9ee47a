' Issue 44, part c: a credential description of 96 lines keeps its last line (J92 CA, J94 CV, J95 CW).

Partial Public Class ComplexFileTests

    ''' <summary>Adds the code with a description of the lines through the form and gives the lines shown in Change.</summary>
    Private Function LinesReadBack(Of T As Form)(mfid As String, code As String, lines As String(), comments As Func(Of T, Control)) As String()
        Return DescriptionReadBack(mfid, code, comments, String.Join(vbCrLf, lines)).Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.TrimEnd()).Where(Function(l) l <> "").ToArray()
    End Function

    <Fact>
    Public Sub J92_J95_ADescriptionOfNinetySixLinesKeepsItsLastLine()
        Dim lines As String() = Enumerable.Range(1, 96).Select(Function(i) "LINE " & i.ToString("00")).ToArray()
        Assert.Equal(lines, LinesReadBack(Of frmCAMF)("CA", "92LN", lines, Function(f) f.txtComments))
        Assert.Equal(lines, LinesReadBack(Of frmCVMF)("CV", "94LN", lines, Function(f) f.txtComments))
        Assert.Equal(lines, LinesReadBack(Of frmCWMF)("CW", "95LN", lines, Function(f) f.txtComments))
    End Sub

End Class
