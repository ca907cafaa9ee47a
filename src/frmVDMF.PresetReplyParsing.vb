' Loads the form's preset values from the server's reply to a preset request, reading fixed
' character positions in one record. ProcessPresets is attached to the socket proxy's
' NotifyReceiveComplete event and only acts on command "12" with option "01". It then detaches
' itself, reads the received records, splits them by the header's record size and, for status
' "03", fills flags, defaults, numeric ranges and three subjectivity tables. Once a matching reply
' has been handled, whether empty or parsed, it clears frmVDMF._IsProcessing.
Option Strict On
Option Explicit On

Imports TELTANORSystem.Databases
Imports TELTANORSystem.Strings
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

Partial Public Class frmVDMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region " Class VDPresets"
    Partial Private Class VDPresets

#Region " Collect Presets"
        Private Sub ProcessPresets(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
            ' Replies for any other command or option fall through with the handler still attached
            ' and the processing flag left as it is.
            If MH.strCmd = "12" And MH.strOption = "01" Then
                ' Detaching before parsing makes the subscription single-use, so each later preset
                ' request has to attach the handler again.
                RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessPresets
                Dim MyBuffer() As String = EntryPoint._SCB.Records
                ' An empty first slot means no records came back; _PayBonusCode is reset to a
                ' one-element array before leaving.
                If IsNothing(MyBuffer(LBound(MyBuffer))) Then
                    ReDim _PayBonusCode(0)
                    frmVDMF._IsProcessing = False
                    Exit Sub
                End If
                ' The record length comes from the header, so the positions read below assume
                ' records of that size.
                SplitRecords(MyBuffer, CInt(MH.strRec_Size), False)
                Try

                    ' Only status "03" fills the presets; "04" and "05" are accepted but change
                    ' nothing.
                    Select Case MH.strStatus
                        Case "03"
                            ' Mid is 1-based, so position 11 is the twelfth character from index
                            ' zero; a blank payment cycle defaults to "P".
                            If Mid(MyBuffer(0), 11, 1) = " " Then
                                _PaymentCyclePreset = "P"
                            Else
                                _PaymentCyclePreset = Mid(MyBuffer(0), 11, 1)
                            End If
                            _VLDOverridePreset = Mid(MyBuffer(0), 12, 1)
                            If Mid(MyBuffer(0), 13, 1) = "Y" Then
                                _PayeeNameReqd = True
                            Else
                                _PayeeNameReqd = False
                            End If
                            ' Any value other than "N" allows zero and presets the field to zeros;
                            ' "N" leaves it blank.
                            If Mid(MyBuffer(0), 14, 1) = "N" Then
                                _ClassZeroAllowed = False
                                _ClassPreset = Space(2)
                            Else
                                _ClassZeroAllowed = True
                                _ClassPreset = "00"
                            End If
                            If Mid(MyBuffer(0), 15, 1) = "N" Then
                                _BenefitMappingZeroAllowed = False
                                _BenefitMappingPreset = Space(2)
                            Else
                                _BenefitMappingZeroAllowed = True
                                _BenefitMappingPreset = "0000"
                            End If
                            ' The ranges sit at positions 26-27, 29-30, 32-35 and 37-40, with
                            ' single separator characters skipped. Non-numeric text falls back to
                            ' the defaults 0-60 or 0-120, so "05" at 26-27 gives _ClassMin = 5.
                            If IsNumeric(Mid(MyBuffer(0), 26, 2)) Then _ClassMin = CInt(Mid(MyBuffer(0), 26, 2)) Else _ClassMin = 0
                            If IsNumeric(Mid(MyBuffer(0), 29, 2)) Then _ClassMax = CInt(Mid(MyBuffer(0), 29, 2)) Else _ClassMax = 60
                            If IsNumeric(Mid(MyBuffer(0), 32, 4)) Then _BenefitMappingMin = CInt(Mid(MyBuffer(0), 32, 4)) Else _BenefitMappingMin = 0
                            If IsNumeric(Mid(MyBuffer(0), 37, 4)) Then _BenefitMappingMax = CInt(Mid(MyBuffer(0), 37, 4)) Else _BenefitMappingMax = 120
                            _UseSubjectivity = Mid(MyBuffer(0), 41, 1)
                            ' Each table has five one-character slots, at 42-46, 47-51 and 52-56,
                            ' and blank slots are skipped. A digit is left-padded to two
                            ' characters, so "3" becomes "03", and that value is used for both
                            ' Value and Description.
                            For i As Integer = 0 To 4
                                With _Subjectivity1
                                    If Trim(Mid(MyBuffer(0), 42 + i, 1)) <> "" Then
                                        Dim dRow As DataRow = .NewRow
                                        dRow("Value") = Mid(MyBuffer(0), 42 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        dRow("Description") = Mid(MyBuffer(0), 42 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        .Rows.Add(dRow)
                                    End If
                                End With
                                With _Subjectivity2
                                    If Trim(Mid(MyBuffer(0), 47 + i, 1)) <> "" Then
                                        Dim dRow As DataRow = .NewRow
                                        dRow("Value") = Mid(MyBuffer(0), 47 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        dRow("Description") = Mid(MyBuffer(0), 47 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        .Rows.Add(dRow)
                                    End If
                                End With
                                With _Subjectivity3
                                    If Trim(Mid(MyBuffer(0), 52 + i, 1)) <> "" Then
                                        Dim dRow As DataRow = .NewRow
                                        dRow("Value") = Mid(MyBuffer(0), 52 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        dRow("Description") = Mid(MyBuffer(0), 52 + i, 1).ToString.PadLeft(2, CChar("0"))
                                        .Rows.Add(dRow)
                                    End If
                                End With
                            Next i
                            ' Position 61 set to "Y" selects separate checks per district ("C| ");
                            ' any other value collapses districts ("S| ").
                            If Mid(MyBuffer(0), 61, 1) = "Y" Then
                                _AllowedVLD = "C| "
                                _BottomText = "VLD System will print separate checks for each district/vol-ded"
                            Else
                                _AllowedVLD = "S| "
                                _BottomText = "VLD system will print one check for each vol-ded (Collapse Districts)"
                            End If
                        Case "04"
                        Case "05"
                    End Select
                Catch ex As Exception
                End Try
                ' Clearing the flag after the Try means a parse error, swallowed by the empty
                ' Catch, still releases the form.
                frmVDMF._IsProcessing = False
            End If
        End Sub
#End Region

    End Class
#End Region

End Class
