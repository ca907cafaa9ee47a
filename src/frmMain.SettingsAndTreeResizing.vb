' Loads the main form's saved settings through QSSXDSProxy and applies them to the window bounds,
' splitter, tree menu options, tree colours and the stored sizes and column widths of other forms,
' and at shutdown queues the same values back and commits them in one UpdateSettings call. Each
' key read in ApplySettings is written under the same name in SaveSettings, so the two lists must
' change together. Two more routines add a sizing border to the tree view and its frame through
' Win32 window styles, and put back stored default styles. One more reveals a hidden button panel
' when a fixed local file holds a fixed first line.
#Region "Option Statements"

Option Explicit On

#End Region

Imports TELTANORSystem.TELTANORNetBase.velriliabrowse1.TELTANORBrowseBenes
Imports TELTANORSystem.TELTANORNetBase.velriliabrowse2
Imports TELTANORSystem.TELTANORNetBase.velrilia.TELTANORBrowseTT23
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.velriliabrowse3.TELTANORBrowseDependentBenes

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

#Region "routines to resize"


#End Region

#Region "Settings"

    ''' <summary>
    ''' Every read falls back to a default, but the Catch is empty: a stored value that CBool or
    ''' CInt cannot convert ends the method there, so every setting after the failing line keeps its
    ''' current value. Keep the conversions that are most likely to fail near the end.
    ''' </summary>
    Private Sub ApplySettings()
        'applies updated settings (called at startup and after returning from settings form)
        Try
            ' Reused as scratch space for each string setting that is checked before it is
            ' converted.
            Dim cstrValue As String
            cstrValue = ""

            'tree settings
            tsmAutoSelect.Checked = CBool(QSSXDSProxy.SettingValue("GENERAL", "AutoSelect", "True"))
            ' Expand-on-startup and preserve-branches are kept exclusive in the menu: whichever is
            ' on disables the other item, and if both keys are True, ExpandTree wins.
            Dim booDefault As Boolean = CBool(QSSXDSProxy.SettingValue("GENERAL", "ExpandTree", "False"))
            Dim booPreserve As Boolean = CBool(QSSXDSProxy.SettingValue("GENERAL", "frmMain.tsmPreserveExpanded", "False"))

            ''BEGIN EXPANDED ON STARTUP
            If booDefault Then 'expand first branch...
                tsmPreserveExpandedBranches.Checked = False
                tsmPreserveExpandedBranches.Enabled = False
                tsmExpandTreeOnStartup.Checked = True
                tsmExpandTreeOnStartup.Enabled = True
            ElseIf booPreserve Then
                tsmExpandTreeOnStartup.Checked = False
                tsmExpandTreeOnStartup.Enabled = False
                tsmPreserveExpandedBranches.Checked = True
                tsmPreserveExpandedBranches.Enabled = True
            Else    'expand branch constants
                tsmExpandTreeOnStartup.Checked = False
                tsmExpandTreeOnStartup.Enabled = True
                tsmPreserveExpandedBranches.Checked = False
                tsmPreserveExpandedBranches.Enabled = True
            End If
            ''END EXPANDED ON STARTUP

            Dim intTestLeft As Integer
            Dim intTestTop As Integer
            Dim intTestWidth As Integer
            Dim intTestHeight As Integer

            ' The defaults are the form's current bounds, so a missing key leaves that edge or
            ' size unchanged.
            intTestLeft = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain.LEFT", Me.Left.ToString))
            intTestTop = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain.TOP", Me.Top.ToString))
            intTestWidth = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain.WIDTH", Me.Width.ToString))
            intTestHeight = CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain.HEIGHT", Me.Height.ToString))

            ' Clamps against the primary working area. Example: area 0,0 1920x1040 with stored
            ' left 1500 and width 800; the width passes, but 1500+800 > 1920, so the later check
            ' moves left to 0 and the form keeps width 800.
            If intTestLeft < My.Computer.Screen.WorkingArea.Left Then
                intTestLeft = My.Computer.Screen.WorkingArea.Left
            End If
            If intTestTop < My.Computer.Screen.WorkingArea.Top Then
                intTestTop = My.Computer.Screen.WorkingArea.Top
            End If
            If intTestWidth > My.Computer.Screen.WorkingArea.Width Then
                intTestWidth = My.Computer.Screen.WorkingArea.Width
            End If
            If intTestHeight > My.Computer.Screen.WorkingArea.Height Then
                intTestHeight = My.Computer.Screen.WorkingArea.Height
            End If

            ' Runs after the size clamps, so moving the form to the working area's left or top
            ' edge is always enough to bring it fully on screen.
            If (intTestLeft + intTestWidth) > My.Computer.Screen.WorkingArea.Right Then
                intTestLeft = My.Computer.Screen.WorkingArea.Left
            End If
            If (intTestTop + intTestHeight) > My.Computer.Screen.WorkingArea.Bottom Then
                intTestTop = My.Computer.Screen.WorkingArea.Top
            End If

            Me.Left = intTestLeft
            Me.Top = intTestTop
            Me.Width = intTestWidth
            Me.Height = intTestHeight


            ' An empty or non-numeric value keeps the designer splitter position. A number the
            ' container rejects raises an exception that ends ApplySettings here.
            cstrValue = QSSXDSProxy.SettingValue("GENERAL", "frmMain.splitter", "")
            If IsNumeric(cstrValue) Then
                SplitContainer1.SplitterDistance = CInt(cstrValue)
            End If

            ' Kept as raw strings. An empty string means nothing has been saved yet, and
            ' SaveSettings writes these fields back as they stand.
            frmDAPNMFSettings_WindowState = QSSXDSProxy.SettingValue("GENERAL", "frmDAPNMFSettings_WindowState", FormWindowState.Normal.ToString)
            frmDAPNMFSettings_LocationX = QSSXDSProxy.SettingValue("GENERAL", "frmDAPNMFSettings_LocationX", "")
            frmDAPNMFSettings_LocationY = QSSXDSProxy.SettingValue("GENERAL", "frmDAPNMFSettings_LocationY", "")
            frmDAPNMFSettings_SizeW = QSSXDSProxy.SettingValue("GENERAL", "frmDAPNMFSettings_SizeW", "")
            frmDAPNMFSettings_SizeH = QSSXDSProxy.SettingValue("GENERAL", "frmDAPNMFSettings_SizeH", "")
            ' The key name differs from the field name. SaveSettings writes the same key,
            ' DAPN_ReloadAfterUpdate.
            frmDAPNMFSettings_ReloadAfterUpdate = CBool(QSSXDSProxy.SettingValue("GENERAL", "DAPN_ReloadAfterUpdate", "False"))

            frmDAPMFSettings_WindowState = QSSXDSProxy.SettingValue("GENERAL", "frmDAPMFSettings_WindowState", FormWindowState.Normal.ToString)
            frmDAPMFSettings_LocationX = QSSXDSProxy.SettingValue("GENERAL", "frmDAPMFSettings_LocationX", "")
            frmDAPMFSettings_LocationY = QSSXDSProxy.SettingValue("GENERAL", "frmDAPMFSettings_LocationY", "")
            frmDAPMFSettings_SizeW = QSSXDSProxy.SettingValue("GENERAL", "frmDAPMFSettings_SizeW", "")
            frmDAPMFSettings_SizeH = QSSXDSProxy.SettingValue("GENERAL", "frmDAPMFSettings_SizeH", "")
            frmDAPMFSettings_ReloadAfterUpdate = CBool(QSSXDSProxy.SettingValue("GENERAL", "DAP_ReloadAfterUpdate", "False"))

            ' The helper reads the named key into the given field, using the last argument as its
            ' default.
            ApplySettingFormLocSize(frmPosRpts_LocSize, "FRMPOSRPTS_LOCSIZE", "")
            ApplySettingFormLocSize(frmPosRptsDAP_LocSize, "FRMPOSRPTSDAP_LOCSIZE", "")

            'tree settings
            cstrValue = QSSXDSProxy.SettingValue("GENERAL", "MainTreeForeColor", "")
            ' "0" counts as unset along with non-numeric text, since ARGB 0 is fully transparent.
            ' Example: a stored "-16777216" gives opaque black.
            If IsNumeric(cstrValue) AndAlso cstrValue <> "0" Then
                SettingsTreeForeColor = Color.FromArgb(CInt(cstrValue))
            Else
                SettingsTreeForeColor = Color.Black
            End If
            cstrValue = QSSXDSProxy.SettingValue("GENERAL", "MainTreeBackColor", "")
            If IsNumeric(cstrValue) AndAlso cstrValue <> "0" Then
                SettingsTreeBackColor = Color.FromArgb(CInt(cstrValue))
            Else
                SettingsTreeBackColor = Color.White
            End If
            ' Only the exact text "True" turns bold on. Boolean.ToString writes "True" or "False",
            ' so values saved by SaveSettings round-trip.
            cstrValue = QSSXDSProxy.SettingValue("GENERAL", "MainTreeBold", "True")
            If cstrValue = "True" Then
                SettingsTreeBold = True
            Else
                SettingsTreeBold = False
            End If

            ' Each key here must match the one passed to SaveSettingFormColumnWidths or
            ' SaveSettingFormLocSize in SaveSettings.
            ApplySettingFormColumnWidths(frmSSMF_ColumnWidths_A, "FRMSSMF_COLUMNWIDTHS_A")
            ApplySettingFormColumnWidths(frmSSMF_Benefits_ColumnWidths, "FRMSSMF_BENEWIDTHS")
            ApplySettingFormLocSize(frmSSMF_LocSize, "FRMSSMF_LOCSIZE", "")
            ApplySettingFormColumnWidths(frmSSNMF_ColumnWidths_A, "FRMSSNMF_COLUMNWIDTHS_A")
            ApplySettingFormColumnWidths(frmSSNMF_ColumnWidths_B, "FRMSSNMF_COLUMNWIDTHS_B")
            ApplySettingFormColumnWidths(frmSSNMF_Benefits_ColumnWidths, "FRMSSNMF_BENEWIDTHS")
            ApplySettingFormLocSize(frmSSNMF_LocSize, "FRMSSNMF_LOCSIZE", "")
            ApplySettingFormColumnWidths(FRMTT23MF_ColWidths, "FRMTT23MF_COLWIDTHS")
            ApplySettingFormLocSize(FRMTT23MF_LocSize, "FRMTT23MF_LOCSIZE", "")

            ' The key is HideExpired, but it drives qchkHideInactive.
            qchkHideInactive.Checked = CBool(QSSXDSProxy.SettingValue("GENERAL", "HideExpired", "False"))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Queues updates with AddSettingsUpdate and commits them only at UpdateSettings. Any exception
    ''' before that line skips the commit, because the Catch is empty.
    ''' </summary>
    Private Sub SaveSettings()
        'saves all settings (called at shutdown)
        Try

            Dim objNode As TreeNode
            objNode = Nothing

            ' When gbooClearSettings is set, it queues one update with empty section, key and
            ' value, commits it and returns, so none of the current values below are saved.
            If gbooClearSettings Then
                QSSXDSProxy.AddSettingsUpdate("", "", "", True, False)
                QSSXDSProxy.UpdateSettings()
                Exit Sub
            End If

            'main app location settings
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.TOP", Me.Top.ToString, "main form - top", True)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.LEFT", Me.Left.ToString, "main form - left", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.HEIGHT", Me.Height.ToString, "main form - height", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.WIDTH", Me.Width.ToString, "main form - width", False)

            'tree settings
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "ExpandTree", tsmExpandTreeOnStartup.Checked.ToString, "main form - Expand Tree", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "AutoSelect", tsmAutoSelect.Checked.ToString, "main form - Auto Select", False)

            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.tsmPreserveExpanded", tsmPreserveExpandedBranches.Checked.ToString, "Preserve Expanded Branches - enabled", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain.splitter", SplitContainer1.SplitterDistance.ToString, "splitter", False)
            ' Only top-level nodes that have children are saved, one key per node:
            ' "frmMain.expansions." plus the node name, holding True or False.
            If tsmPreserveExpandedBranches.Checked Then
                For Each objNode In tvMasterfiles.Nodes
                    If objNode.GetNodeCount(False) > 0 Then
                        QSSXDSProxy.AddSettingsUpdate("General", "frmMain.expansions." + objNode.Name, objNode.IsExpanded.ToString, "Menu Node Expanded", False)
                    End If
                Next
            End If


            ' Writes back the strings loaded in ApplySettings, or whatever they hold by now, so
            ' these values round-trip even when the form is never opened.
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPNMFSettings_WindowState", frmDAPNMFSettings_WindowState, "frmDAPNSettings_WindowState", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPNMFSettings_LocationX", frmDAPNMFSettings_LocationX, "frmDAPNSettings_LocationX", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPNMFSettings_LocationY", frmDAPNMFSettings_LocationY, "frmDAPNSettings_LocationY", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPNMFSettings_SizeW", frmDAPNMFSettings_SizeW, "frmDAPNSettings_SizeW", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPNMFSettings_SizeH", frmDAPNMFSettings_SizeH, "frmDAPNSettings_SizeH", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "DAPN_ReloadAfterUpdate", frmDAPNMFSettings_ReloadAfterUpdate.ToString, "frmDAPNMFSettings_ReloadAfterUpdate", False)

            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPMFSettings_WindowState", frmDAPMFSettings_WindowState, "frmDAPSettings_WindowState", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPMFSettings_LocationX", frmDAPMFSettings_LocationX, "frmDAPSettings_LocationX", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPMFSettings_LocationY", frmDAPMFSettings_LocationY, "frmDAPSettings_LocationY", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPMFSettings_SizeW", frmDAPMFSettings_SizeW, "frmDAPSettings_SizeW", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmDAPMFSettings_SizeH", frmDAPMFSettings_SizeH, "frmDAPSettings_SizeH", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "DAP_ReloadAfterUpdate", frmDAPMFSettings_ReloadAfterUpdate.ToString, "frmDAPMFSettings_ReloadAfterUpdate", False)

            SaveSettingFormLocSize(frmPosRpts_LocSize, "FRMPOSRPTS_LOCSIZE")
            SaveSettingFormLocSize(frmPosRptsDAP_LocSize, "FRMPOSRPTSDAP_LOCSIZE")

            'forms...
            SaveSettingFormLocSize(frmSSMF_LocSize, "FRMSSMF_LOCSIZE")
            SaveSettingFormColumnWidths(frmSSMF_ColumnWidths_A, "FRMSSMF_COLUMNWIDTHS_A")
            SaveSettingFormColumnWidths(frmSSMF_Benefits_ColumnWidths, "FRMSSMF_BENEWIDTHS")
            SaveSettingFormLocSize(frmSSNMF_LocSize, "FRMSSNMF_LOCSIZE")
            SaveSettingFormColumnWidths(frmSSNMF_ColumnWidths_A, "FRMSSNMF_COLUMNWIDTHS_A")
            SaveSettingFormColumnWidths(frmSSNMF_ColumnWidths_B, "FRMSSNMF_COLUMNWIDTHS_B")
            SaveSettingFormColumnWidths(frmSSNMF_Benefits_ColumnWidths, "FRMSSNMF_BENEWIDTHS")

            'tree settings
            If SettingsTreeForeColor.ToArgb.ToString = "0" Then
                SettingsTreeForeColor = Color.Black
            End If
            If SettingsTreeBackColor.ToArgb.ToString = "0" Then
                SettingsTreeBackColor = Color.White
            End If
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeForeColor", SettingsTreeForeColor.ToArgb.ToString, "MainTreeForeColor", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeBackColor", SettingsTreeBackColor.ToArgb.ToString, "MainTreeBackColor", False)
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeBold", SettingsTreeBold.ToString, "MainTreeBold", False)

            QSSXDSProxy.AddSettingsUpdate("GENERAL", "HideExpired", qchkHideInactive.Checked.ToString, "HideExpired", False)

            SaveSettingFormColumnWidths(FRMTT23MF_ColWidths, "FRMTT23MF_COLWIDTHS")
            SaveSettingFormLocSize(FRMTT23MF_LocSize, "FRMTT23MF_LOCSIZE")

            ' The single commit point for everything queued above.
            QSSXDSProxy.UpdateSettings()

        Catch ex As Exception
        Finally

        End Try
    End Sub

#End Region

#Region "Tree Resizing"

    ''' <summary>
    ''' Reads each window's current style, adds WS_THICKFRAME for a sizing border and writes it
    ''' back. Windows applies frame style changes only after SetWindowPos, so that call follows each
    ''' SetWindowLong; its zero position and size are passed together with SWP_FLAGS.
    ''' </summary>
    Private Sub MakeTreeResizable()
        Dim lngTVStyle As Integer
        Dim lngFrameStyle As Integer

        lngTVStyle = GetWindowLong(tvMasterfiles.Handle.ToInt32(), GWL_STYLE)
        lngTVStyle = lngTVStyle Or WS_THICKFRAME
        SetWindowLong(tvMasterfiles.Handle.ToInt32, GWL_STYLE, lngTVStyle)
        SetWindowPos(tvMasterfiles.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_FLAGS)


        ' Same steps for the frame control, so both controls gain a sizing border together.
        lngFrameStyle = GetWindowLong(fraMain.Handle.ToInt32, GWL_STYLE)
        lngFrameStyle = lngFrameStyle Or WS_THICKFRAME
        SetWindowLong(fraMain.Handle.ToInt32, GWL_STYLE, lngFrameStyle)
        SetWindowPos(fraMain.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_FLAGS)

    End Sub

    ''' <summary>
    ''' Does not clear WS_THICKFRAME from the current style; it writes back the values held in
    ''' defTVStyle and defFrameStyle. Those fields must hold the styles from before
    ''' MakeTreeResizable ran.
    ''' </summary>
    Private Sub UnMakeTreeResizable()

        SetWindowLong(tvMasterfiles.Handle.ToInt32, GWL_STYLE, defTVStyle)
        SetWindowPos(tvMasterfiles.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_FLAGS)

        SetWindowLong(fraMain.Handle.ToInt32, GWL_STYLE, defFrameStyle)
        SetWindowPos(fraMain.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_FLAGS)


    End Sub

#End Region

#Region "Hidden Menu Items"


#Region "INTERNAL USE ONLY BUTTONS PREVIOUSLY MOVED TO IU PROJECT"

    ''' <summary>
    ''' Shows pnlHidden only when the fixed file exists and its first line matches exactly. A
    ''' missing file, a different line or any error leaves the panel as it was.
    ''' </summary>
    Private Sub LoadHiddenButtons()

        'Internal Use - This will look for a file in C:\ and if found, load the initialization buttons.

        Dim fs As New Scripting.FileSystemObject
        Dim tstream As Scripting.TextStream = Nothing
        Dim lstrContents As String

        ' Any error, including a failed open or read, jumps to ExitNow, which closes the stream if
        ' one is still held.
        On Error GoTo ExitNow

        If fs.FileExists("C:\TELTANORInternal.int") = True Then

            tstream = fs.OpenTextFile("C:\TELTANORInternal.int", Scripting.IOMode.ForReading, Tristate:=Scripting.Tristate.TristateUseDefault)
            lstrContents = tstream.ReadLine()
            tstream.Close()
            ' Clearing the reference after Close stops ExitNow from closing the stream a second
            ' time.
            tstream = Nothing

            If lstrContents = "TELTANOR_INTERNAL_BUTTONS_INITIALIZE" Then
                pnlHidden.Visible = True
            End If

        Else
            'skip everything, the file does not exists.
        End If

ExitNow:
        If tstream IsNot Nothing Then
            tstream.Close()
        End If

    End Sub

#End Region

#End Region

End Class
