' Writes a plain-text report of folder permissions and handles the form's menu commands.
' PrintReport walks a tree of folder nodes depth-first. Each node's Name holds a folder entry ID
' and its Tag holds a store ID. For each node it appends the folder's ACL entries to the report
' file, optionally filtered to one user. The menu handlers open the about and license dialogs,
' start external documents, or set a role in cmbRole and rerun its change handler. Every method
' logs errors through LogError and resumes at the next statement.
Option Strict Off
Option Explicit On
Partial Friend Class frmEPM
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Appends to ReportPath and never truncates it, so the caller decides whether the file starts
	''' empty. With bAll set, every node is reported; otherwise only checked nodes are. An empty
	''' SelectedUser reports every ACL entry, while a non-empty one keeps only entries that match
	''' that user directly or through a group.
	''' </summary>
	Private Sub PrintReport(ByRef NodeX As System.Windows.Forms.TreeNode, ByRef ReportPath As String, ByRef bAll As Boolean, ByRef SelectedUser As String, ByRef SelectedUserName As String)
		On Error GoTo D__Error

		Dim sEntryID As String
		Dim sFolderID As String
		Dim sStoreID As String
		Dim ACLX As Redemption.RDOACL
		Dim ACEX As Redemption.RDOACE
		Dim oUser As Redemption.RDOAddressEntry
		Dim oFolder As Redemption.RDOFolder

		Dim lCnt As Integer

		Dim ThisNode As Windows.Forms.TreeNode
		Dim bPrintline As Boolean

		' This test gates only this node's own output; its children are still visited below, so a
		' checked subfolder under an unchecked parent is still reported.
		If (bAll Or NodeX.Checked) Then

			sFolderID = NodeX.Name
			sStoreID = NodeX.Tag

			oFolder = RDO_Session.GetFolderFromID(sFolderID, sStoreID)

			' If GetFolderFromID raises, the handler resumes past the assignment and oFolder stays
			' Nothing, so the folder is skipped instead of stopping the walk.
			If Not oFolder Is Nothing Then

				ACLX = oFolder.ACL

				If Not ACLX Is Nothing Then

					bPrintline = False

					' A node whose FullPath is "Mailbox\Inbox" gives the header "\\Mailbox\Inbox",
					' or "Name - \\Mailbox\Inbox" when a user name is given.
					If SelectedUserName = "" Then
						My.Computer.FileSystem.WriteAllText(ReportPath, "\\" & NodeX.FullPath & vbCrLf, True)
						bPrintline = True
					Else
						My.Computer.FileSystem.WriteAllText(ReportPath, SelectedUserName & " - " & "\\" & NodeX.FullPath & vbCrLf, True)
						bPrintline = True
					End If

					' ACL items are indexed from 1; with a Count of 0 the loop does not run and
					' only the header and the trailing blank line are written.
					For lCnt = 1 To ACLX.Count

						ACEX = ACLX.Item(lCnt)

						If Not ACEX Is Nothing Then

							' The entry's own ID is the default; for a group entry it is replaced
							' below by the matching member's ID, so the group's rights are listed
							' under the selected user.
							sEntryID = ACEX.EntryID

							If Not ACEX.AddressEntry Is Nothing Then
								If Not ACEX.AddressEntry.Members Is Nothing Then

									For Each oUser In ACEX.AddressEntry.Members

										' CompareEntryIDs is used rather than string equality
										' because two different ID strings can name the same
										' address entry; the loop stops at the first member that
										' matches.
										If RDO_Session.CompareEntryIDs(SelectedUser, oUser.EntryID) Then

											sEntryID = oUser.EntryID
											Exit For

										End If
									Next oUser
								End If
							End If

							' With no selected user, every entry in the ACL is printed. An entry without an
							' entry ID (Default, Anonymous) is not compared.
							If (SelectedUser = "") OrElse (sEntryID <> "" AndAlso RDO_Session.CompareEntryIDs(SelectedUser, sEntryID)) Then

								If Not bPrintline Then
									My.Computer.FileSystem.WriteAllText(ReportPath, "\\" & NodeX.FullPath & vbCrLf, True)
									bPrintline = True
								End If

								' One summary line carries the entry name and DispACERules text,
								' then each right follows on its own line, padded so the YES/NO
								' values line up in a column.
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & ACEX.Name & " : " & DispACERules(ACEX) & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "CreateItems      " & IIf(ACEX.CanCreateItems, "YES", "NO") & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "ReadItems        " & IIf(ACEX.CanReadItems, "YES", "NO") & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "CreateSubFolders " & IIf(ACEX.CanCreateSubFolders, "YES", "NO") & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "FolderOwner      " & IIf(ACEX.IsFolderOwner, "YES", "NO") & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "FolderContact    " & IIf(ACEX.IsFolderContact, "YES", "NO") & vbCrLf, True)
								My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "FolderVisible    " & IIf(ACEX.IsFolderVisible, "YES", "NO") & vbCrLf, True)

								' Only the widest delete right is shown: ALL if CanDeleteAll,
								' otherwise OWN, otherwise NONE.
								If (ACEX.CanDeleteAll) Then
									My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "DeleteItems      ALL" & vbCrLf, True)
								Else
									If (ACEX.CanDeleteOwn) Then
										My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "DeleteItems      OWN" & vbCrLf, True)
									Else
										My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "DeleteItems      NONE" & vbCrLf, True)
									End If
								End If

								' Edit rights use the same ALL, OWN, NONE precedence as delete
								' rights.
								If (ACEX.CanEditAll) Then
									My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "EditItems        ALL" & vbCrLf, True)
								Else
									If (ACEX.CanEditOwn) Then
										My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "EditItems        OWN" & vbCrLf, True)
									Else
										My.Computer.FileSystem.WriteAllText(ReportPath, vbTab & vbTab & "EditItems        NONE" & vbCrLf, True)
									End If
								End If

							End If

						End If
					Next lCnt

					' A blank line separates this folder's block from the next folder's.
					If bPrintline Then
						My.Computer.FileSystem.WriteAllText(ReportPath, vbCrLf, True)
					End If

				End If

			End If

		End If

		' Recursion goes parent first, then children in tree order, passing the same file and
		' filter down.
		For Each ThisNode In NodeX.Nodes

			PrintReport(ThisNode, ReportPath, bAll, SelectedUser, SelectedUserName)

		Next ThisNode

		On Error GoTo 0
		Exit Sub

