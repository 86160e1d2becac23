' Lets the user pick a working mode from a button bar, add or remove delegate mailbox stores in
' the shared Redemption session, and collect address-book users into in-memory permission lists.
' ButtonBar1_ItemClick records the chosen key in m_Btn, shows the matching group boxes and
' rebuilds the folder tree through FillFolders or FillSystemFolders. The bLoad flag stays False
' while the tree is rebuilt, so cboFolderType_SelectedIndexChanged does nothing during a mode
' switch. The mailbox buttons change RDO_Session.Stores and then call RefreshFolders, while cmdAdd
' and cmdAddRemove append entries to FldrAces or FldrDeleteAces and mirror them into list views.
' Every handler logs errors and resumes at the statement after the one that failed.
Option Strict Off
Option Explicit On
Imports Redemption
Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' On a right click, the user context menu is attached only when bListItemClick is set and the
    ''' hit test landed on an item; a right click on empty space removes the menu so none appears.
    ''' </summary>
    Private Sub lvwUserList_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwUserList.MouseDown
        On Error GoTo EH
        Dim MyHitTest As ListViewHitTestInfo
        MyHitTest = lvwUserList.HitTest(e.X, e.Y)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If bListItemClick = True Then
                If MyHitTest.Item Is Nothing Then
                    lvwUserList.ContextMenu = Nothing
                Else
                    lvwUserList.ContextMenu = mnuUserRoleClick
                End If
            End If
        End If
        ' The flag is cleared on every mouse down, whatever the button, so it only ever affects
        ' the single next mouse down after it is set.
        bListItemClick = False
        On Error GoTo 0
        Exit Sub
