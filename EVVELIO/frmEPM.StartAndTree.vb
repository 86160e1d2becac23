' Sets up the main form: the operation and folder-type combo boxes, the button bar groups, the
' help file path and three flags, then starts a one-shot timer that runs the licence check and
' loads the stored mailbox and server. The tree view handlers choose a context menu from the
' current button mode in m_Btn and keep the selected node in step with right clicks. Menu commands
' load folders through RDO_Session and FillFolder before checking, expanding or collapsing nodes.
' Selecting a user in lvwUserList loads that user through FillUserProps. Every procedure logs
' errors through LogError and resumes at the next statement, so a failing step is skipped rather
' than ending the procedure.
Option Strict Off
Option Explicit On
Imports Redemption

Partial Friend Class frmEPM
	Inherits System.Windows.Forms.Form
	
	'**********************************************************************
	' Form Name: frmEPM
	' Description: Main form
	'**********************************************************************
    Private Sub frmEPM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        ' With Resume Next in the handler below, an error in any one Add or assignment is logged
        ' and the rest of the setup still runs.
        On Error GoTo ErrorHandler

        ' The default item is kept in a variable so the same instance can be selected below.
        ' SelectedItem matches by object reference, and ids 0 to 3 identify the four operations.
        Dim DefaultOperation As New ComboType(0, "Update listed users and add missing users", "")
        Dim ButtonGroup As CalviDex.JSButtonGroup

        cboOperation.Items.Add(DefaultOperation)
        cboOperation.Items.Add(New ComboType(1, "Add missing users only", ""))
        cboOperation.Items.Add(New ComboType(2, "Modify listed users only", ""))
        cboOperation.Items.Add(New ComboType(3, "Overwrite all permissions", ""))
        cboOperation.SelectedItem = DefaultOperation

        ' Id 0 stands for all folders. Each other entry uses the rdoDefaultFolders value of its
        ' folder as its id, and index 0 makes "All Folders" the starting choice.
        cboFolderType.Items.Add(New ComboType(0, "All Folders", ""))
        cboFolderType.Items.Add(New ComboType(rdoDefaultFolders.olFolderInbox, "Inbox", ""))
        cboFolderType.Items.Add(New ComboType(rdoDefaultFolders.olFolderCalendar, "Calendar", ""))
        cboFolderType.Items.Add(New ComboType(rdoDefaultFolders.olFolderContacts, "Contacts", ""))
        cboFolderType.Items.Add(New ComboType(rdoDefaultFolders.olFolderTasks, "Tasks", ""))
        cboFolderType.SelectedIndex = 0

        ' Group and item keys are the strings that trvMain_MouseDown and trvMain_AfterSelect
        ' compare m_Btn against, so a renamed key needs the same change in those Select Case
        ' lists.
        ButtonGroup = ButtonBar1.ButtonGroups.Add(1, "grpWelcome", "Welcome")
        ButtonGroup.GroupItems.Add(1, "btnWelcome", "Welcome")
        ButtonGroup = ButtonBar1.ButtonGroups.Add(2, "grpMailbox", "Mailboxes")
        ButtonGroup.GroupItems.Add(1, "btnSingleFolderM", "Single Folder")
        ButtonGroup.GroupItems.Add(2, "btnMultipleFoldersM", "Multiple Folders")
        ButtonGroup.GroupItems.Add(3, "btnDeleteM", "Delete Permissions")
        ButtonGroup.GroupItems.Add(4, "btnReportsM", "Reports")
        ButtonGroup = ButtonBar1.ButtonGroups.Add(3, "grpPublic", "Public Folders")
        ButtonGroup.GroupItems.Add(1, "btnSingleFolderP", "Single Folder")
        ButtonGroup.GroupItems.Add(2, "btnMultipleFoldersP", "Multiple Folders")
        ButtonGroup.GroupItems.Add(3, "btnDeleteP", "Delete Permissions")
        ButtonGroup.GroupItems.Add(4, "btnSystemFoldersP", "System Folders")
        ButtonGroup.GroupItems.Add(5, "btnReportsP", "Reports")

        ' The help page is looked for beside the executable, in the application's own directory.
        sChmFile = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "EPM.htm")
        bFldrAceEmpty = True
        bFldrDeleteAceEmpty = True
        bFldrReportAceEmpty = True
        ' Raising Panel2 above the panels sharing its area makes it the one visible at start-up.
        Panel2.BringToFront()
        ' The licence check and the registry values run on the first tick.
        tmrFormLoad.Enabled = True

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "frmEPM_Load " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Runs once after load and decides whether the button bar is usable, then fills the mailbox
    ''' and server text boxes from the registry.
    ''' </summary>
    Private Sub tmrFormLoad_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrFormLoad.Tick


        On Error GoTo ErrorHandler


        ' The timer is switched off first so this body runs only on the first tick; left on, the
        ' licence check and registry reads would repeat at every interval.
        tmrFormLoad.Enabled = False

        ' When iExLoadType is eActivated, CheckLicense is not called and the activated state is
        ' set directly.
        If iExLoadType = eLoadType.eActivated Then
            ButtonBar1.Enabled = True
            bActive = True
            lblDescription.Text = "License Information" & vbCrLf & "ACTIVATED"
        Else
            ' On a False result the button bar stays disabled and the method ends before the
            ' registry values are read, so the text boxes keep their designer values.
            If CheckLicense() = False Then
                ButtonBar1.Enabled = False
                Exit Sub
            End If
            ButtonBar1.Enabled = True
        End If

        ' Registry.GetValue returns the default "" when the value name is missing and Nothing when
        ' the key itself is missing; either way the text box below shows empty.
        sMailbox = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "Mailbox", "")
        sServer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "Server", "")
        txtMailbox.Text = sMailbox
        txtServer.Text = sServer
        trvMain.Refresh()
        StatusBar1.Items.Item(1).Text = ""

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "tmrFormLoad_Timer " & Err.Source)
                Resume Next
        End Select
    End Sub

    Private Sub cmdMailBoxSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMailBoxSave.Click

        On Error GoTo ErrorHandler

        'save the mailbox and server to the registry
        sMailbox = txtMailbox.Text
        sServer = txtServer.Text
        ' The globals are assigned before these writes, so if writing under HKEY_LOCAL_MACHINE
        ' fails, the error is logged and the in-memory values still hold the new text.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "Mailbox", txtMailbox.Text)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "Server", txtServer.Text)

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdMailBoxSave_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Sets one enabled state on the editing, remove-list and report controls together, so any new
    ''' control on those panels must be added here to follow the same state.
    ''' </summary>
    Private Sub EnableControls(Optional ByRef bEnable As Boolean = True)

        On Error GoTo ErrorHandler

        lvwUserList.Enabled = bEnable
        cmdAdd.Enabled = bEnable
        cmdRemove.Enabled = bEnable
        frPermissions.Enabled = bEnable
        lblRoles.Enabled = bEnable
        cmbRole.Enabled = bEnable
        chkCreateItems.Enabled = bEnable
        chkReadItems.Enabled = bEnable
        chkCreateSubFolders.Enabled = bEnable
        chkFolderOwner.Enabled = bEnable
        chkFolderContact.Enabled = bEnable
        chkFolderVisible.Enabled = bEnable
        frEdit.Enabled = bEnable
        rdbEditNone.Enabled = bEnable
        rdbEditOwn.Enabled = bEnable
        rdbEditAll.Enabled = bEnable
        frDelete.Enabled = bEnable
        rdbDeleteNone.Enabled = bEnable
        rdbDeleteOwn.Enabled = bEnable
        rdbDeleteAll.Enabled = bEnable
        cmdApply.Enabled = bEnable
        cmdReportSelected.Enabled = bEnable
        ' chkAllUsers is set to True whatever bEnable is, so it stays usable when everything else
        ' is disabled.
        chkAllUsers.Enabled = True
        cmdReportAll.Enabled = bEnable
        grbReports.Enabled = bEnable
        lblAction.Enabled = bEnable
        grbPermissions.Enabled = bEnable
        cmdAddMailbox.Enabled = bEnable
        cmdRemoveMailbox.Enabled = bEnable
        cboOperation.Enabled = bEnable
        lblFolderType.Enabled = bEnable
        cboFolderType.Enabled = bEnable

        grbRemoveList.Enabled = bEnable
        lblRemoveList.Enabled = bEnable
        lvwUserListRemove.Enabled = bEnable
        lvwSelectedFolder.Enabled = bEnable
        lblSelectedFolder.Enabled = bEnable
        cmdAddRemove.Enabled = bEnable
        cmdRemoveRemove.Enabled = bEnable

        cmdAddReport.Enabled = bEnable
        cmdRemoveReport.Enabled = bEnable
        lvwUserListReport.Enabled = bEnable

        ' cmdProperties is disabled on every call, including when bEnable is True.
        cmdProperties.Enabled = False

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "EnableControls " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Reads the registered user and key code from the program's registry key, decrypts the key
    ''' code with the user name as key and maps the result to an edition. The edition sets bMailBox
    ''' and bPublicFolder, the window title and the licence text.
    ''' </summary>
    Private Function CheckLicense() As Boolean


        On Error GoTo ErrorHandler

        Dim EncryptDecrypt As New cEncryptDecrypt
        Dim sKeyCode, vUser, sDecryptedKey As String

        ' The result and bActive are reset first, so bActive ends True only when one of the three
        ' edition cases below matches.
        CheckLicense = False
        bActive = False

        ' Get registry value.
        vUser = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "User", "")
        sKeyCode = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "KeyCode", "")

        ' Decrypt the key code with the registered user as key.
        sDecryptedKey = EncryptDecrypt.DecryptString128Bit(sKeyCode, vUser)
        ' The decrypted text must equal one of three literal strings exactly. They give mailbox
        ' only (bMailBox), public folders only (bPublicFolder) or both flags set.
        Select Case sDecryptedKey
            Case "EPM45840MBOX"
                bMailBox = True
                bPublicFolder = False
                bActive = True
                Me.Text = "Exchange Permission Manager - Mailbox Edition"
                ' The user shown is read from the registry again rather than taken from vUser, so
                ' it is the stored value at this moment.
                lblDescription.Text = "LICENSE INFORMATION" & vbCrLf & vbCrLf & "MAILBOX EDITION" & vbCrLf & "ACTIVATED" & vbCrLf & "USER: " & _
                            My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "User", "")

            Case "EPM45840PFLDR"
                bMailBox = False
                bPublicFolder = True
                bActive = True
                Me.Text = "Exchange Permission Manager - Public Folder Edition"
                lblDescription.Text = "LICENSE INFORMATION" & vbCrLf & vbCrLf & "PUBLIC FOLDER EDITION" & vbCrLf & "ACTIVATED" & vbCrLf & "USER: " & _
                             My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "User", "")

            Case "EPM45840MAX"
                bMailBox = True
                bPublicFolder = True
                bActive = True
                Me.Text = "Exchange Permission Manager - Enterprise Edition"
                lblDescription.Text = "LICENSE INFORMATION" & vbCrLf & vbCrLf & "ENTERPRISE EDITION" & vbCrLf & "ACTIVATED" & vbCrLf & "USER: " & _
                             My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "User", "")

            ' Trial mode changes only the title. bActive stays False from the reset above, and
            ' bMailBox and bPublicFolder keep whatever values they already had.
            Case Else
                Me.Text = "Exchange Permission Manager (TRIAL MODE)"

        End Select

        ' Reached after any branch of the Select, trial mode included. Because the handler resumes
        ' at the next statement, it is also reached after an error.
        CheckLicense = True

        On Error GoTo 0
        Exit Function

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "CheckLicense " & Err.Source)
                Resume Next
        End Select
    End Function

    ''' <summary>
    ''' Assigns trvMain.ContextMenu on the mouse-down of a right click, before the menu is shown, so
    ''' the menu matches both the mode and whether a node lies under the pointer.
    ''' </summary>
    Private Sub trvMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvMain.MouseDown

        On Error GoTo ErrorHandler

        Dim ht As System.Windows.Forms.TreeViewHitTestInfo

        ' HitTest gives the node at the click point; ht.Node is Nothing when the click falls on
        ' empty space.
        ht = trvMain.HitTest(e.X, e.Y)
        '------------------------------------------------
        'right mouse button
        '------------------------------------------------
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Mono raises NodeMouseClick only after the menu ran, so the clicked node is selected here.
            If Not ht.Node Is Nothing Then trvMain.SelectedNode = ht.Node
            ' In Welcome mode, and for any m_Btn value not listed, ContextMenu is left as it was.
            Select Case m_Btn
                Case "btnWelcome"
                ' Single-folder modes offer mnuNodeClickSingle on a node and no menu on empty
                ' space.
                Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
                    If ht.Node Is Nothing = False Then
                        trvMain.ContextMenu = Me.mnuNodeClickSingle
                    Else
                        trvMain.ContextMenu = Nothing
                    End If
                ' Multi-folder, delete and report modes use mnuNodeClick on a node and fall back
                ' to the tree-wide mnuTreeview on empty space.
                Case "btnMultipleFoldersM", "btnMultipleFoldersP", _
                    "btnDeleteM", "btnDeleteP", _
                    "btnReportsM", "btnReportsP"
                    If ht.Node Is Nothing = False Then
                        trvMain.ContextMenu = Me.mnuNodeClick
                    Else
                        trvMain.ContextMenu = Me.mnuTreeview
                    End If
            End Select
        End If

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "trvMain_MouseDown " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Only the single-folder and system-folder modes act on a new selection, reloading the users
    ''' of the selected folder. The other cases are empty, so selection alone changes nothing there.
    ''' </summary>
    Private Sub trvMain_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvMain.AfterSelect

        On Error GoTo ErrorHandler

        Select Case m_Btn
            Case "btnWelcome"
            Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
                FillUsers()
            Case "btnMultipleFoldersM", "btnMultipleFoldersP"
            Case "btnDeleteM", "btnDeleteP"
            Case "btnReportsM", "btnReportsP"
        End Select

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "trvMain_AfterSelect " & Err.Source)
                Resume Next
        End Select
    End Sub

    Private Sub trvMain_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvMain.NodeMouseClick

        On Error GoTo ErrorHandler

        ' Right clicks do not move the selection by themselves. Setting it here (and in
        ' trvMain_MouseDown, for Mono) makes the context menu handlers act on the clicked node. It
        ' also raises AfterSelect, which reloads users in single-folder modes.
        trvMain.SelectedNode = e.Node

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "trvMain_NodeMouseClick " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the users of the selected folder on request, the same call AfterSelect makes in
    ''' single-folder modes.
    ''' </summary>
    Public Sub mnuGetFldrRights_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGetFldrRights.Click

        On Error GoTo ErrorHandler

        FillUsers()

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuGetFldrRights_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Checks the selected node and, depending on folder lookups, its descendants;
    ''' Check_AllChildren loads missing levels on the way down.
    ''' </summary>
    Public Sub mnuCheckAllChildren_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheckAllChildren.Click

        On Error GoTo ErrorHandler

        With trvMain
            Check_AllChildren(.SelectedNode, True)
        End With

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuCheckAllChildren_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    Public Sub mnuUncheckAllChildren_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUncheckAllChildren.Click

        On Error GoTo ErrorHandler

        With trvMain
            Check_AllChildren(.SelectedNode, bCheck:=False)
        End With

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuUncheckAllChildren_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Depth-first. For each child, the folder is looked up from the node's Name (entry ID) and Tag
    ''' (store ID), then FillFolder loads it into the child node before the recursion descends into
    ''' the newly added nodes.
    ''' </summary>
    Private Sub Check_AllChildren(ByRef nodeParent As TreeNode, ByRef bCheck As Boolean)
        Dim objChildNode As TreeNode
        Dim objFolder As Redemption.RDOFolder

        On Error GoTo ErrorHandler

        If Not nodeParent Is Nothing Then
            For Each objChildNode In nodeParent.Nodes

                'check node
                objFolder = RDO_Session.GetFolderFromID(objChildNode.Name, CStr(objChildNode.Tag))

                ' A child whose lookup gives Nothing is neither filled, descended into nor
                ' checked, so it keeps its current Checked state.
                If Not objFolder Is Nothing Then
                    Call FillFolder(objChildNode, objFolder, True)
                    Check_AllChildren(objChildNode, bCheck)
                End If
            Next
        End If

        ' The parent is set only after all its children, and each recursive call sets its own node
        ' the same way. A Nothing nodeParent raises an error here that the handler logs.
        nodeParent.Checked = bCheck

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "Check_AllChildren " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' This handler and the "Single" one below do the same thing; they are wired to separate menu
    ''' items, presumably one on mnuNodeClick and one on mnuNodeClickSingle.
    ''' </summary>
    Public Sub mnuExpandAllChildren_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExpandAllChildren.Click

        On Error GoTo ErrorHandler

        Call Expand_AllChildren(True)

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuExpandAllChildren_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    Public Sub mnuExpandAllChildrenSingle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExpandAllChildrenSingle.Click

        On Error GoTo ErrorHandler

        Call Expand_AllChildren(True)

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuExpandAllChildrenSingle_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    Public Sub mnuCollapseAllChildren_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCollapseAllChildren.Click

        On Error GoTo ErrorHandler

        Call Expand_AllChildren(False)

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuCollapseAllChildren_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    Public Sub mnuCollapseAllChildrenSingle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCollapseAllChildrenSingle.Click

        On Error GoTo ErrorHandler

        Call Expand_AllChildren(False)

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuCollapseAllChildrenSingle_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Works only on the selected node; with nothing selected it does nothing.
    ''' </summary>
    Private Sub Expand_AllChildren(ByRef bExpand As Boolean)
        Dim nodeCurrent As TreeNode
        Dim objFolder As Redemption.RDOFolder

        On Error GoTo ErrorHandler


        nodeCurrent = trvMain.SelectedNode

        If Not nodeCurrent Is Nothing Then
            ' Name and Tag carry the folder's entry ID and store ID, as in Check_AllChildren.
            objFolder = RDO_Session.GetFolderFromID(nodeCurrent.Name, CStr(nodeCurrent.Tag))
            If Not objFolder Is Nothing Then
                ' The node is filled before both expanding and collapsing, so collapsing also
                ' loads the folder's contents.
                Call FillFolder(nodeCurrent, objFolder, True)
            End If
            ' ExpandAll opens every node already present below, and Collapse(False) closes the
            ' node together with its descendants.
            If bExpand Then
                nodeCurrent.ExpandAll()
            Else
                nodeCurrent.Collapse(False)
            End If
        End If

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "Expand_AllChildren " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Unlike Check_AllChildren, this does no folder lookups or FillFolder calls; it only clears
    ''' the Checked state of nodes already in the tree.
    ''' </summary>
    Public Sub mnuClearChecked_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClearChecked.Click
        Dim objChildNode As TreeNode


        On Error GoTo ErrorHandler

        ' trvMain.Nodes holds only the root nodes, so each node's children are queued behind it
        ' and every loaded node is unchecked.
        Dim colNodes As New Queue(Of TreeNode)(trvMain.Nodes.Cast(Of TreeNode)())
        ' Breadth-first with an explicit queue, so a deep folder tree does not deepen the call
        ' stack. Example: roots A and B, with A holding A1 → order A, B, A1.
        Do While colNodes.Count > 0
            objChildNode = colNodes.Dequeue()
            objChildNode.Checked = False
            For Each objNode As TreeNode In objChildNode.Nodes
                colNodes.Enqueue(objNode)
            Next
        Loop

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "mnuClearChecked_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the property panel in step with the list by loading the newly selected user.
    ''' </summary>
    Private Sub lvwUserList_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvwUserList.ItemSelectionChanged


        On Error GoTo ErrorHandler

        Dim bApplyStatus As Boolean
        ' bApply is captured before FillUserProps runs, so the ValueChanged decision below uses
        ' its value from before the load. bListItemClick is set True here and is not reset in this
        ' method.
        bApplyStatus = bApply
        bListItemClick = True
        If Not e.Item Is Nothing And e.IsSelected Then
            ' ItemSelectionChanged also fires for the item losing selection, after the focus has
            ' moved to the new one. Only the item that becomes selected is loaded and written back.
            FillUserProps(e.Item.Name, e.Item.Text)
        End If
        ' Example: with bApply False, clicking B while A is selected fires for A (deselected;
        ' nothing loads), then for B (FillUserProps for B, then ValueChanged(False)). With bApply
        ' True only the load happens.
        If bApplyStatus = False And e.IsSelected Then
            ValueChanged(False)
        End If

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "lvwUserList_ItemSelectionChanged " & Err.Source)
                Resume Next
        End Select
    End Sub

End Class
