' Fills the tree view with Exchange folders from the Redemption session and writes a folder
' permissions report from the nodes it shows. FillFolders and FillSystemFolders clear the tree and
' add one top-level node per matching store, chosen by the store kind that m_Btn selects.
' FillFolder adds a folder's children under a node, and trvMain_AfterExpand calls it again when a
' node is opened. Each folder node keeps its folder EntryID as its Name and its StoreID as its
' Tag, which is how a node is turned back into a folder later. Generate_Report passes the
' top-level nodes to PrintReport once per chosen user. Every routine logs errors through LogError
' and resumes at the next statement.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Friend Class frmEPM
	Inherits System.Windows.Forms.Form
	'-------------------------------------------------------------------------------
	'-------------------------------------------------------------------------------

	Private Function FillFolders(Optional ByRef bFullTree As Boolean = False) As Boolean
		' Builds the top-level nodes for the view named by m_Btn, either lazily one level deep or,
		' with bFullTree, the whole subtree at once.
		On Error GoTo ErrorHandler
		FillFolders = False
		
		Dim ASFParentFolder As Redemption.RDOFolder
		Dim asStore As Redemption.RDOStore
		
		Dim asFolder As Redemption.RDOFolder
		Dim nodX As System.Windows.Forms.TreeNode
		Dim iDefaultFolderType As Short
		Dim mo As ComboType
		
		trvMain.Nodes.Clear()
		trvMain.ShowRootLines = True
		trvMain.ImageList = imgFolderIcons
		
		'If we are doing permissions, we can't do check boxes
		Select Case m_Btn
			' The welcome view leaves CheckBoxes as it was and matches neither store branch below,
			' so the tree stays empty.
			Case "btnWelcome":
			Case "btnSingleFolderM", "btnSingleFolderP", "btnSystemFoldersP"
				trvMain.CheckBoxes = False
			Case "btnMultipleFoldersM", "btnMultipleFoldersP", "btnDeleteM", "btnDeleteP", "btnReportsM", "btnReportsP"
				trvMain.CheckBoxes = True
		End Select
		
		'For each valid store, add it to the treeview
		For	Each asStore In RDO_Session.Stores
			' Image 12 is the same index that GetMailFolderType returns for ordinary mail folders.
			iDefaultFolderType = 12
			Select Case m_Btn
				Case "btnSingleFolderM", "btnMultipleFoldersM", "btnDeleteM", "btnReportsM"
					' Mailbox buttons (suffix M) list only primary and delegate mailbox
					' stores; public buttons (suffix P) list only the public folder store.
					If (asStore.StoreKind = Redemption.TxStoreKind.skDelegateExchangeMailbox) Or (asStore.StoreKind = Redemption.TxStoreKind.skPrimaryExchangeMailbox) Then
						' ItemKey 0 asks for the whole mailbox tree, while any other value is
						' passed to GetDefaultFolder as a default-folder kind and gives one node
						' per store.
						mo = cboFolderType.SelectedItem
						Select Case mo.ItemKey
							Case 0 'All Folders
								'Add mailbox to treeview
								nodX = trvMain.Nodes.Add(asStore.RootFolder.EntryID, asStore.Name, iDefaultFolderType, iDefaultFolderType)
								If nodX Is Nothing = False Then
									nodX.Tag = asStore.RootFolder.StoreID
									nodX.EnsureVisible()
									' The placeholder child gives the node an expand glyph, and
									' FillFolder only fills a node whose first child is this
									' placeholder, removing it as it goes.
									Call trvMain.Nodes.Find(nodX.Name, True)(0).Nodes.Add("", "@DUMMY@", 1, 2)
									ASFParentFolder = Nothing
									For Each asFolder In asStore.RootFolder.Folders
										' The node's key is the root folder, but its children come
										' from this subfolder, so the mailbox node shows the
										' folders under Top of Information Store.
										If asFolder.Name = "Top of Information Store" Then
											ASFParentFolder = asFolder
											Exit For
										End If
									Next asFolder
									If ASFParentFolder Is Nothing = False Then
										If bFullTree = True Then
											Call FillFolder(nodX, ASFParentFolder, True)
										Else
											Call FillFolder(nodX, ASFParentFolder, False)
										End If
									End If
								End If
							Case Else: ' A specific folder
								' Cleared first, so a store without this folder adds no node rather than the
								' previous store's folder under this store's name.
								asFolder = Nothing
								asFolder = asStore.GetDefaultFolder(mo.ItemKey)
								'Add default folder to treeview
								nodX = trvMain.Nodes.Add(asFolder.EntryID, asStore.Name & " - " & asFolder.Name, iDefaultFolderType, iDefaultFolderType)
								'If it worked then....
								If nodX Is Nothing = False Then
									nodX.Tag = asFolder.StoreID
									nodX.EnsureVisible()
								End If
						End Select
					End If
				Case "btnSingleFolderP", "btnMultipleFoldersP", "btnDeleteP", "btnReportsP", "btnSystemFoldersP"
					' The public folder node works like the mailbox node, but its children come
					' from IPM_SUBTREE.
					If asStore.StoreKind = Redemption.TxStoreKind.skPublicFolders Then
						'Add mailbox to treeview
						nodX = trvMain.Nodes.Add(asStore.RootFolder.EntryID, asStore.Name, iDefaultFolderType, iDefaultFolderType)
						If nodX Is Nothing = False Then
							nodX.Tag = asStore.RootFolder.StoreID
							nodX.EnsureVisible()
							Call trvMain.Nodes.Find(nodX.Name, True)(0).Nodes.Add("", "@DUMMY@", 1, 2)
							ASFParentFolder = Nothing
							For Each asFolder In asStore.RootFolder.Folders
								If asFolder.Name = "IPM_SUBTREE" Then
									ASFParentFolder = asFolder
									Exit For
								End If
							Next asFolder
							If ASFParentFolder Is Nothing = False Then
								If bFullTree = True Then
									Call FillFolder(nodX, ASFParentFolder, True)
								Else
									Call FillFolder(nodX, ASFParentFolder, False)
								End If
							End If
						End If
					End If
			End Select
		Next asStore
		
		'Select the first node
		nodX = trvMain.Nodes.Item(0)
		If nodX Is Nothing = False Then
			trvMain.SelectedNode = nodX
		End If
		
		' The handler resumes after logging, so this line is reached even when errors were logged
		' earlier.
		FillFolders = True
		
		On Error GoTo 0
		Exit Function
