' Loads the form's toolbar and tree images, then builds a treeview of masterfile groups and
' masterfile entries from the mmfFiles array. Group records become nested folders: a 4-character
' key is a root, and an 8- or 12-character key goes under the folder named by its first 4 or 8
' characters. Each masterfile goes under the folder whose key equals its own key with all digits
' removed, so parent groups must come earlier in the array than their members. Once every record
' has been placed, folders left empty are pruned. Lookup helpers map a security ID or a tree
' node's Name back to its masterfile record.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator

    ' temporary storage for masterfiles for use in treeview

#Region "Icons and Images"
    ''' <summary>
    ''' Fills both image lists and stores the code-maintenance access flag in SecFlag, which also
    ''' decides which Update/Add images are loaded; SetupIcons runs only after both lists are
    ''' filled.
    ''' </summary>
    Private Sub LoadIcons()

        ' load form icon
        Icon = TELTANORGlobal.GetTELTANORIcon("icoWRENCH24")

        ' load security flag for Codes
        SecFlag = UCase(SecurityRetrieveAccessFlag("QPERSONNEL", "HRCODEMAINT", "", True))

        ' load buttons in enabled images list
        With imgEnabled.Images
            .Add("Save", TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap)
            .Add("Process", TELTANORGlobal.GetTELTANORIcon("icoPROCESS24").ToBitmap)
            .Add("getrecord", TELTANORGlobal.GetTELTANORIcon("icoGETFILECABINET24").ToBitmap)
            .Add("PrintGrid", TELTANORGlobal.GetTELTANORIcon("icoGRIDOUTPUT24").ToBitmap)
            .Add("Delete", TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap)
            ' The same search icon is also stored below under "view"; each image is looked up by
            ' its string key, so both keys must stay.
            .Add("Inspect", TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap)

            ' Only a "W" flag loads the active images; any other value, including an empty one,
            ' loads the "_D" variants under the same keys, so code that looks up "Update", "Add"
            ' or "AddNoPreload" works either way.
            If SecFlag = "W" Then
                .Add("Update", TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap)
                .Add("Add", TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap)
                .Add("AddNoPreload", TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24").ToBitmap)
            Else
                .Add("Update", TELTANORGlobal.GetTELTANORIcon("icoUP24_D").ToBitmap)
                .Add("Add", TELTANORGlobal.GetTELTANORIcon("icoCREATE24_D").ToBitmap)
                .Add("AddNoPreload", TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24_D").ToBitmap)
            End If
            .Add("Cancel", TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap)
            .Add("PrintForm", TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap)
            .Add("clearfilter", TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap)
            .Add("view", TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap)
            .Add("report", TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap)
            .Add("AutoSelect", TELTANORGlobal.GetTELTANORIcon("icoCHECK24").ToBitmap)
            .Add("uncheck", TELTANORGlobal.GetTELTANORIcon("icoUNCHECK24").ToBitmap)
            .Add("EXPANDBRANCHES", TELTANORGlobal.GetTELTANORIcon("icoEXPANDBRANCHES24").ToBitmap)
            .Add("COLLAPSEBRANCHES", TELTANORGlobal.GetTELTANORIcon("icoCOLLAPSEBRANCHES24").ToBitmap)
            .Add("Copy", TELTANORGlobal.GetTELTANORIcon("icoCOPY24").ToBitmap)
            .Add("CopyPos", TELTANORGlobal.GetTELTANORIcon("icoCOPYPOS24").ToBitmap)


        End With

        ' add icons for tree list
        With imgTree.Images
            ' These keys are the ImageKey values that CreateNodes assigns and that
            ' RemoveUnusedNodes compares against, so renaming one here breaks folder pruning or
            ' icon display.
            .Add("DOCLOCKED", TELTANORGlobal.GetTELTANORIcon("icoDOCLOCKED16").ToBitmap)
            .Add("DOCNOACCESS", TELTANORGlobal.GetTELTANORIcon("icoDOCNOACCESS16").ToBitmap)
            .Add("DOCOPTIONS", TELTANORGlobal.GetTELTANORIcon("icoDOCOPTIONS16").ToBitmap)
            .Add("DOCRIGHTGREEN", TELTANORGlobal.GetTELTANORIcon("icoDOCRIGHTGREEN16").ToBitmap)
            .Add("FOLDERCLOSED", TELTANORGlobal.GetTELTANORIcon("icoFOLDERCLOSED16").ToBitmap)
            .Add("FOLDERMOVETO", TELTANORGlobal.GetTELTANORIcon("icoFOLDERMOVETO16").ToBitmap)
        End With

        SetupIcons()

    End Sub
#End Region

#Region "TreeView Loading Code"

#Region "CreateNodes - Creates nodes in the treeview"
    ''' <summary>
    ''' Find(...)(0) throws when no node has the parent key, so every group must appear in mmfFiles
    ''' before its subgroups and masterfiles; Nodes.Add(key, text) stores the record Key as the node
    ''' Name, which Find and GetMasterFileByNode rely on.
    ''' </summary>
    Private Sub CreateNodes()

        Dim recCounter As Integer
        Dim newNode As TreeNode = Nothing

        ' create nodes for tree
        For recCounter = 0 To UBound(mmfFiles)
            ' Select Case True takes the first true case, so a group record becomes a folder
            ' whatever its security flags, and only non-group records are skipped for "O".
            Select Case True
                Case mmfFiles(recCounter).RecordType = "G"
                    ' create top level groups
                    If Len(mmfFiles(recCounter).Key) = 4 Then
                        newNode = tvMasterfiles.Nodes.Add(mmfFiles(recCounter).Key, Trim(mmfFiles(recCounter).Description))
                        newNode.Tag = mmfFiles(recCounter).SecurityID

                        ' create second level groups - full qualifier 8 chars
                    ElseIf Len(mmfFiles(recCounter).Key) = 8 Then
                        ' For example, key "PAYRDEDN" is added under the root node named "PAYR",
                        ' which must already exist.
                        newNode =
                            tvMasterfiles.Nodes.Find(Mid(mmfFiles(recCounter).Key, 1, 4), True)(0) _
                                .Nodes.Add(mmfFiles(recCounter).Key, Trim(mmfFiles(recCounter).Description))
                        newNode.Tag = mmfFiles(recCounter).SecurityID

                        ' create third level groups - full qualifier 12 chars
                    ElseIf Len(mmfFiles(recCounter).Key) = 12 Then
                        newNode =
                            tvMasterfiles.Nodes.Find(Mid(mmfFiles(recCounter).Key, 1, 8), True)(0) _
                                .Nodes.Add(mmfFiles(recCounter).Key, Trim(mmfFiles(recCounter).Description))
                        newNode.Tag = mmfFiles(recCounter).SecurityID
                    End If

                    ' set images
                    newNode.ImageKey = "FOLDERCLOSED"
                    ' Folders show a closed image and a move-to image when selected; the closed
                    ' image is also how RemoveUnusedNodes tells a folder from a masterfile.
                    newNode.SelectedImageKey = "FOLDERMOVETO"

                Case mmfFiles(recCounter).GlobalSecurityFlag = "O" _
                    OrElse mmfFiles(recCounter).SecurityFlag = "O"
                    ' do nothing -- do not create node when user does not have access to open file

                Case Else
                    ' add nodes for masterfiles
                    newNode = tvMasterfiles.Nodes.Find(StripNumbers(mmfFiles(recCounter).Key), True)(0) _
                        .Nodes.Add(mmfFiles(recCounter).Key,
                                   Trim(mmfFiles(recCounter).Description) _
                                   & " (" & Trim(mmfFiles(recCounter).SecurityID) _
                                   & IIf(mmfFiles(recCounter).MasterfileType = "C", "/" & mmfFiles(recCounter).MasterfileType, "").ToString &
                                   ")")
                    ' The node text is the trimmed description plus the trimmed security ID in
                    ' brackets, with "/C" added for type "C" files; for example "Deductions",
                    ' "DED1" and type "C" give "Deductions (DED1/C)". The Tag keeps the untrimmed
                    ' ID.
                    newNode.Tag = mmfFiles(recCounter).SecurityID

                    ' add appropriate image based upon security flag
                    If mmfFiles(recCounter).GlobalSecurityFlag = "X" Then
                        ' "X" in either flag is tested before "R" or "L", so denied access
                        ' overrides a locked status.
                        newNode.ImageKey = "DOCNOACCESS"
                    ElseIf mmfFiles(recCounter).SecurityFlag = "X" Then
                        newNode.ImageKey = "DOCNOACCESS"
                    ElseIf mmfFiles(recCounter).GlobalSecurityFlag = "R" Then
                        newNode.ImageKey = "DOCLOCKED"
                    ElseIf mmfFiles(recCounter).SecurityFlag = "R" Then
                        newNode.ImageKey = "DOCLOCKED"
                    ElseIf mmfFiles(recCounter).GlobalSecurityFlag = "L" Then
                        newNode.ImageKey = "DOCLOCKED"
                    ElseIf mmfFiles(recCounter).SecurityFlag = "L" Then
                        newNode.ImageKey = "DOCLOCKED"
                    Else

                        ' The editable icon pair is shown only when EditInHRM2 is set and both
                        ' flags are "W" or blank; a global flag with any other value leaves
                        ' ImageKey unset.
                        If mmfFiles(recCounter).EditInHRM2 = True Then
                            If mmfFiles(recCounter).GlobalSecurityFlag = "W" Or Trim(mmfFiles(recCounter).GlobalSecurityFlag) = "" Then
                                If mmfFiles(recCounter).SecurityFlag = "W" Or Trim(mmfFiles(recCounter).SecurityFlag) = "" Then
                                    newNode.ImageKey = "DOCOPTIONS"
                                    newNode.SelectedImageKey = "DOCRIGHTGREEN"
                                ElseIf mmfFiles(recCounter).SecurityFlag = "R" Then
                                    newNode.ImageKey = "DOCLOCKED"
                                ElseIf mmfFiles(recCounter).SecurityFlag = "X" Then
                                    newNode.ImageKey = "DOCNOACCESS"
                                End If
                            End If
                        Else
                            ' Files not editable here always show as locked, whatever their flags.
                            newNode.ImageKey = "DOCLOCKED"

                        End If
                    End If
            End Select
        Next recCounter

        ' need to remove unused nodes
        newNode = Nothing
        ' Runs only after every record is placed, because a folder is empty only once all its
        ' members have been skipped or added.
        RemoveUnusedNodes()

    End Sub
