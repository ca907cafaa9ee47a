' A mass-change setting (J66) saved under a name that another fiscal year of the district already uses is added
' for this year: the other year keeps its own setting.

Partial Public Class WorkCalendarTests

    <Fact>
    Public Sub J66_SavingANameAnotherYearUsesKeepsThatYearsSetting()
        Dim session = ProgramHarness.ServerSession()
        Dim year As String = session("UserYear")
        Dim save = Sub(pick As Func(Of frmMassChange, RadioButton))
                       Using dialog As New frmMassChange(9, 2026)
                           pick(dialog).Checked = True
                           SaveMassSettings.AddSettings("SAME NAME", dialog)
                       End Using
                       SaveMassSettings.SaveSettings()
                   End Sub
        h.Ui(Sub() save(Function(d) d.btnPH))
        session("UserYear") = (CInt(year) + 1).ToString("00")
        Try
            h.Ui(Sub() save(Function(d) d.btnNW))
        Finally
            session("UserYear") = year
        End Try
        Dim kept = h.Ui(Function()
                            SaveMassSettings.LoadSettings()
                            Return SaveMassSettings.GetSettings("SAME NAME")
                        End Function)
        Assert.NotNull(kept)
        Assert.Equal(TELTANORSystem.TELTANORNetBase.WorkCalendarSettings.MassChangeSettingsLayout.CodeType.PaidHoliday, kept.SelectedCode)
    End Sub

End Class