ErrorHandler: 
		' Errors with this number are logged with the note "Unable to open folder", and every
		' other error gets a generic entry; both continue at the next statement.
		Select Case Err.Number
			Case -2147221233
				Call LogError(Err.Number, Err.Description, "TreeStructctrl", "FillFolders(Optional bAccount As Boolean) As Boolean" & vbCrLf & "Unable to open folder")
				Resume Next
			Case Else
				Call LogError(Err.Number, Err.Description, "frmEPM", "FillFolders " & Err.Source)
				Resume Next
		End Select
	End Function

    ''' <summary>
    ''' Shows the NON_IPM_SUBTREE folder of the public store as a single node titled "System
    ''' Folders", without check boxes.
    ''' </summary>
    Private Function FillSystemFolders() As Boolean
        On Error GoTo ErrorHandler
        FillSystemFolders = False
        Dim iDefaultFolderType As Short
        Dim nodX As TreeNode
        Dim asStore As Redemption.RDOStore
        Dim asFolder As Redemption.RDOFolder
        Dim ASFParentFolder As Redemption.RDOFolder = Nothing

        trvMain.Nodes.Clear()
        trvMain.ShowRootLines = True
        trvMain.ImageList = imgFolderIcons
        trvMain.CheckBoxes = False

        'For each valid store, add it to the treeview
        For Each asStore In RDO_Session.Stores
            ' The outer loop keeps running after a match, so with more than one public store the
            ' last one found wins.
            If asStore.StoreKind = Redemption.TxStoreKind.skPublicFolders Then
                'Add mailbox to treeview
                For Each asFolder In asStore.RootFolder.Folders
                    If asFolder.Name = "NON_IPM_SUBTREE" Then
                        ASFParentFolder = asFolder
                        Exit For
                    End If
                Next
            End If
        Next asStore

        If ASFParentFolder Is Nothing = False Then
            iDefaultFolderType = 12
            ' Unlike FillFolders, the node is keyed by the subtree folder itself, so expanding it
            ' later reopens that same folder.
            nodX = trvMain.Nodes.Add(ASFParentFolder.EntryID, "System Folders", iDefaultFolderType, iDefaultFolderType)
            If nodX Is Nothing = False Then
                nodX.Tag = ASFParentFolder.StoreID
                nodX.EnsureVisible()
                Call trvMain.Nodes.Find(nodX.Name, True)(0).Nodes.Add("", "@DUMMY@", 1, 2)
                ' bRecurse is left at False, so only the first level is loaded now and deeper
                ' levels load on expand.
                Call FillFolder(nodX, ASFParentFolder)
            End If
        End If

        'Select the first node
        nodX = trvMain.Nodes.Item(0)
        If nodX Is Nothing = False Then
            trvMain.SelectedNode = nodX
        End If

        FillSystemFolders = True

        On Error GoTo 0
        Exit Function