' Resume Next continues at the statement after the failing one, so a single failed write or
' unreadable entry is logged and the rest of the report is still written.
D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "PrintReport " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click

		On Error GoTo D__Error

		Dim frmX As frmAbout = New frmAbout

		With frmX
			If Not frmX Is Nothing Then

				' The values are set on the My.Forms default instance before it is shown modally;
				' disposing it afterwards lets the next access build a fresh dialog.
				My.Forms.frmAbout.Active = bActive
				My.Forms.frmAbout.LicenseInfo = lblDescription.Text

				My.Forms.frmAbout.ShowDialog()
				My.Forms.frmAbout.Dispose()

			End If
		End With

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuAbout_Click " & Err.Source)

		Resume Next

	End Sub

	Public Sub mnuHelpFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpFile.Click

		On Error GoTo D__Error

		' Process.Start hands sChmFile to the program the system associates with it; a missing
		' file is logged by the handler below.
		System.Diagnostics.Process.Start(sChmFile)

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuHelpFile_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuEnterActivation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnterActivation.Click

		Dim frmX As frmLogin
		Dim lUserAnswer As Long

		On Error GoTo D__Error

		' 6 is the value MsgBox returns for Yes, so without an active license the login dialog
		' opens without asking first.
		lUserAnswer = 6

		If bActive Then
			' When a license is already active, any answer other than Yes leaves lUserAnswer
			' unequal to 6 and nothing further happens.
			lUserAnswer = MsgBox("Exchange Permission Manager already has a vaild license." & vbCrLf & vbCrLf & "Do you want to enter different license information?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "License Information")
		End If

		If lUserAnswer = 6 Then
			frmX = New frmLogin
			With frmX
				If Not frmX Is Nothing Then

					My.Forms.frmLogin.ShowDialog()
					' A closed dialog is disposed here, with the message boxes it owns, not by the finalizer.
					My.Forms.frmLogin.Dispose()

					' Re-enabling tmrFormLoad after the dialog closes lets the form's load timer
					' run again with whatever license details were entered.
					tmrFormLoad.Enabled = True
				End If
			End With
		End If

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuEnterActivation_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuBuyNow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBuyNow.Click

		On Error GoTo D__Error

		' Passing a web address to Process.Start opens it in the default browser.
		System.Diagnostics.Process.Start("http://www.vendor-software.example/software/epm/")

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuBuyNow_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleOwner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleOwner.Click
		On Error GoTo D__Error

		' Each role menu item writes its role name into cmbRole and calls the change handler
		' directly, so a role chosen from the menu goes through the same code as one picked in the
		' combo box.
		cmbRole.Text = "Owner"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleOwner_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRolePubEditor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRolePubEditor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Publishing Editor"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRolePubEditor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleEditor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleEditor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Editor"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleEditor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRolePubAuthor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRolePubAuthor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Publishing Author"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRolePubAuthor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleAuthor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleAuthor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Author"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleAuthor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleNonEditAuthor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleNonEditAuthor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Nonediting Author"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleNonEditAuthor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleReviewer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleReviewer.Click
		On Error GoTo D__Error

		cmbRole.Text = "Reviewer"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleReviewer_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleContributor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleContributor.Click
		On Error GoTo D__Error

		cmbRole.Text = "Contributor"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleContributor_Click " & Err.Source)

		Resume Next

	End Sub
	Public Sub mnuRoleNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRoleNone.Click
		On Error GoTo D__Error

		' The name must match the text cmbRole_SelectedIndexChanged expects for the role; "None"
		' is handled there like any other role name.
		cmbRole.Text = "None"
		cmbRole_SelectedIndexChanged(cmbRole, New System.EventArgs())

		On Error GoTo 0
		Exit Sub

D__Error:

		LogError(Err.Number, Err.Description, "frmEPM", "mnuRoleNone_Click " & Err.Source)

		Resume Next

	End Sub

End Class