#End Region

#Region "RemoveUnusedNodes - Removes nodes not being used for masterfiles that are empty folders"
    ''' <summary>
    ''' Each pass of the outer loop removes at most one empty folder, found at root, child or
    ''' grandchild depth, and the loop repeats until a pass finds none. Removing a child can leave
    ''' its parent empty, and the next pass catches that. Only nodes with the closed-folder image
    ''' are candidates, so masterfile nodes are never removed.
    ''' </summary>
    Private Sub RemoveUnusedNodes()

        Const FOLDER_CLOSED As String = "FOLDERCLOSED"

        Dim boolUnusedNodes As Boolean
        Dim currentNode As TreeNode = Nothing
        Dim childNode As TreeNode
        Dim nodeCounter As Integer

        ' an unused node is one that is a folder with no child or a folder with
        ' child nodes with no children or a won't fit in global category and
        ' not in security category folder

        boolUnusedNodes = True
        While boolUnusedNodes
            nodeCounter = 0
            boolUnusedNodes = False

            ' find first node without children
            For Each currentNode In tvMasterfiles.Nodes
                nodeCounter += 1

                ' A root with no children is removed only if it is a folder.
                If currentNode.GetNodeCount(False) = 0 Then

                    If currentNode.ImageKey = FOLDER_CLOSED Then
                        boolUnusedNodes = True
                        Exit For
                    End If
                Else
                    If currentNode.ImageKey = FOLDER_CLOSED Then
                        ' The inner Exit For statements leave only their own loop, so the checks
                        ' of boolUnusedNodes after each loop carry the exit outward to the root
                        ' loop.
                        For Each childNode In currentNode.Nodes
                            ' Root nodes, their children and their grandchildren are examined here.
                            If childNode.ImageKey = FOLDER_CLOSED AndAlso
                                childNode.GetNodeCount(False) = 0 Then
                                currentNode = childNode
                                boolUnusedNodes = True
                                Exit For
                            End If
                            For Each grandNode As TreeNode In childNode.Nodes
                                If grandNode.ImageKey = FOLDER_CLOSED AndAlso
                                    grandNode.GetNodeCount(False) = 0 Then
                                    currentNode = grandNode
                                    boolUnusedNodes = True
                                    Exit For
                                End If
                            Next grandNode
                            If boolUnusedNodes Then Exit For
                        Next childNode
                        If boolUnusedNodes Then Exit For
                    End If
                End If
            Next currentNode
            ' if a node found without children remove it
            If Not currentNode Is Nothing And boolUnusedNodes = True Then _
                currentNode.Remove()
        End While

    End Sub
