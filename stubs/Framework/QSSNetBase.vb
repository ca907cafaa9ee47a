' Stands in for the vendor framework's older names (QSSSystem.QSSNetBase): each is the TELTANORSystem class under
' its old name, plus the old form printer and date helper.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace QSSSystem.QSSNetBase

    Public Class QSSClass
        Inherits TELTANORSystem.TELTANORNetBase.TELTANORClass
    End Class

    Public Class QSSGlobal
        Inherits TELTANORSystem.TELTANORNetBase.TELTANORGlobal

        Public Shared Function GetQSSIcon(ByVal name As String) As Icon
            Return GetTELTANORIcon(name)
        End Function
    End Class

    Public Class CoreRoutines
        Inherits TELTANORSystem.TELTANORNetBase.CoreRoutines
    End Class

    Public Class SaveCustomSettings
        Inherits TELTANORSystem.TELTANORNetBase.SaveCustomSettings
    End Class

    ''' <summary>Base of TELTANORSocketProxy, so that a socket fits a field of the old type.</summary>
    Public MustInherit Class QSSSocketProxy
    End Class

    Public Module QSSRoutines

        ''' <summary>A date as MM/dd/yyyy ("" when it is no date).</summary>
        Public Function FormatQSSDate(ByVal value As Object) As String
            If value Is Nothing OrElse Not IsDate(value) Then Return ""
            Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetDateInStandardTELTANORFormat(CDate(value))
        End Function

    End Module

    ''' <summary>Prints a picture of a form.</summary>
    Public Class QSSFormPrinter

        ''' <summary>Prints the form as it looks; showDialog lets the user pick the printer first, fitToPage scales
        ''' the picture to the printable area.</summary>
        Public Shared Sub PrintForm(ByVal frm As Form, ByVal showDialog As Boolean, ByVal fitToPage As Boolean)
            Using picture As New Bitmap(frm.Width, frm.Height), doc As New PrintDocument()
                frm.DrawToBitmap(picture, New Rectangle(0, 0, frm.Width, frm.Height))
                doc.DocumentName = frm.Text
                doc.DefaultPageSettings.Landscape = frm.Width > frm.Height
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim area As Rectangle = e.MarginBounds
                        Dim scale As Single = 1.0F
                        If fitToPage OrElse picture.Width > area.Width OrElse picture.Height > area.Height Then
                            scale = Math.Min(CSng(area.Width / picture.Width), CSng(area.Height / picture.Height))
                        End If
                        e.Graphics.DrawImage(picture, area.Left, area.Top, picture.Width * scale, picture.Height * scale)
                    End Sub
                If showDialog Then
                    Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                        If dlg.ShowDialog(frm) <> DialogResult.OK Then Return
                    End Using
                End If
                doc.Print()
            End Using
        End Sub

    End Class

End Namespace