' Each error is logged with the form and handler name, and Resume Next then continues at the
' statement after the one that failed, so the handler carries on rather than stopping.
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "lvwUserList_MouseDown " & Err.Source)
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Resets the view before each mode switch: it clears all three list views, disables controls
    ''' and brings Panel1 forward, then each case sets visibility and rebuilds the tree for the
    ''' chosen key.
    ''' </summary>
    Private Sub ButtonBar1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As AxCalviDex.__ButtonBar_ItemClickEvent) Handles ButtonBar1.ItemClick
        On Error GoTo EH
        Dim JSGrpItm As CalviDex.JSGroupItem
        StatusBar1.Items(1).Text = "Loading Tree Structure"
        lblAction.Text = ""
        ' bLoad is held False until the end, so folder type changes that happen while the tree is
        ' rebuilt do not trigger a second rebuild.
        bLoad = False
        lvwUserList.Items.Clear()
        lvwUserListRemove.Items.Clear()
        lvwSelectedFolder.Items.Clear()
        EnableControls(False)
        Panel1.BringToFront()
        JSGrpItm = eventArgs.item
        ' The key is kept in m_Btn because cmdAdd reads it later to decide whether a rights column
        ' is shown for new users.
        m_Btn = JSGrpItm.Key
        Select Case JSGrpItm.Key
            ' The welcome key only brings Panel2 forward; it still runs the common tail, so bLoad
            ' becomes True and the status text is cleared.
            Case "btnWelcome"
                Panel2.BringToFront()
            Case "btnSingleFolderM"
                grbPermissions.Visible = True
                grbRemoveList.Visible = False
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = False
                lblAction.Text = "Single Folder Permissions"
                ' On failure the handler exits before the tail, leaving bLoad False and controls
                ' disabled, so the folder type combo stays inert until a later switch succeeds.
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = True
                cmdRemoveMailbox.Enabled = True
                lblFolderType.Enabled = True
                cboFolderType.Enabled = True
            ' The keys ending in M enable the mailbox add and remove buttons and the folder type
            ' combo, while the matching keys ending in P disable them; otherwise the paired cases
            ' are the same.
            Case "btnSingleFolderP"
                grbPermissions.Visible = True
                grbRemoveList.Visible = False
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = False
                lblAction.Text = "Single Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = False
                cmdRemoveMailbox.Enabled = False
                lblFolderType.Enabled = False
                cboFolderType.Enabled = False
            Case "btnMultipleFoldersM"
                grbPermissions.Visible = True
                grbRemoveList.Visible = False
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = True
                lblAction.Text = "Multiple Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = True
                cmdRemoveMailbox.Enabled = True
                lblFolderType.Enabled = True
                cboFolderType.Enabled = True
            Case "btnMultipleFoldersP"
                grbPermissions.Visible = True
                grbRemoveList.Visible = False
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = True
                lblAction.Text = "Multiple Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = False
                cmdRemoveMailbox.Enabled = False
                lblFolderType.Enabled = False
                cboFolderType.Enabled = False
            ' Unlike the permission modes, the delete modes enable controls right away and set
            ' bInitLoad before FillUsers, and they show the remove list instead of the permissions
            ' group.
            Case "btnDeleteM"
                grbPermissions.Visible = False
                grbRemoveList.Visible = True
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = False
                lblAction.Text = "Delete Selected Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                EnableControls(True)
                bInitLoad = True
                FillUsers()
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = True
                cmdRemoveMailbox.Enabled = True
                lblFolderType.Enabled = True
                cboFolderType.Enabled = True
            Case "btnDeleteP"
                grbPermissions.Visible = False
                grbRemoveList.Visible = True
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = False
                lblAction.Text = "Delete Selected Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                EnableControls(True)
                bInitLoad = True
                FillUsers()
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = False
                cmdRemoveMailbox.Enabled = False
                lblFolderType.Enabled = False
                cboFolderType.Enabled = False
            Case "btnSystemFoldersP"
                grbPermissions.Visible = True
                grbRemoveList.Visible = False
                grbReports.Visible = False
                cmdApply.Visible = True
                cboOperation.Visible = False
                lblAction.Text = "System Folder Permissions"
                ' System folders are built by FillSystemFolders rather than FillFolders and have
                ' their own failure message.
                If FillSystemFolders() = False Then
                    StatusBar1.Items(1).Text = "Error Building System Folder Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = False
                cmdAddMailbox.Enabled = False
                cmdRemoveMailbox.Enabled = False
                lblFolderType.Enabled = False
                cboFolderType.Enabled = False
            ' The report modes hide the apply button, change the two report button captions to say
            ' whether mailbox or public folders are reported, and enable the selected-folders
            ' report menu.
            Case "btnReportsM"
                grbPermissions.Visible = False
                grbRemoveList.Visible = False
                grbReports.Visible = True
                cmdApply.Visible = False
                cboOperation.Visible = False
                lblAction.Text = "Report Folder Permissions"
                Me.cmdReportAll.Text = "Report All Mailbox Folder Permissions"
                Me.cmdReportSelected.Text = "Report Selected Mailbox Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = True
                EnableControls(True)
                mnuRptSelFldrs.Enabled = True
                cmdAddMailbox.Enabled = True
                cmdRemoveMailbox.Enabled = True
                lblFolderType.Enabled = True
                cboFolderType.Enabled = True
            Case "btnReportsP"
                grbPermissions.Visible = False
                grbRemoveList.Visible = False
                grbReports.Visible = True
                cmdApply.Visible = False
                cboOperation.Visible = False
                lblAction.Text = "Report Folder Permissions"
                Me.cmdReportAll.Text = "Report All Public Folder Permissions"
                Me.cmdReportSelected.Text = "Report Selected Public Folder Permissions"
                If FillFolders(False) = False Then
                    StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                    Exit Sub
                End If
                ValueChanged(False)
                mnuRptSelFldrs.Enabled = True
                EnableControls(True)
                mnuRptSelFldrs.Enabled = True
                cmdAddMailbox.Enabled = False
                cmdRemoveMailbox.Enabled = False
                lblFolderType.Enabled = False
                cboFolderType.Enabled = False
        End Select
        ' Reached only after a case succeeds, or when no case matched; setting bLoad here re-arms
        ' the folder type handler.
        lblAction.Enabled = True
        bLoad = True
        trvMain.Refresh()
        StatusBar1.Items(1).Text = ""
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "ButtonBar1_ItemClick " & Err.Source)
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Rebuilds the folder tree when the folder type changes, but only once a mode has finished
    ''' loading (bLoad True); while ButtonBar1_ItemClick or RefreshFolders is rebuilding, changes
    ''' are ignored.
    ''' </summary>
    Private Sub cboFolderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFolderType.SelectedIndexChanged
        On Error GoTo EH
        If bLoad = True Then
            If FillFolders(False) = False Then
                StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
                Exit Sub
            End If
            ' After a successful rebuild the mailbox buttons, folder type combo and report menu
            ' are all enabled, whatever state the current mode had set for them.
            ValueChanged(False)
            mnuRptSelFldrs.Enabled = True
            EnableControls(True)
            mnuRptSelFldrs.Enabled = True
            cmdAddMailbox.Enabled = True
            cmdRemoveMailbox.Enabled = True
            lblFolderType.Enabled = True
            cboFolderType.Enabled = True
        End If
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cboFolderType_SelectedIndexChanged " & Err.Source)
        End Select
        Resume Next
    End Sub