ErrorHandler:
        Select Case Err.Number
            Case -2147221233
                Call LogError(Err.Number, Err.Description, "frmMain", "FillSystemFolders(Optional bAccount As Boolean) As Boolean" & vbCrLf & "Unable to open folder")
                Resume Next
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "FillSystemFolders " & Err.Source)
                Resume Next
        End Select
    End Function

    ''' <summary>
    ''' Replaces the placeholder under ParentNode with one node per subfolder of rdoParentFolder,
    ''' and gives each child that has its own subfolders a fresh placeholder. With bRecurse it
    ''' descends into those children at once.
    ''' </summary>
    Sub FillFolder(ByRef ParentNode As System.Windows.Forms.TreeNode, ByRef rdoParentFolder As Redemption.RDOFolder, Optional ByRef bRecurse As Boolean = False)
        On Error GoTo ErrorHandler

        Dim bHasSubfolders As Boolean = False
        Dim node As TreeNode
        Dim iImageType As Short
        ' This is the folder's has-subfolders flag, so a folder without children is never opened
        ' for listing.
        bHasSubfolders = rdoParentFolder.Fields(CdoPR_SUBFOLDERS)
        If bHasSubfolders = True Then
            ' Once the placeholder is gone, the first child is a real folder, so expanding the
            ' same node again adds nothing twice.
            If ParentNode.FirstNode.Text = "@DUMMY@" Then
                'Remove the dummy node
                ParentNode.FirstNode.Remove()
                'Add the folders
                Dim objMailFolder As Redemption.RDOFolder
                For Each objMailFolder In rdoParentFolder.Folders
                    iImageType = GetMailFolderType(objMailFolder)
                    ' The parent is found again by its EntryID key across the whole tree, and the
                    ' first match is used.
                    node = trvMain.Nodes.Find(ParentNode.Name, True)(0).Nodes.Add(objMailFolder.EntryID, objMailFolder.Name, iImageType, iImageType)
                    If node Is Nothing = False Then
                        node.Tag = objMailFolder.StoreID
                        ' It is reset first so that, if reading the child's flag fails and the
                        ' handler skips the assignment, the parent's True is not carried over.
                        bHasSubfolders = False
                        bHasSubfolders = objMailFolder.Fields(CdoPR_SUBFOLDERS)
                        If bHasSubfolders = True Then
                            Call trvMain.Nodes.Find(node.Name, True)(0).Nodes.Add("", "@DUMMY@", 1, 2)
                            If bRecurse = True Then
                                Call FillFolder(node, objMailFolder, True)
                            End If
                        End If
                    End If
                Next objMailFolder
            End If
        End If
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "FillFolder " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every expand, but only the first expand of a node that still holds the placeholder
    ''' loads anything.
    ''' </summary>
    Private Sub trvMain_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvMain.AfterExpand
        Dim nodParent As TreeNode
        Dim rdoFolder As Redemption.RDOFolder

        nodParent = e.Node

        On Error GoTo ErrorHandler

        ' Name and Tag were set to the folder's EntryID and StoreID when the node was created,
        ' which is enough to reopen the folder.
        rdoFolder = RDO_Session.GetFolderFromID(nodParent.Name, CStr(nodParent.Tag))

        If rdoFolder Is Nothing = False Then
            Call FillFolder(nodParent, rdoFolder)
        End If

        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "trvMain_AfterExpand " & Err.Source)
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Returns an image index for the tree's image list, chosen from the folder's container class.
    ''' </summary>
    Private Function GetMailFolderType(ByRef objMailFolder As Redemption.RDOFolder) As Short
        On Error GoTo ErrorHandler
        GetMailFolderType = 12 'Default Outlook.MailFolder type
        If objMailFolder Is Nothing = False Then
            Dim sClass As String
            Err.Clear()
            sClass = ""
            sClass = objMailFolder.Fields(CdoPR_CONTAINER_CLASS)
            ' For example, a folder of class IPF.Task gets 10 and one of class IPF.Contact gets 2.
            If Err.Number = 0 And sClass <> "" Then
                Select Case sClass
                    Case "IPF.Note"
                        GetMailFolderType = 12
                    Case "IPF.Appointment"
                        GetMailFolderType = 1
                    Case "IPF.Contact"
                        GetMailFolderType = 2
                    Case "IPF.Journal"
                        GetMailFolderType = 6
                    Case "IPF.StickyNote"
                        GetMailFolderType = 7
                    Case "IPF.Task"
                        GetMailFolderType = 10
                    Case Else
                        ' Any other non-empty container class gets image 11; an empty class gets
                        ' 12 unless the folder is "Inbox" in a mailbox store, which gets 5.
                        GetMailFolderType = 11
                End Select
            ElseIf objMailFolder.Store.StoreKind = Redemption.TxStoreKind.skPrimaryExchangeMailbox Or objMailFolder.Store.StoreKind = Redemption.TxStoreKind.skDelegateExchangeMailbox Then
                Select Case objMailFolder.Name
                    Case "Inbox"
                        GetMailFolderType = 5
                End Select
            End If
        End If
        On Error GoTo 0
        Exit Function
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "GetMailFolderType " & Err.Source)
                Resume Next
        End Select
    End Function

    ''' <summary>
    ''' Asks for an output file and then writes a report for each top-level node through
    ''' PrintReport. It covers every user when chkAllUsers is checked, or each listed user
    ''' otherwise.
    ''' </summary>
    Private Sub Generate_Report(Optional ByRef iSelection As Short = 0)
        'iSelection = 0 - All users
        '         <> 0 - One user
        On Error GoTo ErrorHandler

        Dim dlgSave As New SaveFileDialog()
        dlgSave.AddExtension = True
        dlgSave.DefaultExt = "TXT"
        Select Case m_Btn
            Case "btnReportsM" : dlgSave.FileName = "MailboxFolderPermissions.TXT"
            Case "btnReportsP" : dlgSave.FileName = "PublicFolderPermissions.TXT"
        End Select
        dlgSave.InitialDirectory = My.Application.Info.DirectoryPath
        dlgSave.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' Index 2 preselects the "All files" filter.
        dlgSave.FilterIndex = 2
        dlgSave.RestoreDirectory = True
        dlgSave.Title = "Save Folder Permissions File"
        dlgSave.CheckFileExists = False
        dlgSave.OverwritePrompt = True
        ' The normal cursor is shown while the dialog is open, and the wait cursor while the
        ' report is written.
        Me.Cursor = Cursors.Default
        Dim sFile As String = ""
        If dlgSave.ShowDialog() = DialogResult.OK Then
            sFile = dlgSave.FileName
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Cancelling the dialog leaves sFile empty, so nothing is written or opened.
        If sFile <> "" Then
            ' Any existing file is removed before the PrintReport calls write to sFile.
            If My.Computer.FileSystem.FileExists(sFile) = True Then
                Call My.Computer.FileSystem.DeleteFile(sFile)
            End If
            Dim nodParent As TreeNode
            Dim sUser As String
            ' With all users checked, each node is reported once with an empty user name and empty
            ' display text.
            If chkAllUsers.Checked = True Then
                sUser = ""
                For Each nodParent In trvMain.Nodes
                    If iSelection = 0 Then
                        Call PrintReport(nodParent, sFile, True, sUser, "")
                    Else
                        Call PrintReport(nodParent, sFile, False, sUser, "")
                    End If
                Next nodParent
            Else
                Dim LI As ListViewItem
                ' Calls run user by user: with 3 listed users and 2 top-level nodes, PrintReport
                ' is called 6 times, with both nodes done for the first user before the second
                ' user starts.
                For Each LI In lvwUserListReport.Items
                    sUser = LI.Name
                    For Each nodParent In trvMain.Nodes
                        If iSelection = 0 Then
                            Call PrintReport(nodParent, sFile, True, sUser, LI.Text)
                        Else
                            Call PrintReport(nodParent, sFile, False, sUser, LI.Text)
                        End If
                    Next nodParent
                Next LI
            End If
            ' The finished file is opened with the program the shell associates with it.
            Process.Start(sFile)
        End If

        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "Generate_Report " & Err.Source)
                Resume Next
        End Select
    End Sub

End Class
