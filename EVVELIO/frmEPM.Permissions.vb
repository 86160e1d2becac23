' Loads, displays and saves the permission entries of Outlook folders through Redemption's RDO
' objects. FillUsers reads the ACL of the folder selected in trvMain, or the Inbox on a first load
' in some modes, into the shared FldrAces array and one of two list views. FillUserProps copies
' one cached entry from FldrAces into the permission controls. SaveChanges writes the cached
' entries back, either to the selected folder's ACL or through UpdateFolderACE and DeleteFolderACE
' for every root tree node, and then calls FillUsers again to rebuild the cache. The three methods
' share FldrAces, bFldrAceEmpty, bInitLoad and m_Btn, so FillUsers has to run before the other two
' can find any entries.
Option Strict Off
Option Explicit On

Imports Redemption

Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds FldrAces and the user lists from one folder's ACL. m_Btn chooses the list: the
    ''' delete modes fill lvwSelectedFolder and all other modes fill lvwUserList. bInitLoad chooses
    ''' the folder: the Inbox, or no folder at all, on a first load, and the tree's selected node
    ''' afterwards.
    ''' </summary>
    Private Sub FillUsers()
        Dim ACECount As Short
        Dim idx As Short
        ' if a permissions change is made populate the fldraces() array
        ' as well as the folder property of the permissions user list
        Dim lvwListViewItem As ListViewItem
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor
        StatusBar1.Items(1).Text = "Loading Users"
        lvwUserList.Items.Clear()
        lvwSelectedFolder.Items.Clear()
        ' bFldrAceEmpty, not the array bounds, tells every method whether FldrAces holds entries.
        ' After Erase the array is Nothing, and UBound on it would raise an error.
        Erase FldrAces
        bFldrAceEmpty = True
        Dim TrvFolder As System.Windows.Forms.TreeNode
        Dim CDOFoldersACL As Redemption.RDOACL
        Dim rdoSectionACE As Redemption.RDOACE
        Dim rdoFolder As Redemption.RDOFolder

        ' With no selected node, nothing is loaded and both lists stay cleared.
        TrvFolder = trvMain.SelectedNode
        rdoFolder = Nothing
        If Not TrvFolder Is Nothing Then
            ' The delete modes have their own branch so that their entries go to lvwSelectedFolder
            ' with the rights column always filled.
            Select Case m_Btn
                Case "btnDeleteM", "btnDeleteP"
                    ' In the delete modes a first load opens no folder. rdoFolder stays Nothing,
                    ' so only bInitLoad is cleared and both lists remain empty until the next
                    ' call.
                    If bInitLoad Then
                    Else
                        ' The node's Name is passed as the folder entry ID and its Tag as the
                        ' store entry ID, so tree nodes must be built with those two values.
                        rdoFolder = RDO_Session.GetFolderFromID(TrvFolder.Name, CStr(TrvFolder.Tag))
                    End If
                    ' Cleared whether or not a folder was found, so the next call always reads the
                    ' selected node.
                    bInitLoad = False
                    If Not rdoFolder Is Nothing Then
                        EnableControls(True)
                        CDOFoldersACL = rdoFolder.ACL
                        If Not CDOFoldersACL Is Nothing Then
                            ' RDO ACL items are indexed from 1, while FldrAces slots are indexed
                            ' from 0.
                            For idx = 1 To CDOFoldersACL.Count
                                rdoSectionACE = CDOFoldersACL.Item(idx)
                                If Not rdoSectionACE Is Nothing Then
                                    ' The array grows by one slot per ACE. The first ACE creates a
                                    ' one-slot array and each later ACE extends it with ReDim
                                    ' Preserve. With three ACEs, the sizes go 1, 2, 3 and the
                                    ' slots written are 0, 1 and 2.
                                    If bFldrAceEmpty Then
                                        ACECount = 0
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        ACECount = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(ACECount)
                                        bFldrAceEmpty = False
                                    End If
                                    ' Appending "" gives an empty string even if EntryID returns
                                    ' Nothing. FillUserProps and SaveChanges then match such an
                                    ' entry by name.
                                    FldrAces(ACECount).EntryId = rdoSectionACE.EntryID & ""
                                    FldrAces(ACECount).CanCreateItems = rdoSectionACE.CanCreateItems
                                    FldrAces(ACECount).CanCreateSubFolders = rdoSectionACE.CanCreateSubFolders
                                    FldrAces(ACECount).CanDeleteAll = rdoSectionACE.CanDeleteAll
                                    FldrAces(ACECount).CanDeleteOwn = rdoSectionACE.CanDeleteOwn
                                    FldrAces(ACECount).CanEditAll = rdoSectionACE.CanEditAll
                                    FldrAces(ACECount).CanEditOwn = rdoSectionACE.CanEditOwn
                                    FldrAces(ACECount).CanReadItems = rdoSectionACE.CanReadItems
                                    FldrAces(ACECount).IsFolderContact = rdoSectionACE.IsFolderContact
                                    FldrAces(ACECount).IsFolderOwner = rdoSectionACE.IsFolderOwner
                                    FldrAces(ACECount).IsFolderVisible = rdoSectionACE.IsFolderVisible
                                    FldrAces(ACECount).UserName = rdoSectionACE.Name
                                    FldrAces(ACECount).Rights = rdoSectionACE.Rights
                                    FldrAces(ACECount).RightsText = DispACERules(rdoSectionACE)
                                    ' The entry ID becomes the item's key and the user name its
                                    ' visible text.
                                    lvwListViewItem = lvwSelectedFolder.Items.Add(FldrAces(ACECount).EntryId, FldrAces(ACECount).UserName, "")
                                    ' A new item created with only text has one subitem, so the
                                    ' Insert branch normally adds the rights column at index 1.
                                    If lvwListViewItem.SubItems.Count > 1 Then
                                        lvwListViewItem.SubItems.Item(1).Text = FldrAces(ACECount).RightsText
                                    Else
                                        lvwListViewItem.SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FldrAces(ACECount).RightsText))
                                    End If
                                Else
                                    ACECount = ACECount - 1
                                End If
                            Next
                            ' Selects the first row. If the ACL has no entries, Item(0) raises an
                            ' error, which the handler logs before resuming after this line.
                            lvwSelectedFolder.Items.Item(0).Selected = True
                        End If
                    End If
                Case Else
                    ' On a first load, only the multiple-folder, delete and report modes open the
                    ' session's default Inbox. The welcome and single-folder modes leave rdoFolder
                    ' Nothing, so nothing is listed.
                    If bInitLoad Then
                        Select Case m_Btn
                            Case "btnWelcome"
                            Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
                            Case "btnMultipleFoldersM", "btnMultipleFoldersP", "btnDeleteM", "btnDeleteP", "btnReportsM", "btnReportsP"
                                rdoFolder = RDO_Session.GetDefaultFolder(rdoDefaultFolders.olFolderInbox)
                        End Select
                    Else
                        ' Node Name and Tag again serve as the folder and store entry IDs.
                        rdoFolder = RDO_Session.GetFolderFromID(TrvFolder.Name, CStr(TrvFolder.Tag))
                    End If
                    bInitLoad = False
                    If Not rdoFolder Is Nothing Then
                        EnableControls(True)
                        CDOFoldersACL = rdoFolder.ACL
                        If Not CDOFoldersACL Is Nothing Then
                            For idx = 1 To CDOFoldersACL.Count
                                rdoSectionACE = CDOFoldersACL.Item(idx)
                                If Not rdoSectionACE Is Nothing Then
                                    If bFldrAceEmpty Then
                                        ACECount = 0
                                        ReDim FldrAces(0)
                                        bFldrAceEmpty = False
                                    Else
                                        ACECount = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(ACECount)
                                        bFldrAceEmpty = False
                                    End If
                                    FldrAces(ACECount).EntryId = rdoSectionACE.EntryID
                                    FldrAces(ACECount).CanCreateItems = rdoSectionACE.CanCreateItems
                                    FldrAces(ACECount).CanCreateSubFolders = rdoSectionACE.CanCreateSubFolders
                                    FldrAces(ACECount).CanDeleteAll = rdoSectionACE.CanDeleteAll
                                    FldrAces(ACECount).CanDeleteOwn = rdoSectionACE.CanDeleteOwn
                                    FldrAces(ACECount).CanEditAll = rdoSectionACE.CanEditAll
                                    FldrAces(ACECount).CanEditOwn = rdoSectionACE.CanEditOwn
                                    FldrAces(ACECount).CanReadItems = rdoSectionACE.CanReadItems
                                    FldrAces(ACECount).IsFolderContact = rdoSectionACE.IsFolderContact
                                    FldrAces(ACECount).IsFolderOwner = rdoSectionACE.IsFolderOwner
                                    FldrAces(ACECount).IsFolderVisible = rdoSectionACE.IsFolderVisible
                                    FldrAces(ACECount).UserName = rdoSectionACE.Name
                                    FldrAces(ACECount).Rights = rdoSectionACE.Rights
                                    FldrAces(ACECount).RightsText = DispACERules(rdoSectionACE)
                                    ' Entries for all modes except delete go to lvwUserList, keyed
                                    ' by entry ID.
                                    lvwListViewItem = lvwUserList.Items.Add(FldrAces(ACECount).EntryId, FldrAces(ACECount).UserName, "")
                                    If Not lvwListViewItem Is Nothing Then
                                        ' Process the rights if the toolbar text designates
                                        ' Single Folder, System Folder or Multiple Folder settings
                                        Select Case m_Btn
                                            Case "btnDeleteM", "btnDeleteP" ' don't process here

                                            Case Else
                                                ' Same rights-column handling as above: the column
                                                ' at index 1 is overwritten if present, or inserted
                                                ' otherwise.
                                                If lvwListViewItem.SubItems.Count > 1 Then
                                                    lvwListViewItem.SubItems.Item(1).Text = FldrAces(ACECount).RightsText
                                                Else
                                                    lvwListViewItem.SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FldrAces(ACECount).RightsText))
                                                End If
                                        End Select
                                    End If
                                Else
                                    ACECount = ACECount - 1
                                End If
                            Next
                            ' As in the delete branch, an empty ACL makes this line fail, and the
                            ' error is logged.
                            lvwUserList.Items.Item(0).Selected = True
                        End If

                        ' Runs only when a folder was opened.
                        Select Case m_Btn
                            Case "btnWelcome"

                            ' In the single and system folder modes, a fresh load resets the
                            ' change state through ValueChanged(False) and clears bApply, so the
                            ' loaded ACL starts as unchanged.
                            Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
                                ValueChanged(False)
                                bApply = False

                            Case "btnMultipleFoldersM", "btnMultipleFoldersP", "btnDeleteM", "btnDeleteP", "btnReportsM", "btnReportsP"

                        End Select

                    End If
            End Select
        End If
        ' Cleared here on the normal path. The two handled error numbers clear it themselves
        ' before jumping to ExitBlock.
        StatusBar1.Items(1).Text = ""
