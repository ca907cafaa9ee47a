' Credential expanded descriptions (J92-J95) read back as saved under both server data types,
' and a position-control position (J59) opened in a year with no position bonus codes.

Partial Public Class ComplexFileTests

    ''' <summary>Runs the action with the stand-in server's session of that data type (QDBN or QDBI).</summary>
    Private Sub WithDataType(dataType As String, action As Action)
        Dim session = ProgramHarness.ServerSession()
        Dim before As String = session("ServerDataType")
        session("ServerDataType") = dataType
        Try
            action()
        Finally
            session("ServerDataType") = before
        End Try
    End Sub

    ''' <summary>Adds a credential code with a description (by default "Held by" and the code) through the form, opens
    ''' it again with Change and gives the description the form shows.</summary>
    Private Function DescriptionReadBack(Of T As Form)(mfid As String, code As String, comments As Func(Of T, Control), Optional description As String = Nothing) As String
        CloseLeftForms()
        Click(mfid)
        Dim f As T = Open(Of T)(m.tsmAddNewDownloadDefinitionNoPreload)
        h.Ui(Sub()
                 CodeAndName(f.Controls.Find("txtCode", True)(0), f.Controls.Find("txtName", True)(0), code, "DESCRIBED " & code)
                 comments(f).Text = If(description, "Held by " & code)
             End Sub)
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        Click(mfid)
        SelectRow(code)
        f = Open(Of T)(m.tsmChange)
        Dim text As String = h.Ui(Function() comments(f).Text).TrimEnd()
        Close(f)
        Return text
    End Function

    <Fact>
    Public Sub J92_J95_CredentialDescriptionsReadBackAsSaved()
        For Each dataType In {"QDBN", "QDBI"}
            Dim n As String = If(dataType = "QDBN", "6", "7")
            WithDataType(dataType,
                Sub()
                    Assert.Equal("Held by 92" & n & "A", DescriptionReadBack(Of frmCAMF)("CA", "92" & n & "A", Function(f) f.txtComments))
                    Assert.Equal("Held by 93" & n & "A", DescriptionReadBack(Of frmCBMF)("CB", "93" & n & "A", Function(f) f.txtComments))
                    Assert.Equal("Held by 94" & n & "A", DescriptionReadBack(Of frmCVMF)("CV", "94" & n & "A", Function(f) f.txtComments))
                    Assert.Equal("Held by 95" & n & "A", DescriptionReadBack(Of frmCWMF)("CW", "95" & n & "A", Function(f) f.txtComments))
                End Sub)
        Next
    End Sub

    ''' <summary>Answers the program's message boxes No (or their one button) until none comes; gives their texts.</summary>
    Private Function AnsweredNo() As List(Of String)
        Dim texts As New List(Of String)
        Dim box As Form = Nothing
        Do While h.WaitFor(Function()
                               box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                               Return box IsNot Nothing
                           End Function, 3)
            texts.Add(h.Ui(Function()
                               Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                               box.Controls.OfType(Of Button)().OrderBy(Function(b) b.Text.Replace("&", "") <> "No").First().PerformClick()
                               Return text
                           End Function))
        Loop
        Return texts
    End Function

    <Fact>
    Public Sub J59_PositionOpensInAYearWithNoBonusCodes()
        CloseLeftForms()
        ' This year's position bonus codes (stored under Di|FY|code) are set aside while the position is opened.
        Dim bonusCodes As IDictionary = h.Ui(Function() CType(ProgramHarness.ServerStore().GetType().GetMethod("Records").Invoke(ProgramHarness.ServerStore(), New Object() {"PB"}), IDictionary))
        Dim setAside = h.Ui(Function() bonusCodes.Keys.Cast(Of String)().Where(Function(k) k.Split("|"c)(1) = TELTANORClass.UserYear).ToDictionary(Function(k) k, Function(k) bonusCodes(k)))
        h.Ui(Sub() setAside.Keys.ToList().ForEach(Sub(k) bonusCodes.Remove(k)))
        Try
            Click("DAPN")
            h.Post(Sub() m.tsmAddNewDownloadDefinitionNoPreload.PerformClick())
            ' The form loads to its end (its bonus lists bound), or the program shows its exception message, answered
            ' No (not to report it, not to close the program).
            Dim f As frmDAPNMF = Nothing
            h.WaitFor(Function()
                          f = Application.OpenForms.OfType(Of frmDAPNMF)().FirstOrDefault(Function(x) x.Visible)
                          Return Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm") OrElse
                                 (f IsNot Nothing AndAlso f.cboBonus5.DataSource IsNot Nothing)
                      End Function, 60)
            Assert.Empty(AnsweredNo())
            Assert.Equal("Fiscal Year: 20" & TELTANORClass.UserYear, h.Ui(Function() f.qlFY.Text))
            h.Post(Sub() f.Close())
            AnsweredNo()
            Assert.False(h.Ui(Function() f.Visible))
        Finally
            h.Ui(Sub() setAside.ToList().ForEach(Sub(kv) bonusCodes(kv.Key) = kv.Value))
        End Try
    End Sub

End Class
