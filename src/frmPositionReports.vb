' Acts as a menu of five position reports, opening a different report window for each button. Two
' report form families are used, chosen by the enhanced flag passed at construction. The flag also
' sets the caption and which of two location strings the form uses. On load, an empty location
' string is first filled with a centred default and then applied. On closing, the bounds are saved
' back, but only when the window is in its normal state.
Option Strict On
Option Explicit On
Option Infer On

Imports TELTANORNetDatabases
Imports TELTANORSystem

Partial Public Class frmPositionReports

    ''' <summary>
    ''' Set only by the parameterised constructor. It selects the report family, the caption, and
    ''' which location string is read and written. The parameterless constructor leaves it False, so
    ''' standard mode applies and the designer caption stays.
    ''' </summary>
    Private _Enhanced As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal enhanced As Boolean)

        ' Chaining first makes sure the designer controls exist before the caption and flag are
        ' set.
        Me.New() 'Call the default constructor (required by Windows Form Designer)
        _Enhanced = enhanced 'Set the enhanced flag

        If enhanced Then
            Me.Text = "Position Reports (Enhanced)"
        Else
            Me.Text = "Position Reports (Standard)"
        End If

    End Sub

    ''' <summary>
    ''' Every button handler follows this pattern: enhanced mode opens the numbered report form and
    ''' standard mode opens its DAP counterpart. Show is modeless, so this menu stays usable and
    ''' several reports can be open at once. If Show throws, the error appears in a message box
    ''' titled with this form's caption rather than propagating.
    ''' </summary>
    Private Sub btnAuthorized_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuthorized.Click
        If _Enhanced Then
            Dim rpt As New frmPositionReport1()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim rpt As New frmPositionReport1DAP()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the authorized button, for report pair 2.
    ''' </summary>
    Private Sub btnEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmployee.Click
        If _Enhanced Then
            Dim rpt As New frmPositionReport2()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim rpt As New frmPositionReport2DAP()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnAbbreviated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbreviated.Click
        If _Enhanced Then
            Dim rpt As New frmPositionReport3()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim rpt As New frmPositionReport3DAP()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccount.Click
        If _Enhanced Then
            Dim rpt As New frmPositionReport4()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim rpt As New frmPositionReport4DAP()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for report pair 5, the last of the five buttons.
    ''' </summary>
    Private Sub btnIncomplete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncomplete.Click
        If _Enhanced Then
            Dim rpt As New frmPositionReport5()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim rpt As New frmPositionReport5DAP()
            Try
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub frmPositionReports_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A minimized or maximized window is not saved, so the last normal bounds are kept for the
        ' next load.
        If Me.WindowState = FormWindowState.Normal Then
            If _Enhanced Then
                SaveFormLocSize(Me, frmPosRpts_LocSize)
            Else
                SaveFormLocSize(Me, frmPosRptsDAP_LocSize)
            End If
        End If
    End Sub

    Private Sub frmPositionReports_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' An empty string means no saved value yet, so a default "x,y,width,height" is built that
        ' centres the form on the primary working area. Integer division drops any odd pixel. For
        ' example, a 1920x1040 area and an 800x600 form give "560,220,800,600".
        If _Enhanced Then
            If frmPosRpts_LocSize = "" Then
                Dim WorkingArea As Rectangle = Screen.PrimaryScreen.WorkingArea
                frmPosRpts_LocSize = ((WorkingArea.Width - Me.Width) \ 2).ToString & ","
                frmPosRpts_LocSize &= ((WorkingArea.Height - Me.Height) \ 2).ToString & ","
                frmPosRpts_LocSize &= Me.Width.ToString & ","
                frmPosRpts_LocSize &= Me.Height.ToString
            End If
        Else
            If frmPosRptsDAP_LocSize = "" Then
                Dim WorkingArea As Rectangle = Screen.PrimaryScreen.WorkingArea
                frmPosRptsDAP_LocSize = ((WorkingArea.Width - Me.Width) \ 2).ToString & ","
                frmPosRptsDAP_LocSize &= ((WorkingArea.Height - Me.Height) \ 2).ToString & ","
                frmPosRptsDAP_LocSize &= Me.Width.ToString & ","
                frmPosRptsDAP_LocSize &= Me.Height.ToString
            End If
        End If

        ' The string is applied in both cases, whether it was just seeded or saved by an earlier
        ' close. The same mode choice decides which string is used here.
        If _Enhanced Then
            SetupFormLocSize(Me, frmPosRpts_LocSize, False) 'Read settings
        Else
            SetupFormLocSize(Me, frmPosRptsDAP_LocSize, False) 'Read settings
        End If

    End Sub

    Private Sub tsmExit_Click(sender As Object, e As EventArgs) Handles tsmExit.Click
        ' Closing here raises FormClosing, so leaving through the menu also saves the location and
        ' size.
        Me.Close()
    End Sub
End Class