ExitBlock:
        ' Shared exit for the normal path and the handled errors, so the wait cursor is always
        ' reset on both.
        trvMain.Refresh()
        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrHandler:
        Select Case Err.Number
            ' These two error numbers stop the load: the status text is cleared, the controls are
            ' disabled and the rest of the method is skipped. Any other error is logged, and
            ' execution resumes after the failing statement. A failed read can therefore leave a
            ' FldrAces slot only partly filled.
            Case 430, -2147024891
                StatusBar1.Items(1).Text = ""
                EnableControls(False)
                GoTo ExitBlock
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "FillUsers " & Err.Source)
        End Select
        ' Continues with the statement after the failure. A failure inside the ACE loop moves on
        ' to the next field or entry instead of ending the load.
        Resume Next

    End Sub

    ''' <summary>
    ''' Finds the cached entry for the given entry ID, or for the user name when the entry ID is
    ''' empty, and shows its flags in the permission controls. Both arguments are only read.
    ''' </summary>
    Private Sub FillUserProps(ByRef EntryId As String, ByRef UserName As String)
        On Error GoTo ErrHandler
        Dim idx As Integer

        Me.Cursor = Cursors.WaitCursor
        StatusBar1.Items(1).Text = "Loading Permissions"
        bLoad = False 'Set indicator so we don't respond to control change events
        ' With an empty cache, the loop is skipped and the controls keep whatever they last
        ' showed.
        If Not bFldrAceEmpty Then
            For idx = 0 To UBound(FldrAces)
                ' With an empty EntryId, the entry is matched by user name only. Otherwise
                ' CompareEntryIDs decides and the name is ignored; entries without an entry ID
                ' are not compared. The first match wins. If nothing matches, the controls keep
                ' their previous values.
                If EntryId = "" OrElse (FldrAces(idx).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(idx).EntryId, EntryId)) Then
                    If Not EntryId = "" Or FldrAces(idx).UserName = UserName Then
                        ' The Default and Anonymous entries cannot use the contact checkbox or the
                        ' properties button. Every other name turns them back on, because the
                        ' controls keep the state left by the previously shown entry.
                        If FldrAces(idx).UserName = "Default" Or FldrAces(idx).UserName = "Anonymous" Then
                            chkFolderContact.Enabled = False
                            cmdProperties.Enabled = False
                            chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked
                        Else
                            chkFolderContact.Enabled = True
                            cmdProperties.Enabled = True
                        End If
                        ' IIf returns Object. With Option Strict Off, the result is converted to
                        ' CheckState at run time.
                        chkCreateItems.CheckState = IIf(FldrAces(idx).CanCreateItems, CheckState.Checked, CheckState.Unchecked)
                        chkCreateSubFolders.CheckState = IIf(FldrAces(idx).CanCreateSubFolders, CheckState.Checked, CheckState.Unchecked)
                        ' The delete rights map to one of three radio buttons, and CanDeleteAll
                        ' takes priority. An entry with both CanDeleteAll and CanDeleteOwn set
                        ' shows Delete All. An entry with neither set shows Delete None.
                        If FldrAces(idx).CanDeleteAll Then
                            rdbDeleteAll.Checked = True
                        ElseIf FldrAces(idx).CanDeleteOwn Then
                            rdbDeleteOwn.Checked = True
                        Else
                            rdbDeleteNone.Checked = True
                        End If
                        ' The same priority applies to edit rights: all, then own, then none.
                        If FldrAces(idx).CanEditAll Then
                            rdbEditAll.Checked = True
                        ElseIf FldrAces(idx).CanEditOwn Then
                            rdbEditOwn.Checked = True
                        Else
                            rdbEditNone.Checked = True
                        End If
                        chkFolderContact.CheckState = IIf(FldrAces(idx).IsFolderContact, CheckState.Checked, CheckState.Unchecked)
                        chkFolderOwner.CheckState = IIf(FldrAces(idx).IsFolderOwner, CheckState.Checked, CheckState.Unchecked)
                        chkFolderVisible.CheckState = IIf(FldrAces(idx).IsFolderVisible, CheckState.Checked, CheckState.Unchecked)
                        chkReadItems.CheckState = IIf(FldrAces(idx).CanReadItems, CheckState.Checked, CheckState.Unchecked)
                        ' The role combo shows the text stored by FillUsers, not a value worked
                        ' out from the flags.
                        cmbRole.Text = FldrAces(idx).RightsText
                        Exit For
                    End If
                End If
            Next idx
        End If

        ' Restores event handling. Because the handler resumes after any failure, this line is
        ' reached even when one assignment fails.
        bLoad = True
        StatusBar1.Items(1).Text = ""
        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "FillUserProps " & Err.Source)
        End Select
        ' Continues after the failed assignment, so the remaining controls are still filled and
        ' bLoad is still restored.
        Resume Next

    End Sub


    ''' <summary>
    ''' Writes the cached FldrAces entries back to Exchange, based on m_Btn, and then reloads the
    ''' lists. The single and system folder modes rewrite the selected folder's ACL directly. The
    ''' other modes pass each root tree node to UpdateFolderACE or DeleteFolderACE.
    ''' </summary>
    Private Sub SaveChanges()
        On Error GoTo ErrHandler
        Dim TrvFolder As System.Windows.Forms.TreeNode
        Dim rdoSectionFoldersACL As Redemption.RDOACL
        Dim rdoAddressEntry As Redemption.RDOAddressEntry
        Dim rdoSectionFolder As Redemption.RDOFolder

        Dim CDOSectionFolderACE As Redemption.RDOACE
        Dim SectionAceCount As Short
        Dim AcePresent As Boolean
        Dim AceIsPresent As Boolean
        Dim ACECount As Integer
        Dim SectionIdx As Short
        Dim AceIdx As Short

        CDOSectionFolderACE = Nothing

        Select Case m_Btn
            Case "btnWelcome"
            Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
                ' With an empty cache nothing is written and the lists are not reloaded. The ACL
                ' cannot be cleared by saving an empty list in this mode.
                If Not bFldrAceEmpty Then
                    TrvFolder = trvMain.SelectedNode
                    If Not TrvFolder Is Nothing Then
                        ' Opens the same folder that FillUsers read, using the node's Name and
                        ' Tag.
                        rdoSectionFolder = RDO_Session.GetFolderFromID(TrvFolder.Name, CStr(TrvFolder.Tag))
                        If Not rdoSectionFolder Is Nothing Then
                            rdoSectionFoldersACL = rdoSectionFolder.ACL
                            If Not rdoSectionFoldersACL Is Nothing Then
                                AcePresent = False
                                ' The loop runs backwards because each Delete shifts the later
                                ' items down. With three items, deleting item 1 turns the old item
                                ' 2 into item 1, which a forward loop would skip.
                                For SectionAceCount = rdoSectionFoldersACL.Count To 1 Step -1
                                    ' delete all section folder ACE's except for default, anonymous and current user
                                    If rdoSectionFoldersACL.Item(SectionAceCount).Name <> "Default" AndAlso rdoSectionFoldersACL.Item(SectionAceCount).Name <> "Anonymous" AndAlso Not RDO_Session.CompareEntryIDs(rdoSectionFoldersACL.Item(SectionAceCount).EntryID, RDO_Session.CurrentUser.EntryID) Then
                                        rdoSectionFoldersACL.Item(SectionAceCount).Delete()
                                    End If
                                Next
                                ' The current user's cached entry is forced to the Owner role, so
                                ' saving in this mode keeps that user as an owner.
                                For AceIdx = 0 To UBound(FldrAces)
                                    ' record current user for ace tests below; an entry without an
                                    ' entry ID (Default, Anonymous) is not compared
                                    If FldrAces(AceIdx).EntryId <> "" AndAlso RDO_Session.CompareEntryIDs(FldrAces(AceIdx).EntryId, RDO_Session.CurrentUser.EntryID) Then
                                        AcePresent = True
                                        FldrAces(AceIdx).Rights = rdoAccessRights.ROLE_OWNER
                                        FldrAces(AceIdx).RightsText = "Owner"
                                        Exit For
                                    End If
                                Next AceIdx
                                ' set current user as an owner
                                If Not AcePresent Then
                                    If bFldrAceEmpty Then
                                        ReDim FldrAces(0)
                                    Else
                                        ' ACECount starts at 0, and this sets it to the next free
                                        ' slot. The current user is appended after the existing
                                        ' cached entries.
                                        ACECount = UBound(FldrAces) + 1
                                        ReDim Preserve FldrAces(ACECount)
                                    End If
                                    bFldrAceEmpty = False
                                    FldrAces(ACECount).EntryId = RDO_Session.CurrentUser.EntryID
                                    FldrAces(ACECount).UserName = RDO_Session.CurrentUser.Name
                                    FldrAces(ACECount).Rights = rdoAccessRights.ROLE_OWNER
                                    FldrAces(ACECount).RightsText = "Owner"
                                End If

                                ' process and update the selected folder current user aces
                                For AceIdx = 0 To UBound(FldrAces)
                                    CDOSectionFolderACE = Nothing
                                    AceIsPresent = False
                                    For SectionIdx = 1 To rdoSectionFoldersACL.Count
                                        If FldrAces(AceIdx).EntryId = "" Then
                                            If rdoSectionFoldersACL.Item(SectionIdx).Name = FldrAces(AceIdx).UserName Then
                                                CDOSectionFolderACE = rdoSectionFoldersACL.Item(SectionIdx)
                                                AceIsPresent = True
                                                Exit For
                                            End If
                                        Else
                                            If rdoSectionFoldersACL.Item(SectionIdx).EntryID <> "" AndAlso RDO_Session.CompareEntryIDs(rdoSectionFoldersACL.Item(SectionIdx).EntryID, FldrAces(AceIdx).EntryId) Then
                                                CDOSectionFolderACE = rdoSectionFoldersACL.Item(SectionIdx)
                                                AceIsPresent = True
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    rdoSectionFoldersACL = rdoSectionFolder.ACL
                                    If Not AceIsPresent Then
                                        'Create new ACE
                                        rdoAddressEntry = Nothing
                                        ' A new ACE can be created only when the entry ID resolves
                                        ' to an address entry.
                                        rdoAddressEntry = RDO_Session.GetAddressEntryFromID(FldrAces(AceIdx).EntryId)
                                        If Not rdoAddressEntry Is Nothing Then
                                            CDOSectionFolderACE = rdoSectionFoldersACL.Add(rdoAddressEntry)
                                        End If
                                    End If
                                    If Not CDOSectionFolderACE Is Nothing Then
                                        ' A value equal to one of the named roles is written as a
                                        ' single Rights assignment. Any other value, such as a
                                        ' custom mix of flags, falls to Case Else and is written
                                        ' flag by flag from the cached booleans.
                                        Select Case FldrAces(AceIdx).Rights
                                            Case rdoAccessRights.ROLE_OWNER
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_OWNER
                                            Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_PUBLISH_EDITOR
                                            Case rdoAccessRights.ROLE_EDITOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_EDITOR
                                            Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_PUBLISH_AUTHOR
                                            Case rdoAccessRights.ROLE_AUTHOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_AUTHOR
                                            Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_NONEDITING_AUTHOR
                                            Case rdoAccessRights.ROLE_REVIEWER
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_REVIEWER
                                            Case rdoAccessRights.ROLE_CONTRIBUTOR
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_CONTRIBUTOR
                                            Case rdoAccessRights.ROLE_NONE
                                                CDOSectionFolderACE.Rights = rdoAccessRights.ROLE_NONE
                                            Case Else
                                                CDOSectionFolderACE.CanCreateItems = FldrAces(AceIdx).CanCreateItems
                                                CDOSectionFolderACE.CanCreateSubFolders = FldrAces(AceIdx).CanCreateSubFolders
                                                CDOSectionFolderACE.CanDeleteAll = FldrAces(AceIdx).CanDeleteAll
                                                CDOSectionFolderACE.CanDeleteOwn = FldrAces(AceIdx).CanDeleteOwn
                                                CDOSectionFolderACE.CanEditAll = FldrAces(AceIdx).CanEditAll
                                                CDOSectionFolderACE.CanEditOwn = FldrAces(AceIdx).CanEditOwn
                                                CDOSectionFolderACE.CanReadItems = FldrAces(AceIdx).CanReadItems
                                                CDOSectionFolderACE.IsFolderContact = FldrAces(AceIdx).IsFolderContact
                                                CDOSectionFolderACE.IsFolderOwner = FldrAces(AceIdx).IsFolderOwner
                                                CDOSectionFolderACE.IsFolderVisible = FldrAces(AceIdx).IsFolderVisible
                                        End Select
                                    Else
                                        ' The entry is logged and skipped, and the loop goes on
                                        ' with the next cached entry.
                                        Call LogInfo("Unable to create rdoNewAce object")
                                    End If
                                Next
                            End If
                        End If
                    End If
                    ' Reloads from the selected folder, since bInitLoad is not set here. This
                    ' rebuilds FldrAces and the list from what the folder now holds.
                    FillUsers()
                End If
            Case "btnMultipleFoldersM", "btnMultipleFoldersP"
                If Not bFldrAceEmpty Then

                    ' Iterating trvMain.Nodes visits only the root nodes of the tree.
                    For Each TrvFolder In trvMain.Nodes
                        UpdateFolderACE(TrvFolder)
                    Next
                    EnableControls(True)
                    ' Setting bInitLoad makes the following FillUsers load the Inbox in these
                    ' modes, instead of the selected node.
                    bInitLoad = True
                    FillUsers()
                End If

            Case "btnReportsM", "btnReportsP"
                ' Report modes check their own cache flag, bFldrReportAceEmpty, not bFldrAceEmpty.
                If Not bFldrReportAceEmpty Then

                    For Each TrvFolder In trvMain.Nodes
                        UpdateFolderACE(TrvFolder)
                    Next
                    EnableControls(True)
                    bInitLoad = True
                    FillUsers()
                End If
            Case "btnDeleteM", "btnDeleteP"
                ' The delete modes check bFldrDeleteAceEmpty. In these modes, a reload with
                ' bInitLoad set opens no folder, so FillUsers only clears both lists.
                If Not bFldrDeleteAceEmpty Then

                    For Each TrvFolder In trvMain.Nodes
                        DeleteFolderACE(TrvFolder)
                    Next
                    EnableControls(True)
                    bInitLoad = True
                    FillUsers()
                End If
        End Select

        On Error GoTo 0
        Exit Sub
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "SaveChanges " & Err.Source)
        End Select
        ' Resume Next lets the save continue with the next entry or folder after a failure. The
        ' failure is logged and reported to cmdApply_Click, and that entry may be left unchanged
        ' or only partly written.
        bPermission = False
        Resume Next

    End Sub

End Class
