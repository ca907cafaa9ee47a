' Stands in for smaller parts of the vendor framework: ITerminator, the GL account lookup (GLLookupWrapper), the
' printer choice dialog (dlgPrinters), the work-calendar mass-change layout, ServerSecurity and the about box.
Imports System.Drawing
Imports System.Windows.Forms

Namespace TELTANORSystem

    ''' <summary>Security record of a server answer (declared by the program, never filled).</summary>
    Public Class ServerSecurity
    End Class

End Namespace

Namespace TELTANORSystem.GUI

    Public Class GlobalDialogs

        ''' <summary>The about box.</summary>
        Public Shared ReadOnly TELTANORAbout As New AboutBox

        Public Class AboutBox

            ''' <summary>Shows the application's name and version in a plain dialog.</summary>
            Public Sub LaunchAbout()
                Dim asm As Reflection.Assembly = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetExecutingAssembly())
                Using frm As New Form With {.Text = "About " & TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName,
                                            .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                            .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(360, 120)}
                    frm.Controls.Add(New Label With {.Location = New Point(12, 12), .Size = New Size(336, 60),
                        .Text = TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName & vbCrLf & "Version " & asm.GetName().Version.ToString()})
                    Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(273, 85)}
                    frm.Controls.Add(ok)
                    frm.AcceptButton = ok
                    frm.ShowDialog()
                End Using
            End Sub

        End Class

    End Class

End Namespace

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>The main form's part in record navigation and shutdown (frmMain implements it).</summary>
    Public Interface ITerminator
        Sub TerminateApplication(ByVal sender As Object, ByVal reason As String)
        Function OnFirstRow() As Boolean
        Function OnLastRow() As Boolean
        Function GoToFirstRow(ByVal ColumnOfCode As Integer) As String
        Function GoToPreviousRow(ByVal ColumnOfCode As Integer) As String
        Function GoToNextRow(ByVal ColumnOfCode As Integer) As String
        Function GoToLastRow(ByVal ColumnOfCode As Integer) As String
    End Interface

    ''' <summary>GL account lookup. The GL lookup program is absent: the account is asked for in a small dialog.</summary>
    Public Class GLLookupWrapper

        Public Shared SessionID As String = ""
        Public Shared UserDI As String = ""
        Public Shared UserYR As String = ""
        Public Shared UserSite As String = ""
        Public Shared DATAName As String = ""
        Public Shared DontReturnAcct As Boolean
        Public Shared AccountReturned As String = ""

        ''' <summary>0 when the lookup can start (district and year given), else 1.</summary>
        Public Shared Function InitLookup() As Integer
            AccountReturned = ""
            Return If(String.IsNullOrEmpty(UserDI) OrElse String.IsNullOrEmpty(UserYR), 1, 0)
        End Function

        ''' <summary>Asks for an account (starting from the one given); AccountReturned gets it unless DontReturnAcct.</summary>
        Public Shared Sub ShowLookUp(ByVal account As String)
            Dim answer As String = Microsoft.VisualBasic.Interaction.InputBox("Account for district " & UserDI & ", year " & UserYR & ":", "GL Account Lookup", If(account, ""))
            If Not DontReturnAcct AndAlso answer <> "" Then AccountReturned = answer
        End Sub

    End Class

    ''' <summary>Lets the user pick a printer as soon as it is made.</summary>
    Public Class dlgPrinters

        Public ReadOnly DialogResult As DialogResult
        Public ReadOnly SelectedPrinterName As String = ""

        Public Sub New()
            Using pd As New PrintDialog With {.UseEXDialog = True}
                DialogResult = pd.ShowDialog()
                If DialogResult = DialogResult.OK Then SelectedPrinterName = pd.PrinterSettings.PrinterName
            End Using
        End Sub

    End Class

End Namespace

Namespace TELTANORSystem.TELTANORNetBase.WorkCalendarSettings

    ''' <summary>One saved set of work-calendar mass-change choices (stored binary-serialised by the program).</summary>
    <Serializable()>
    Public Class MassChangeSettingsLayout

        ''' <summary>In the order of the program's own SaveMassSettings.CodeType (0-6): its old saved settings are
        ''' copied over by number.</summary>
        Public Enum CodeType
            RegularWorkDay
            HalfDay
            NonWorkDay
            PaidHoliday
            SpecialNonWorkDay
            QuarterDay
            VacationDay
        End Enum

        Public Enum DatesType
            CurrentMonth
            WholeYear
            DateRanges
        End Enum

        Public SavedName As String = ""
        Public District As String = ""
        Public Year As String = ""
        Public SelectedCode As CodeType
        Public SelectedDateType As DatesType
        Public SundaySelected As Boolean
        Public MondaySelected As Boolean
        Public TuesdaySelected As Boolean
        Public WednesdaySelected As Boolean
        Public ThursdaySelected As Boolean
        Public FridaySelected As Boolean
        Public SaturdaySelected As Boolean
        Public DateRange1From As Date
        Public DateRange1To As Date
        Public DateRange2From As Date
        Public DateRange2To As Date
        Public DateRange3From As Date
        Public DateRange3To As Date
        Public DateRange4From As Date
        Public DateRange4To As Date

    End Class

End Namespace