#Region "Folder Management Buttons"
    ''' <summary>
    ''' Opens the address book and, for each user picked, opens that user's mailbox as a delegate
    ''' store unless the session already holds it; a picked distribution list is expanded one level
    ''' into its members, and each member is handled the same way.
    ''' </summary>
    Private Sub cmdAddMailBox_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddMailbox.Click
        On Error GoTo EH
        Dim RDOAddressEntry As Redemption.RDOAddressEntry
        Dim RDORecipient As Redemption.RDORecipient
        Dim RDORecipients As Redemption.RDORecipients
        Dim RDOStore, RDOStore1 As Redemption.RDOStore
        Dim i As Integer
        Dim bStoreExists As Boolean
        Dim strDelegateSMTP As String
        Dim rdoAddressBook As Redemption.RDOAddressBook
        rdoAddressBook = RDO_Session.AddressBook
        If Not (rdoAddressBook Is Nothing) Then
            ' The dialog is shown with the form's window handle as owner; if the user cancels and
            ' nothing comes back, the handler goes straight on to the refresh.
            RDORecipients = rdoAddressBook.ShowAddressBook(, "Add Users", False, True, 1, "Add >", "", "", Me.Handle.ToInt32)
            If Not (RDORecipients Is Nothing) Then
                For Each RDORecipient In RDORecipients
                    ' A recipient whose address entry has no Members collection is treated as a
                    ' single mailbox; the Else branch handles lists.
                    If RDORecipient.AddressEntry.Members Is Nothing Then
                        strDelegateSMTP = ""
                        strDelegateSMTP = RDORecipient.Address
                        RDOStore = RDO_Session.Stores.GetSharedMailbox(strDelegateSMTP)
                        bStoreExists = False
                        ' Redemption store collections are indexed from 1, so the loop runs 1 to
                        ' Count. CompareEntryIDs is used because two entry IDs for the same MAPI
                        ' object need not be byte-identical. For example, picking a list of three
                        ' members where two mailboxes are already open adds only the third store.
                        For i = 1 To RDO_Session.Stores.Count
                            RDOStore1 = RDO_Session.Stores.Item(i)
                            If RDO_Session.CompareEntryIDs(RDOStore.EntryID, RDOStore1.EntryID) = True Then
                                bStoreExists = True
                            End If
                            RDOStore1 = Nothing
                        Next
                        If bStoreExists = False Then
                            RDO_Session.Stores.AddDelegateExchangeMailBoxStore(strDelegateSMTP)
                        End If
                    Else 'this is a distribution list
                        ' Each member address is resolved and checked against the open stores
                        ' exactly as a single recipient is, so members already open are skipped.
                        For Each RDOAddressEntry In RDORecipient.AddressEntry.Members
                            strDelegateSMTP = ""
                            strDelegateSMTP = RDOAddressEntry.Address
                            RDOStore = RDO_Session.Stores.GetSharedMailbox(strDelegateSMTP)
                            bStoreExists = False
                            For i = 1 To RDO_Session.Stores.Count
                                RDOStore1 = RDO_Session.Stores.Item(i)
                                If RDO_Session.CompareEntryIDs(RDOStore.EntryID, RDOStore1.EntryID) = True Then
                                    bStoreExists = True
                                End If
                                RDOStore1 = Nothing
                            Next
                            If bStoreExists = False Then
                                RDO_Session.Stores.AddDelegateExchangeMailBoxStore(strDelegateSMTP)
                            End If
                        Next
                    End If
                    ' Lets the window repaint and handle input between recipients, since adding
                    ' each store can take a while.
                    Application.DoEvents()
                Next
            End If
        End If
        ' The tree is rebuilt even when nothing was added, so the view always reflects the
        ' session's current store list.
        RefreshFolders()
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdAddMailBox_Click " & Err.Source)
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Removes the store behind the selected tree node, whose Tag holds the store entry ID used to
    ''' find it; only stores of the delegate Exchange mailbox kind are removed, so selecting the
    ''' primary store or any other kind does nothing but refresh.
    ''' </summary>
    Private Sub cmdRemoveMailbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveMailbox.Click
        On Error GoTo EH
        Dim belnorelTreeNode As TreeNode
        Dim RDOStore As Redemption.RDOStore
        belnorelTreeNode = trvMain.SelectedNode
        If Not (belnorelTreeNode Is Nothing) Then
            RDOStore = RDO_Session.Stores.GetStoreFromID(belnorelTreeNode.Tag)
            If Not (RDOStore Is Nothing) Then
                If RDOStore.StoreKind = Redemption.TxStoreKind.skDelegateExchangeMailbox Then
                    RDOStore.Remove()
                    Application.DoEvents()
                End If
            End If
        End If
        ' The refresh runs even when nothing was removed, rebuilding the tree from the session's
        ' current stores.
        RefreshFolders()
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdRemoveMailbox_Click " & Err.Source)
        End Select
        Resume Next
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the folder tree in place without changing the mode: it clears the lists, disables
    ''' controls, fills folders, calls ValueChanged(False), then re-enables controls and sets bLoad.
    ''' On failure it exits with bLoad False and controls disabled, so the folder type handler stays
    ''' inert until a later rebuild succeeds.
    ''' </summary>
    Private Sub RefreshFolders()
        On Error GoTo EH
        Dim intRecordCount As Int16
        intRecordCount = RDO_Session.Stores.Count
        bLoad = False
        lvwUserList.Items.Clear()
        lvwUserListRemove.Items.Clear()
        lvwSelectedFolder.Items.Clear()
        EnableControls(False)
        If FillFolders(False) = False Then
            StatusBar1.Items(1).Text = "Error Building Outlook Store Structure"
            Exit Sub
        End If
        ValueChanged(False)
        EnableControls(True)
        bLoad = True
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "RefreshFolders " & Err.Source)
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Turns an access entry's Rights value into a role name for display; only exact matches to a
    ''' predefined role get that role's name, so a value holding a role's bits plus any extra bit
    ''' becomes "Custom". The result is preset to "None" before the match.
    ''' </summary>
    Public Function DispACERules(ByRef DisptmpACE As RDOACE)
        On Error GoTo EH
        DispACERules = "None"
        Select Case DisptmpACE.Rights
            ' Both 0 and ROLE_NONE are shown as "None".
            Case rdoAccessRights.ROLE_NONE, 0
                DispACERules = "None"
            Case rdoAccessRights.ROLE_AUTHOR
                DispACERules = "Author"
            Case rdoAccessRights.ROLE_CONTRIBUTOR
                DispACERules = "Contributor"
            Case rdoAccessRights.ROLE_EDITOR
                DispACERules = "Editor"
            Case rdoAccessRights.ROLE_NONEDITING_AUTHOR
                DispACERules = "Nonediting Author"
            Case rdoAccessRights.ROLE_OWNER
                DispACERules = "Owner"
            Case rdoAccessRights.ROLE_PUBLISH_AUTHOR
                DispACERules = "Publishing Author"
            Case rdoAccessRights.ROLE_PUBLISH_EDITOR
                DispACERules = "Publishing Editor"
            Case rdoAccessRights.ROLE_REVIEWER
                DispACERules = "Reviewer"
            Case Else
                DispACERules = "Custom"
        End Select
        On Error GoTo 0
        Exit Function
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "DispACERules " & Err.Source)
        End Select
        Resume Next
    End Function
    ''' <summary>
    ''' Adds address-book users to FldrAces, skipping any whose entry ID is already there, and shows
    ''' each new one in lvwUserList; bFldrAceEmpty marks the array as not yet allocated, so the
    ''' first entry is created by ReDim at index 0.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        On Error GoTo EH
        Dim intRecordCnt As Short
        Dim bRecordExists As Boolean
        Dim intCount As Integer
        Dim BelnorelItem As ListViewItem
        Dim RDOAddressBook As Redemption.RDOAddressBook
        Dim RDORecipients As Redemption.RDORecipients
        Dim RDORecipient As Redemption.RDORecipient
        ' The wait cursor is reset at the end; because errors resume at the next statement, that
        ' reset is still reached after a logged failure.
        Me.Cursor = Cursors.WaitCursor
        RDOAddressBook = RDO_Session.AddressBook
        If Not (RDOAddressBook Is Nothing) Then
            RDORecipients = RDOAddressBook.ShowAddressBook(, "Add Users", False, True, 1, "Add >", "", "", Me.Handle.ToInt32)
            If Not (RDORecipients Is Nothing) Then
                For Each RDORecipient In RDORecipients
                    bRecordExists = False
                    If bFldrAceEmpty = False Then
                        ' Duplicates are found by exact string equality of entry IDs, scanning
                        ' every slot from 0 to the upper bound for each picked user.
                        For intCount = 0 To FldrAces.GetUpperBound(0)
                            If FldrAces(intCount).EntryId = RDORecipient.EntryID Then
                                bRecordExists = True
                            End If
                        Next intCount
                    End If
                    If bRecordExists = False Then
                        If bFldrAceEmpty = True Then
                            ReDim FldrAces(0)
                            bFldrAceEmpty = False
                        Else
                            ' New entries go one past the current upper bound; with two entries
                            ' (upper bound 1) the next one is stored at index 2. The first entry
                            ' keeps intRecordCnt at its initial 0.
                            intRecordCnt = UBound(FldrAces) + 1
                            ReDim Preserve FldrAces(intRecordCnt)
                            bFldrAceEmpty = False
                        End If
                        FldrAces(intRecordCnt).EntryId = RDORecipient.EntryID
                        ' A new user starts with every right off except folder visibility, with
                        ' Rights 0 and the text "None", matching what DispACERules shows for 0.
                        FldrAces(intRecordCnt).CanCreateItems = False
                        FldrAces(intRecordCnt).CanCreateSubFolders = False
                        FldrAces(intRecordCnt).CanDeleteAll = False
                        FldrAces(intRecordCnt).CanDeleteOwn = False
                        FldrAces(intRecordCnt).CanEditAll = False
                        FldrAces(intRecordCnt).CanEditOwn = False
                        FldrAces(intRecordCnt).CanReadItems = False
                        FldrAces(intRecordCnt).IsFolderContact = False
                        FldrAces(intRecordCnt).IsFolderOwner = False
                        FldrAces(intRecordCnt).IsFolderVisible = True
                        FldrAces(intRecordCnt).UserName = RDORecipient.Name
                        FldrAces(intRecordCnt).Rights = 0
                        FldrAces(intRecordCnt).RightsText = "None"
                        ' The list item's key is the entry ID and its text is the user name, so
                        ' items can be found later by entry ID.
                        BelnorelItem = lvwUserList.Items.Add(FldrAces(intRecordCnt).EntryId, FldrAces(intRecordCnt).UserName, "")
                        If Not (BelnorelItem Is Nothing) Then
                            ' In the two delete modes no rights column is filled; in every other
                            ' mode the rights text goes into sub-item 1, set in place if it exists
                            ' or inserted if not.
                            Select Case m_Btn
                                Case "btnDeleteM", "btnDeleteP"
                                Case Else
                                    If (BelnorelItem.SubItems.Count > 1) Then
                                        BelnorelItem.SubItems(1).Text = FldrAces(intRecordCnt).RightsText
                                    Else
                                        BelnorelItem.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, FldrAces(intRecordCnt).RightsText))
                                    End If
                            End Select
                        End If
                    End If
                Next RDORecipient
            End If
        End If
        ' ValueChanged(True) runs even when nothing was added or the dialog was cancelled.
        ValueChanged(True)
        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdAdd_Click " & Err.Source)
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Works like cmdAdd but for the removal list: picked users go into FldrDeleteAces, tracked by
    ''' bFldrDeleteAceEmpty, and into lvwUserListRemove, with no rights column whatever the mode.
    ''' </summary>
    Private Sub cmdAddRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddRemove.Click
        On Error GoTo EH
        Dim intRecordCnt As Short
        Dim bRecordExists As Boolean
        Dim intCount As Integer
        Dim RDOAddressBook As Redemption.RDOAddressBook
        Dim RDORecipients As Redemption.RDORecipients
        Dim RDORecipient As Redemption.RDORecipient
        Me.Cursor = Cursors.WaitCursor
        RDOAddressBook = RDO_Session.AddressBook
        If Not (RDOAddressBook Is Nothing) Then
            RDORecipients = RDOAddressBook.ShowAddressBook(, "Add Users", False, True, 1, "Add >", "", "", Me.Handle.ToInt32)
            If Not (RDORecipients Is Nothing) Then
                For Each RDORecipient In RDORecipients
                    bRecordExists = False
                    If bFldrDeleteAceEmpty = False Then
                        ' Users already in the removal list, matched by exact entry ID string, are
                        ' skipped so each appears only once.
                        For intCount = 0 To FldrDeleteAces.GetUpperBound(0)
                            If FldrDeleteAces(intCount).EntryId = RDORecipient.EntryID Then
                                bRecordExists = True
                            End If
                        Next intCount
                    End If
                    If bRecordExists = False Then
                        If bFldrDeleteAceEmpty = True Then
                            ReDim FldrDeleteAces(0)
                            bFldrDeleteAceEmpty = False
                        Else
                            ' Grows the array by one and keeps existing entries; the first entry
                            ' instead comes from the ReDim above, at index 0.
                            intRecordCnt = UBound(FldrDeleteAces) + 1
                            ReDim Preserve FldrDeleteAces(intRecordCnt)
                            bFldrDeleteAceEmpty = False
                        End If
                        FldrDeleteAces(intRecordCnt).EntryId = RDORecipient.EntryID
                        FldrDeleteAces(intRecordCnt).CanCreateItems = False
                        FldrDeleteAces(intRecordCnt).CanCreateSubFolders = False
                        FldrDeleteAces(intRecordCnt).CanDeleteAll = False
                        FldrDeleteAces(intRecordCnt).CanDeleteOwn = False
                        FldrDeleteAces(intRecordCnt).CanEditAll = False
                        FldrDeleteAces(intRecordCnt).CanEditOwn = False
                        FldrDeleteAces(intRecordCnt).CanReadItems = False
                        FldrDeleteAces(intRecordCnt).IsFolderContact = False
                        FldrDeleteAces(intRecordCnt).IsFolderOwner = False
                        FldrDeleteAces(intRecordCnt).IsFolderVisible = True
                        FldrDeleteAces(intRecordCnt).UserName = RDORecipient.Name
                        FldrDeleteAces(intRecordCnt).Rights = 0
                        FldrDeleteAces(intRecordCnt).RightsText = "None"
                        ' As in cmdAdd, the entry ID serves as the item key and the user name as
                        ' its text.
                        lvwUserListRemove.Items.Add(FldrDeleteAces(intRecordCnt).EntryId, FldrDeleteAces(intRecordCnt).UserName, "")
                    End If
                Next RDORecipient
            End If
        End If
        ' Marks the form's values as changed after the dialog closes, whether or not any user was
        ' added.
        ValueChanged(True)
        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
EH:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdAddRemove_Click " & Err.Source)
        End Select
        Resume Next
    End Sub
End Class