#End Region

#Region "StripNumbers - Returns string without numbers"
    ''' <summary>
    ''' Builds the result one character at a time and drops each character IsNumeric accepts,
    ''' wherever it appears; for example "PAYR01" gives "PAYR", and an empty or Nothing input gives
    ''' "". Folder keys therefore must not contain digits, or masterfile parents cannot be found.
    ''' </summary>
    Private Function StripNumbers(ByVal pstrString As String) As String
        Dim strReturn As String
        Dim strCurrentChar As String
        Dim intCounter As Integer

        strCurrentChar = New String(" "c, 1)

        strReturn = ""

        For intCounter = 1 To Len(pstrString)
            strCurrentChar = Mid(pstrString, intCounter, 1).PadRight(1)
            If Not IsNumeric(strCurrentChar) Then
                strReturn = strReturn & strCurrentChar
            End If
        Next

        Return strReturn
    End Function
#End Region

#Region "Removes nothing objects from master files array"
    ''' <summary>
    '''   If there are any empty rows in pfiles, creates an array that
    '''   is reduced by the number of empty rows in pfiles.
    '''   Returns resFiles with no empty rows.
    ''' </summary>
    ''' <param name="pArray"></param><returns></returns>
    Private Function RemoveNothingObj(ByRef pArray() As CMasterfile) As CMasterfile()

        ' Sized like the input, the result is filled from the front with each non-Nothing entry in
        ' its original order, and then trimmed. For example, 5 entries with 2 Nothing give
        ' arrayTally 3 and a final upper bound of 2; if every entry is Nothing, the ReDim to -1
        ' leaves a zero-length array.
        Dim arrFinalArray(UBound(pArray)) As CMasterfile

        Dim fileCounter As Integer, arrayTally As Integer, missingRows As Integer

        ' get rid of missing rows
        For fileCounter = 0 To UBound(pArray)
            If Not pArray(fileCounter) Is Nothing Then

                arrFinalArray(arrayTally) = pArray(fileCounter)
                arrayTally += 1
            Else

                missingRows += 1
            End If
        Next fileCounter

        ' resize array if rows are missing
        If missingRows > 0 Then ReDim Preserve arrFinalArray(arrayTally - 1)

        Return arrFinalArray

    End Function
#End Region

#End Region

#Region "GetMasterFileByID - Returns masterfile object based on security id"
    ''' <summary>
    ''' Linear scan that returns the first record whose SecurityID matches exactly, or Nothing;
    ''' callers must check for Nothing. Node Tags hold the SecurityID, so a node's Tag can be passed
    ''' here.
    ''' </summary>
    Private Function GetMasterFileByID(pstrID As String) As CMasterfile
        Dim intCounter As Integer

        ' loop through array to find security id
        For intCounter = 0 To UBound(mmfFiles)
            ' Reading a member of a Nothing entry would throw, so mmfFiles must contain no Nothing
            ' entries, as RemoveNothingObj produces.
            If mmfFiles(intCounter).SecurityID = pstrID Then
                ' we found the correct masterfile
                Return mmfFiles(intCounter)
            End If
        Next

        ' security id was not found in list
        Return Nothing
    End Function
#End Region

#Region "GetMasterfileByNode"
    ''' <summary>
    ''' Matches the node's Name against each record Key, which CreateNodes set equal to it, so group
    ''' folder nodes return their group record and masterfile nodes return their file.
    ''' </summary>
    Private Function GetMasterFileByNode(ByRef pndNode As TreeNode) As CMasterfile
        Dim intCounter As Integer
        Dim strKey As String

        ' get key from node
        strKey = pndNode.Name

        ' loop through array and return correct item
        For intCounter = 0 To UBound(mmfFiles)
            If mmfFiles(intCounter).Key = strKey Then
                ' we found the masterfile
                Return mmfFiles(intCounter)
            End If
        Next intCounter

        ' did not find the masterfile
        Return Nothing
    End Function


    ''' <summary>
    ''' Reads mcmCurrentMasterFile, so that field must be set before the call; only the three listed
    ''' security IDs return True.
    ''' </summary>
    Private Function ExcludeFromGlobal() As Boolean
        Select Case mcmCurrentMasterFile.SecurityID
            Case "RTPC", "RTGL", "RTGG"
                Return True
            Case Else
                Return False
        End Select
    End Function
#End Region

End Class
