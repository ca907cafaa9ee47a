#Region " System Imports "

#End Region

#Region " TELTANOR .NET Imports "
Imports PERPAY = TELTANORSystem.Databases.PERPAY
#End Region

#Region " Form Code "
Partial Public Class frmBCTMF
    Inherits System.Windows.Forms.Form

#Region " Local Variables "

#End Region
#Region " Private Procedures "

#Region " Event Handlers "

    Private Sub qcmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmdReset.Click
        'Purpose:   Displays all districts in value 2 in the District
        '           grid to 0 - Disallowed from individual use in
        '           the current Benefit.
        '           Then disp districts as 1 - Signature capable
        '           (look at the Dissig array to find
        '           which ones to set different from 0)
        'Access:    Private
        'Arguments: (sender) the object raising the event
        '           (e) any arguments associated with the event
        'Change History:
        'Date       Desc. of Chg
        '09/15/00   Copied from DDM BCM and changed to use TELTANOR Grid
        Dim index As Integer
        Dim i As Integer
        ' Only the first benefit control record supplies the values.
        With _BenefitCtl(0)
            ' Clearing first leaves rows with no matching district disallowed.
            For i = 0 To qgrdDistricts.RowCount - 1
                qgrdDistricts(_GRD_DIST_MASK, i).Value = "0"
            Next
            For index = 1 To 99
                For i = 0 To qgrdDistricts.RowCount - 1
                    ' Both sides are padded to two digits so a cell of "7" matches district
                    ' 07; codes outside 1 to 99 never match and keep "0".
                    If qgrdDistricts(_GRD_DIST_NUM, i).Value.ToString.PadLeft(2, "0"c) = index.ToString.PadLeft(2, "0"c) Then
                        ' DiSig is zero-based, so district 12 reads DiSig(11).
                        qgrdDistricts(_GRD_DIST_MASK, i).Value = .DiSig(index - 1)
                    End If
                Next
            Next
        End With
    End Sub

#End Region

#End Region

End Class

#End Region
