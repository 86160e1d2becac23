' Applies folder permission changes from two form-level lists, FldrAces and FldrDeleteAces, to the
' folders ticked in a tree, using RDO_Session from the Redemption library to open each folder and
' edit its access control list. Each tree node keeps its folder's entry ID in Name and its store
' ID in Tag. Both routines act on a ticked node and then recurse into every child, so a ticked
' folder under an unticked one is still reached. UpdateFolderACE picks one of four modes from
' cboOperation and first makes sure the current user is in FldrAces as owner; that change to the
' shared list lasts for every later folder in the walk. DeleteFolderACE removes the listed users
' from each ticked folder but never removes the current user. Errors in either routine are logged,
' clear bPermission and resume at the next statement.
Imports System.Math
Imports Microsoft.Win32
Imports Redemption
Imports System.ComponentModel

Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies FldrAces to this node's folder if the node is ticked, then recurses into every
    ''' child, ticked or not. The operation comes from cboOperation. Whatever the operation, the
    ''' current user ends up in FldrAces with ROLE_OWNER, labelled "Owner".
    ''' </summary>
    Private Sub UpdateFolderACE(ByRef Nodex As System.Windows.Forms.TreeNode)
        ' Each recursive call installs its own handler, so an error raised while a child folder is
        ' processed is handled and logged in that call and does not come back to this frame.
        On Error GoTo ERR_PROC

        Dim i As Integer
        Dim j As Integer
        Dim bFound As Boolean
        Dim NewAddress As RDOAddressEntry
        Dim rdoFldr As RDOFolder
        Dim rdoACLobj As RDOACL
        Dim rdoNewAce As RDOACE = Nothing
        Dim strEntryId As String
        Dim strStoreId As String
        Dim optx As ComboType
        ' One-based position in the folder's ACL, used only by the overwrite deletion loop.
        Dim ACLIdx As Integer
        ' Index of the slot where the current user is written when it has to be appended to
        ' FldrAces. Only the Else branch assigns it; the empty-list branch relies on it still
        ' holding 0 from its declaration.
        Dim lUBC As Integer

        ' An unticked node changes nothing, but control still falls through to the child loop at
        ' the end, so its subfolders are checked one by one.
        If Nodex.Checked Then

            LogInfo("Processing Folder: " & Nodex.Text)

            ' GetFolderFromID needs both the entry ID from Name and the store ID from Tag to open
            ' the folder.
            strEntryId = Nodex.Name
            strStoreId = CStr(Nodex.Tag)

            ' If either ID is empty the folder is not opened and a line is logged; only the
            ' children are then visited.
            If (strEntryId <> "" And strStoreId <> "") Then
                rdoFldr = RDO_Session.GetFolderFromID(strEntryId, strStoreId)

                If Not (rdoFldr Is Nothing) Then
                    'get the ACL object'
                    rdoACLobj = rdoFldr.ACL
                    If Not (rdoACLobj Is Nothing) Then
                        ' ItemKey chooses the mode: 0 default, 1 add, 2 modify, 3 overwrite. A key
                        ' outside 0 to 3 matches no case, so the folder is left as it is and the
                        ' walk goes on to the children.
                        optx = CType(cboOperation.SelectedItem, ComboType)
                        Select Case optx.ItemKey
                            ' Overwrite strips the list down to the protected entries, then runs
                            ' the same add-and-update steps as the default mode.
                            Case 3  'overwrite
                                'remove all aces
                                bFound = False
                                ' The loop goes from Count down to 1 because each Delete moves the
                                ' later entries down by one. The bound is read once, so counting
                                ' upward would skip the entry after each deleted one and then
                                ' index past the end of the shorter list.
                                For ACLIdx = rdoACLobj.Count To 1 Step -1
                                    ' Default, Anonymous and the current user are never
                                    ' deleted. Entry IDs are compared with CompareEntryIDs
                                    ' because two IDs for the same object can differ as
                                    ' strings; Default and Anonymous have none, so they are
                                    ' not compared (a failed compare would run the Delete).
                                    If (rdoACLobj.Item(ACLIdx).Name <> "Default") AndAlso (rdoACLobj.Item(ACLIdx).Name <> "Anonymous") AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(ACLIdx).EntryID, RDO_Session.CurrentUser.EntryID) = False Then
                                        ' Every entry that passes the three tests is removed. The
                                        ' protected ones keep their current rights until the loop
                                        ' below rewrites any of them that FldrAces lists.
                                        rdoACLobj.Item(ACLIdx).Delete()
                                    End If
                                Next ACLIdx
                                ' If the current user is already listed, that entry's rights
                                ' are forced to ROLE_OWNER whatever was chosen for it. An entry
                                ' without an entry ID (Default, Anonymous) is not compared.
                                For i = 0 To UBound(FldrAces)
                                    If FldrAces(i).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(i).EntryId, RDO_Session.CurrentUser.EntryID) = True Then
                                        bFound = True
                                        FldrAces(i).Rights = rdoAccessRights.ROLE_OWNER
                                        FldrAces(i).RightsText = "Owner"
                                        Exit For
                                    End If
                                Next i
                                'add current user with owner priv
                                If bFound = False Then
                                    'support 2003
                                    If bFldrAceEmpty = True Then
                                        ' The list is flagged as empty, so it is recreated with a
                                        ' single slot at index 0 instead of being grown. lUBC is
                                        ' still 0 here, so the writes below fill that slot.
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        ' Example: with three rows (UBound 2), lUBC becomes 3, and
                                        ' ReDim Preserve keeps rows 0 to 2 and adds row 3 for the
                                        ' current user.
                                        lUBC = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(lUBC)
                                        bFldrAceEmpty = False
                                    End If
                                    ' FldrAces belongs to the form, so this row stays for the rest
                                    ' of the tree walk. The next ticked folder finds the current
                                    ' user in the search above and does not append a second copy.
                                    FldrAces(lUBC).EntryId = RDO_Session.CurrentUser.EntryID
                                    FldrAces(lUBC).UserName = RDO_Session.CurrentUser.Name
                                    FldrAces(lUBC).Rights = rdoAccessRights.ROLE_OWNER
                                    FldrAces(lUBC).RightsText = "Owner"
                                End If
                                'add back the aces from new properties'
                                For i = 0 To UBound(FldrAces)
                                    ' Reset for each row so that a match or a new entry from the
                                    ' previous row cannot receive this row's rights.
                                    rdoNewAce = Nothing
                                    bFound = False
                                    ' In overwrite the deletions above have already run, so most
                                    ' rows with an entry ID find no match here and are added again
                                    ' below.
                                    For j = 1 To rdoACLobj.Count
                                        ' An entry without an entry ID can only be matched by
                                        ' display name, and is never compared by ID.
                                        If FldrAces(i).EntryId = "" Then
                                            If rdoACLobj.Item(j).Name = FldrAces(i).UserName Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        Else
                                            ' ACL entries with an empty entry ID are skipped, so a
                                            ' row that has an ID can never match Default or
                                            ' Anonymous.
                                            If rdoACLobj.Item(j).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(j).EntryID, FldrAces(i).EntryId) = True Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        End If
                                    Next j
                                    ' update the rdoACLObj object
                                    rdoACLobj = rdoFldr.ACL
                                    ' Add/remove the ace
                                    'add the new AddressEntry
                                    If bFound = False Then
                                        ' The row's entry ID is turned into an address entry and
                                        ' added to the ACL. If the lookup gives Nothing, rdoNewAce
                                        ' stays Nothing and the row is reported by the log line
                                        ' below.
                                        NewAddress = Nothing
                                        NewAddress = RDO_Session.GetAddressEntryFromID(FldrAces(i).EntryId)
                                        If Not (NewAddress Is Nothing) Then
                                            rdoNewAce = rdoACLobj.Add(NewAddress)
                                        End If
                                    End If
                                    ' Matched entries and newly added ones both get the row's
                                    ' rights here, so this mode updates existing entries as well
                                    ' as adding missing ones.
                                    If Not (rdoNewAce Is Nothing) Then
                                        ' Example: a row with Rights = ROLE_REVIEWER is applied in
                                        ' one assignment. A row whose Rights is none of the nine
                                        ' listed roles skips the Rights property and copies the
                                        ' ten flags instead, so its own Rights value is never
                                        ' written.
                                        Select Case FldrAces(i).Rights
                                            Case rdoAccessRights.ROLE_OWNER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_OWNER
                                            Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_EDITOR
                                            Case rdoAccessRights.ROLE_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_EDITOR
                                            Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                            Case rdoAccessRights.ROLE_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_AUTHOR
                                            Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                            Case rdoAccessRights.ROLE_REVIEWER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_REVIEWER
                                            Case rdoAccessRights.ROLE_CONTRIBUTOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_CONTRIBUTOR
                                            Case rdoAccessRights.ROLE_NONE
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONE
                                            Case Else
                                                'set custom permissions
                                                rdoNewAce.CanCreateItems = FldrAces(i).CanCreateItems
                                                rdoNewAce.CanCreateSubFolders = FldrAces(i).CanCreateSubFolders
                                                rdoNewAce.CanDeleteAll = FldrAces(i).CanDeleteAll
                                                rdoNewAce.CanDeleteOwn = FldrAces(i).CanDeleteOwn
                                                rdoNewAce.CanEditAll = FldrAces(i).CanEditAll
                                                rdoNewAce.CanEditOwn = FldrAces(i).CanEditOwn
                                                rdoNewAce.CanReadItems = FldrAces(i).CanReadItems
                                                rdoNewAce.IsFolderContact = FldrAces(i).IsFolderContact
                                                rdoNewAce.IsFolderOwner = FldrAces(i).IsFolderOwner
                                                rdoNewAce.IsFolderVisible = FldrAces(i).IsFolderVisible
                                        End Select
                                    Else
                                        ' Reached when the row matched no entry and the lookup or
                                        ' Add gave nothing. The row is skipped and the loop moves
                                        ' on to the next one.
                                        LogInfo("Unable to create rdoNewAce object")
                                    End If
                                Next i
                            ' Add mode leaves every entry already on the folder as it is, rights
                            ' included. Only rows with no match are added and given rights.
                            Case 1  'add
                                bFound = False
                                For i = 0 To UBound(FldrAces)
                                    ' This is the same owner rule as overwrite: the current
                                    ' user's entry is forced to ROLE_OWNER.
                                    If FldrAces(i).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(i).EntryId, RDO_Session.CurrentUser.EntryID) = True Then
                                        bFound = True
                                        FldrAces(i).Rights = rdoAccessRights.ROLE_OWNER
                                        FldrAces(i).RightsText = "Owner"
                                        Exit For
                                    End If
                                Next i
                                'add current user with owner priv
                                If bFound = False Then
                                    'support 2003
                                    If bFldrAceEmpty = True Then
                                        ' This is the same growth rule as in overwrite: a list
                                        ' flagged as empty is recreated with one slot at index 0.
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        lUBC = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(lUBC)
                                        bFldrAceEmpty = False
                                    End If
                                    ' As in the other modes, the appended owner row stays in
                                    ' FldrAces for the folders that follow.
                                    FldrAces(lUBC).EntryId = RDO_Session.CurrentUser.EntryID
                                    FldrAces(lUBC).UserName = RDO_Session.CurrentUser.Name
                                    FldrAces(lUBC).Rights = rdoAccessRights.ROLE_OWNER
                                    FldrAces(lUBC).RightsText = "Owner"
                                End If
                                'add back the aces from new properties'
                                For i = 0 To UBound(FldrAces)
                                    rdoNewAce = Nothing
                                    bFound = False
                                    ' Matching works as in overwrite: rows without an entry ID
                                    ' compare display names, and all other rows compare entry IDs.
                                    For j = 1 To rdoACLobj.Count
                                        If FldrAces(i).EntryId = "" Then
                                            If rdoACLobj.Item(j).Name = FldrAces(i).UserName Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        Else
                                            If rdoACLobj.Item(j).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(j).EntryID, FldrAces(i).EntryId) = True Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        End If
                                    Next j
                                    ' update the rdoACLObj object
                                    rdoACLobj = rdoFldr.ACL
                                    ' Add/remove the ace
                                    'add the new AddressEntry
                                    If bFound = False Then
                                        ' Unlike default and overwrite, the rights block sits
                                        ' inside this not-found branch. A matched entry therefore
                                        ' keeps its current rights even when the row asks for
                                        ' others.
                                        NewAddress = Nothing
                                        NewAddress = RDO_Session.GetAddressEntryFromID(FldrAces(i).EntryId)
                                        If Not (NewAddress Is Nothing) Then
                                            rdoNewAce = rdoACLobj.Add(NewAddress)
                                        End If
                                        ' The failure log is inside the same branch, so a matched
                                        ' row writes nothing and logs nothing.
                                        If Not (rdoNewAce Is Nothing) Then
                                            ' Example: if a row asks for ROLE_EDITOR and the user
                                            ' is already on the folder as ROLE_REVIEWER, the entry
                                            ' stays ROLE_REVIEWER.
                                            Select Case FldrAces(i).Rights
                                                Case rdoAccessRights.ROLE_OWNER
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_OWNER
                                                Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                Case rdoAccessRights.ROLE_EDITOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_EDITOR
                                                Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                Case rdoAccessRights.ROLE_AUTHOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_AUTHOR
                                                Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                Case rdoAccessRights.ROLE_REVIEWER
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_REVIEWER
                                                Case rdoAccessRights.ROLE_CONTRIBUTOR
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_CONTRIBUTOR
                                                Case rdoAccessRights.ROLE_NONE
                                                    rdoNewAce.Rights = rdoAccessRights.ROLE_NONE
                                                Case Else
                                                    'set custom permissions
                                                    rdoNewAce.CanCreateItems = FldrAces(i).CanCreateItems
                                                    rdoNewAce.CanCreateSubFolders = FldrAces(i).CanCreateSubFolders
                                                    rdoNewAce.CanDeleteAll = FldrAces(i).CanDeleteAll
                                                    rdoNewAce.CanDeleteOwn = FldrAces(i).CanDeleteOwn
                                                    rdoNewAce.CanEditAll = FldrAces(i).CanEditAll
                                                    rdoNewAce.CanEditOwn = FldrAces(i).CanEditOwn
                                                    rdoNewAce.CanReadItems = FldrAces(i).CanReadItems
                                                    rdoNewAce.IsFolderContact = FldrAces(i).IsFolderContact
                                                    rdoNewAce.IsFolderOwner = FldrAces(i).IsFolderOwner
                                                    rdoNewAce.IsFolderVisible = FldrAces(i).IsFolderVisible
                                            End Select
                                        Else
                                            LogInfo("Unable to create rdoNewAce object")
                                        End If
                                    End If
                                Next i

                            ' Modify only changes entries that are already on the folder. A row
                            ' with no match is skipped without an Add and without a log line, and
                            ' this mode never reads rdoFldr.ACL again inside the loop.
                            Case 2  'modify
                                bFound = False
                                For i = 0 To UBound(FldrAces)
                                    ' The owner rule is applied here too, so a listed current
                                    ' user keeps ROLE_OWNER.
                                    If FldrAces(i).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(i).EntryId, RDO_Session.CurrentUser.EntryID) = True Then
                                        bFound = True
                                        FldrAces(i).Rights = rdoAccessRights.ROLE_OWNER
                                        FldrAces(i).RightsText = "Owner"
                                        Exit For
                                    End If
                                Next i
                                'add current user with owner priv
                                If bFound = False Then
                                    'support 2003
                                    If bFldrAceEmpty = True Then
                                        ' The current user is still appended to FldrAces. Because
                                        ' modify never adds, that row only has an effect on a
                                        ' folder where the current user already has an entry.
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        lUBC = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(lUBC)
                                        bFldrAceEmpty = False
                                    End If
                                    FldrAces(lUBC).EntryId = RDO_Session.CurrentUser.EntryID
                                    FldrAces(lUBC).UserName = RDO_Session.CurrentUser.Name
                                    FldrAces(lUBC).Rights = rdoAccessRights.ROLE_OWNER
                                    FldrAces(lUBC).RightsText = "Owner"
                                End If
                                'add back the aces from new properties'
                                For i = 0 To UBound(FldrAces)
                                    rdoNewAce = Nothing
                                    bFound = False
                                    ' The search is the same as in the other modes, but its result
                                    ' is used only to update the entry.
                                    For j = 1 To rdoACLobj.Count
                                        If FldrAces(i).EntryId = "" Then
                                            If rdoACLobj.Item(j).Name = FldrAces(i).UserName Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        Else
                                            If rdoACLobj.Item(j).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(j).EntryID, FldrAces(i).EntryId) = True Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        End If
                                    Next j
                                    'set the ace permissions
                                    If Not (rdoNewAce Is Nothing) Then
                                        ' Example: with rows for two users, one on the folder and
                                        ' one not, the first entry's rights change and the folder
                                        ' is left without the second user.
                                        Select Case FldrAces(i).Rights
                                            Case rdoAccessRights.ROLE_OWNER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_OWNER
                                            Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_EDITOR
                                            Case rdoAccessRights.ROLE_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_EDITOR
                                            Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                            Case rdoAccessRights.ROLE_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_AUTHOR
                                            Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                            Case rdoAccessRights.ROLE_REVIEWER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_REVIEWER
                                            Case rdoAccessRights.ROLE_CONTRIBUTOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_CONTRIBUTOR
                                            Case rdoAccessRights.ROLE_NONE
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONE
                                            Case Else
                                                'set custom permissions
                                                rdoNewAce.CanCreateItems = FldrAces(i).CanCreateItems
                                                rdoNewAce.CanCreateSubFolders = FldrAces(i).CanCreateSubFolders
                                                rdoNewAce.CanDeleteAll = FldrAces(i).CanDeleteAll
                                                rdoNewAce.CanDeleteOwn = FldrAces(i).CanDeleteOwn
                                                rdoNewAce.CanEditAll = FldrAces(i).CanEditAll
                                                rdoNewAce.CanEditOwn = FldrAces(i).CanEditOwn
                                                rdoNewAce.CanReadItems = FldrAces(i).CanReadItems
                                                rdoNewAce.IsFolderContact = FldrAces(i).IsFolderContact
                                                rdoNewAce.IsFolderOwner = FldrAces(i).IsFolderOwner
                                                rdoNewAce.IsFolderVisible = FldrAces(i).IsFolderVisible
                                        End Select
                                    End If
                                Next i

                            ' Default mode updates every matched entry and adds every missing row.
                            ' Unlike overwrite it deletes nothing, so entries not listed in
                            ' FldrAces keep their rights.
                            Case 0  'default operation
                                bFound = False
                                For i = 0 To UBound(FldrAces)
                                    ' The current user's entry is forced to ROLE_OWNER before
                                    ' anything is applied.
                                    If FldrAces(i).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(i).EntryId, RDO_Session.CurrentUser.EntryID) = True Then
                                        bFound = True
                                        FldrAces(i).Rights = rdoAccessRights.ROLE_OWNER
                                        FldrAces(i).RightsText = "Owner"
                                        Exit For
                                    End If
                                Next i
                                'add current user with owner priv
                                If bFound = False Then
                                    'support 2003
                                    If bFldrAceEmpty = True Then
                                        ' The list is recreated with one slot, as in the other
                                        ' modes.
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        lUBC = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(lUBC)
                                        bFldrAceEmpty = False
                                    End If
                                    FldrAces(lUBC).EntryId = RDO_Session.CurrentUser.EntryID
                                    FldrAces(lUBC).UserName = RDO_Session.CurrentUser.Name
                                    FldrAces(lUBC).Rights = rdoAccessRights.ROLE_OWNER
                                    FldrAces(lUBC).RightsText = "Owner"
                                End If
                                'add back the aces from new properties'
                                For i = 0 To UBound(FldrAces)
                                    rdoNewAce = Nothing
                                    bFound = False
                                    ' The search runs over the ACL read at the start for the first
                                    ' row and over the one read again below for later rows.
                                    For j = 1 To rdoACLobj.Count
                                        If FldrAces(i).EntryId = "" Then
                                            If rdoACLobj.Item(j).Name = FldrAces(i).UserName Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        Else
                                            If rdoACLobj.Item(j).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(j).EntryID, FldrAces(i).EntryId) = True Then
                                                rdoNewAce = rdoACLobj.Item(j)
                                                bFound = True
                                                Exit For
                                            End If
                                        End If
                                    Next j
                                    ' update the rdoACLObj object
                                    rdoACLobj = rdoFldr.ACL
                                    ' Add/remove the ace
                                    'add the new AddressEntry
                                    If bFound = False Then
                                        NewAddress = Nothing
                                        ' Rows found neither by ID nor by name come here, and the
                                        ' lookup uses the row's entry ID whether or not it is
                                        ' empty.
                                        NewAddress = RDO_Session.GetAddressEntryFromID(FldrAces(i).EntryId)
                                        If Not (NewAddress Is Nothing) Then
                                            rdoNewAce = rdoACLobj.Add(NewAddress)
                                        End If
                                    End If
                                    If Not (rdoNewAce Is Nothing) Then
                                        'set the permissions
                                        ' The nine listed values are written as Rights. Any
                                        ' other value is applied flag by flag.
                                        Select Case FldrAces(i).Rights
                                            Case rdoAccessRights.ROLE_OWNER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_OWNER
                                            Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_EDITOR
                                            Case rdoAccessRights.ROLE_EDITOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_EDITOR
                                            Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                            Case rdoAccessRights.ROLE_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_AUTHOR
                                            Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                            Case rdoAccessRights.ROLE_REVIEWER
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_REVIEWER
                                            Case rdoAccessRights.ROLE_CONTRIBUTOR
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_CONTRIBUTOR
                                            Case rdoAccessRights.ROLE_NONE
                                                rdoNewAce.Rights = rdoAccessRights.ROLE_NONE
                                            Case Else
                                                'set custom permissions
                                                rdoNewAce.CanCreateItems = FldrAces(i).CanCreateItems
                                                rdoNewAce.CanCreateSubFolders = FldrAces(i).CanCreateSubFolders
                                                rdoNewAce.CanDeleteAll = FldrAces(i).CanDeleteAll
                                                rdoNewAce.CanDeleteOwn = FldrAces(i).CanDeleteOwn
                                                rdoNewAce.CanEditAll = FldrAces(i).CanEditAll
                                                rdoNewAce.CanEditOwn = FldrAces(i).CanEditOwn
                                                rdoNewAce.CanReadItems = FldrAces(i).CanReadItems
                                                rdoNewAce.IsFolderContact = FldrAces(i).IsFolderContact
                                                rdoNewAce.IsFolderOwner = FldrAces(i).IsFolderOwner
                                                rdoNewAce.IsFolderVisible = FldrAces(i).IsFolderVisible
                                        End Select
                                    Else
                                        ' The row is skipped, and the other rows are still applied
                                        ' to this folder.
                                        LogInfo("Unable to create rdoNewAce object")
                                    End If
                                Next i
                        End Select
                    Else
                        ' The folder opened but gave no ACL object, so nothing is changed for it
                        ' and its children are still visited.
                        LogInfo("Unable to create rdoACLObj object")
                    End If
                Else
                    ' GetFolderFromID gave Nothing, so only this log line is written before the
                    ' recursion.
                    LogInfo("Unable to open rdoFldr folder")
                End If
            Else
                LogInfo("EntryId or StoreId =")
            End If
        End If
        ' Children are visited whether or not this node is ticked or its folder could be opened,
        ' so the whole subtree is walked depth first. Every call shares FldrAces, so the owner row
        ' added for the first ticked folder is reused by the rest.
        For Each Node As Windows.Forms.TreeNode In Nodex.Nodes
            Call UpdateFolderACE(Node)
        Next
        ' Normal exit: the handler is turned off, and Exit Sub keeps control from falling into
        ' ERR_PROC.
        On Error GoTo 0
        Exit Sub
ERR_PROC:
        ' Every error number takes the same Case Else path, which passes the form name, the
        ' routine name and the error's source to LogError.
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "UpdateFolderACE " & Err.Source)
        End Select
        ' The failure is reported to cmdApply_Click, and processing continues after the failing
        ' statement instead of leaving the routine.
        bPermission = False
        ' Resuming inside the row loop leaves rdoNewAce holding whatever it had before the
        ' failure; the next row resets it before it is used again.
        Resume Next
    End Sub

    ''' <summary>
    ''' Removes from each ticked folder, and from every folder below it, the ACL entries of the
    ''' users listed in FldrDeleteAces. It reads the same node layout as UpdateFolderACE and does
    ''' not change FldrDeleteAces, so the same list is applied to every folder in the walk.
    ''' </summary>
    Private Sub DeleteFolderACE(ByRef Nodex As System.Windows.Forms.TreeNode)
        ' Each recursive call has its own handler, so an error in a child folder is handled in
        ' that call.
        On Error GoTo ERR_PROC

        Dim i As Integer
        Dim rdoFldr As RDOFolder
        Dim rdoACLobj As RDOACL
        Dim rdoNewAce As RDOACE = Nothing

        Dim strEntryId As String
        Dim strStoreId As String
        Dim ACLIdx As Integer

        ' As in UpdateFolderACE, an unticked node changes nothing, but its children are still
        ' visited.
        If Nodex.Checked Then
            LogInfo("Processing Folder: " & Nodex.Text)

            strEntryId = Nodex.Name
            strStoreId = CStr(Nodex.Tag)

            ' Both the entry ID in Name and the store ID in Tag must be present before the folder
            ' is opened.
            If (strEntryId <> "" And strStoreId <> "") Then
                rdoFldr = RDO_Session.GetFolderFromID(strEntryId, strStoreId)

                If Not (rdoFldr Is Nothing) Then
                    'get the ACL object'
                    rdoACLobj = rdoFldr.ACL
                    If Not (rdoACLobj Is Nothing) Then
                        ' The list is read from its last row down to row 0, and each row starts a
                        ' fresh scan of the ACL at index 1, so deletions made for earlier rows
                        ' cannot shift the scan for this one.
                        For i = UBound(FldrDeleteAces) To 0 Step -1
                            ' Rows named Default or Anonymous are skipped by name. The ID test
                            ' below also passes over ACL entries with no entry ID, so this routine
                            ' never deletes those entries.
                            If (FldrDeleteAces(i).UserName <> "Default") And (FldrDeleteAces(i).UserName <> "Anonymous") Then
                                ' The upper bound is read once when the loop starts, so after a
                                ' Delete the ACL is shorter than the loop expects. The Exit For
                                ' right after the Delete ends the scan before it can index past
                                ' the end.
                                For ACLIdx = 1 To rdoACLobj.Count
                                    ' An entry is deleted only when its ID matches the listed
                                    ' user and it is not the current user. This keeps the
                                    ' folder's owner in place. An entry without an entry ID
                                    ' (Default, Anonymous) is not compared.
                                    If rdoACLobj.Item(ACLIdx).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(ACLIdx).EntryID, FldrDeleteAces(i).EntryId) = True AndAlso RDO_Session.CompareEntryIDs(rdoACLobj.Item(ACLIdx).EntryID, RDO_Session.CurrentUser.EntryID) = False Then
                                        ' Example: if the listed user sits at index 4 of 6, that
                                        ' entry is removed and the scan stops there. Only the
                                        ' first matching entry is removed for each row in each
                                        ' folder.
                                        rdoACLobj.Item(ACLIdx).Delete()
                                        Exit For
                                    End If
                                Next ACLIdx
                            End If
                        Next i
                    Else
                        ' The folder opened but gave no ACL, so nothing is removed and the
                        ' recursion still runs.
                        LogInfo("Unable to create rdoACLObj object")
                    End If
                Else
                    ' The folder could not be opened from the stored IDs, so it is skipped.
                    LogInfo("Unable to open rdoFldr folder")
                End If
            Else
                ' One of the two IDs is empty; the node is logged and only its children are
                ' processed.
                LogInfo("EntryId or StoreId =")
            End If
        End If
        ' The recursion into every child is the same as in UpdateFolderACE, so the whole subtree
        ' is covered whatever the node's tick state.
        For Each Node As Windows.Forms.TreeNode In Nodex.Nodes
            Call DeleteFolderACE(Node)
        Next
        ' Normal exit: the handler is turned off before Exit Sub so that control does not run into
        ' ERR_PROC.
        On Error GoTo 0
        Exit Sub
ERR_PROC:
        Select Case Err.Number
            Case Else
                ' The routine name and the error's source go to LogError so the log shows which of
                ' the two routines failed.
                LogError(Err.Number, Err.Description, "frmEPM", "DeleteFolderACE " & Err.Source)
        End Select
        ' The failure is reported to cmdApply_Click. This continues after the failing statement,
        ' so one failed Delete does not stop the remaining entries or folders.
        bPermission = False
        Resume Next
    End Sub

End Class
