' Handles the form's Apply, report and exit commands, and keeps the focused user's permission
' entry in FldrAces in step with the permission check boxes and radio buttons. Once bLoad is set,
' each check or radio handler calls ValueChanged(True). ValueChanged finds the FldrAces entry for
' the focused list item, copies every control state into it, matches the combination to a named
' role or Custom, and writes that label back to the list row and to cmbRole. Apply and both report
' commands first require bActive plus a mode flag that matches the last letter of m_Btn; otherwise
' they show a trial notice. Every method logs errors through LogError and carries on.
Option Strict Off
Option Explicit On
Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

    '##ModelId=33C35A6C00EA
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Two gates apply in order: bActive must be set, then the current mode must be licensed.
        ' Each failure gets its own trial notice, worded for the whole program or for one section.
        If bActive Then
            ' The last letter of m_Btn picks which licence flag applies. For example, "btnDeleteP"
            ' ends in P and needs bPublicFolder, and "btnMultipleFoldersM" ends in M and needs
            ' bMailBox. A name ending in neither letter fails both tests and falls to the section
            ' trial notice.
            If (((m_Btn.EndsWith("P") = True) And (bPublicFolder = True)) Or ((m_Btn.EndsWith("M") = True) And (bMailBox = True))) Then
                Select Case m_Btn
                    Case "btnDeleteM", "btnDeleteP"
                        ' do nothing
                    Case "btnMultipleFoldersM"
                        Select Case CType(cboOperation.SelectedItem, ComboType).ItemKey
                            Case ChangeOperation.AddPermissions
                            Case ChangeOperation.EditUser
                            Case ChangeOperation.DeleteUser
                            Case ChangeOperation.RenameUser

                        End Select
                End Select
                ' This text is shown only during SaveChanges. ValueChanged blanks the same status
                ' panel, so the final status is written after that call.
                StatusBar1.Items(1).Text = "Saving Values"

                bPermission = True
                Call SaveChanges()
                ' Passing False clears bApply, marking the entry as having no pending edits. The
                ' call also re-reads the controls into the focused FldrAces entry and refreshes
                ' its role label.
                ValueChanged(False)
                ' Both outcomes overwrite the status text that ValueChanged just blanked. Only
                ' success also raises a message box.
                If bPermission = False Then
                    StatusBar1.Items(1).Text = "Permission denied"
                Else
                    StatusBar1.Items(1).Text = "Permissions have been applied successfully"
                    MsgBox("Permissions have been applied successfully.", MsgBoxStyle.Information, "Permissions saved")
                End If
            Else
                ' The program is active, but the mode for this m_Btn is not licensed, so nothing
                ' is saved.
                StatusBar1.Items(1).Text = "TRIAL MODE"
                MsgBox("You are running this section of Exchange Permission Manager in TRIAL mode. You cannot APPLY your changes while working in TRIAL mode." & vbNewLine & vbNewLine & _
                        "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                        vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
            End If
        Else
            ' The program is not active, so no mode may apply changes.
            StatusBar1.Items(1).Text = "TRIAL MODE"
            MsgBox("You are running the Exchange Permission Manager in TRIAL mode. You cannot APPLY your changes while working in TRIAL mode." & vbNewLine & vbNewLine & _
                    "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                    vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
        End If

        ' Not reached directly when an error occurs, but Resume Next falls through to it, so the
        ' cursor is still reset.
        Me.Cursor = System.Windows.Forms.Cursors.Default

        On Error GoTo 0
        Exit Sub
' Every error number takes the same path: log it with the method name and source, then resume at
' the statement after the one that failed.
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "cmdApply_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35AFB0128
    Private Sub cmdReportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportAll.Click
        On Error GoTo ErrorHandler

        If bActive = True Then
            ' This is the same suffix and licence-flag test that Apply uses; see cmdApply_Click.
            If (((m_Btn.EndsWith("P") = True) And (bPublicFolder = True)) Or ((m_Btn.EndsWith("M") = True) And (bMailBox = True))) Then
                FillFolders(True)
                Call Generate_Report(0)
            Else
                StatusBar1.Items(1).Text = "TRIAL MODE"
                MsgBox("You are running this section of Exchange Permission Manager in TRIAL mode. You cannot run reports while working in TRIAL mode." & vbNewLine & vbNewLine & _
                        "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                        vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
            End If
        Else
            StatusBar1.Items(1).Text = "TRIAL MODE"
            MsgBox("You are running the Exchange Permission Manager in TRIAL mode. You cannot run reports while working in TRIAL mode." & vbNewLine & vbNewLine & _
                    "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                    vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
        End If

        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "cmdReportAll_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A2C0142
    Private Sub cmdReportSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportSelected.Click
        On Error GoTo ErrorHandler

        If bActive = True Then
            If (((m_Btn.EndsWith("P") = True) And (bPublicFolder = True)) Or ((m_Btn.EndsWith("M") = True) And (bMailBox = True))) Then
                ' Unlike the report-all path, this calls Generate_Report(1) directly and makes no
                ' FillFolders call first.
                Call Generate_Report(1)
            Else
                StatusBar1.Items(1).Text = "TRIAL MODE"
                MsgBox("You are running this section of Exchange Permission Manager in TRIAL mode. You cannot run reports while working in TRIAL mode." & vbNewLine & vbNewLine & _
                        "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                        vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
            End If
        Else
            StatusBar1.Items(1).Text = "TRIAL MODE"
            MsgBox("You are running the Exchange Permission Manager in TRIAL mode. You cannot run reports while working in TRIAL mode." & vbNewLine & vbNewLine & _
                    "If you would like to purchase the Exchange Permission Manager now please visit our website now at www.vendor.example" & _
                    vbNewLine & vbNewLine & "Thank you for your trial of the Exchange Permission Manager", MsgBoxStyle.Exclamation, "TRIAL MODE")
        End If

        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "cmdReportSelected_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A360040
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        On Error GoTo ErrorHandler

        ' The menu item reuses the exit button's handler, passing cmdExit as the sender, so both
        ' ways of exiting run the same code.
        Call cmdExit_Click(cmdExit, New System.EventArgs())

        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "mnuExit_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A4B001F
    Private Sub ValueChanged(ByRef bFlag As Boolean)
        Dim l As Short
        Dim strUserName As String
        Dim i As Short
        Dim s As String
        Dim li As System.Windows.Forms.ListViewItem

        On Error GoTo ErrorHandler
        ' bApply records whether unsaved edits exist. Control handlers pass True, and Apply passes
        ' False after saving. The status panel is blanked on each call, so callers that want a
        ' message must set it afterwards.
        bApply = bFlag
        StatusBar1.Items(1).Text = ""
        ' Nothing is updated unless a list item has focus. The list row is the only link to the
        ' FldrAces entry being edited.
        If Not lvwUserList.FocusedItem Is Nothing Then
            li = lvwUserList.FocusedItem
            If li Is Nothing Then
            Else
                i = -1
                ' The search is skipped when bFldrAceEmpty is set, so UBound is never taken over
                ' an array holding no entries.
                If bFldrAceEmpty = False Then
                    ' This is a linear scan from index 0 to the upper bound, and the first match
                    ' wins, so a later duplicate EntryId is never updated.
                    For l = 0 To UBound(FldrAces)
                        If li.Name = FldrAces(l).EntryId Then
                            ' A match needs the item's Name to equal the entry's EntryId, and then
                            ' either a non-empty Name or list text equal to the entry's UserName.
                            If (li.Name <> "") Or (li.Text = FldrAces(l).UserName) Then
                                i = l
                                Exit For
                            End If
                        End If
                    Next
                    If i <> -1 Then
                        strUserName = FldrAces(i).UserName
                        ' Each check box maps to one Boolean. Checked gives True; Unchecked and
                        ' Indeterminate both give False.
                        FldrAces(i).CanCreateItems = IIf(chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        FldrAces(i).CanReadItems = IIf(chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        FldrAces(i).CanCreateSubFolders = IIf(chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        FldrAces(i).IsFolderOwner = IIf(chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        FldrAces(i).IsFolderContact = IIf(chkFolderContact.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        FldrAces(i).IsFolderVisible = IIf(chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                        ' The three edit radios collapse into two flags, and at most one of them
                        ' is True. All takes precedence over Own, and neither selected clears
                        ' both.
                        If rdbEditAll.Checked = True Then
                            FldrAces(i).CanEditAll = True
                            FldrAces(i).CanEditOwn = False
                        Else
                            If rdbEditOwn.Checked = True Then
                                FldrAces(i).CanEditAll = False
                                FldrAces(i).CanEditOwn = True
                            Else
                                FldrAces(i).CanEditAll = False
                                FldrAces(i).CanEditOwn = False
                            End If
                        End If
                        ' The delete flags follow the same All-over-Own rule as the edit flags
                        ' above.
                        If rdbDeleteAll.Checked = True Then
                            FldrAces(i).CanDeleteAll = True
                            FldrAces(i).CanDeleteOwn = False
                        Else
                            If rdbDeleteOwn.Checked = True Then
                                FldrAces(i).CanDeleteAll = False
                                FldrAces(i).CanDeleteOwn = True
                            Else
                                FldrAces(i).CanDeleteAll = False
                                FldrAces(i).CanDeleteOwn = False
                            End If
                        End If
                        ' The role tests are tried in this order and the first full match wins.
                        ' Each test pins every control it names, so any mix outside the listed
                        ' patterns falls through to Custom.
                        If (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Checked And _
                            rdbDeleteAll.Checked = True And rdbEditAll.Checked = True And _
                            chkFolderContact.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Owner needs all six check boxes checked, with edit All and delete
                            ' All.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_OWNER
                            FldrAces(i).RightsText = "Owner"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Checked And _
                            rdbDeleteAll.Checked = True And rdbEditAll.Checked = True And _
                            chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                            chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                            chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Publishing Editor is Owner's pattern with Folder Owner and Folder
                            ' Contact unchecked.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_PUBLISH_EDITOR
                            FldrAces(i).RightsText = "Publishing Editor"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                            rdbDeleteAll.Checked = True And rdbEditAll.Checked = True And _
                            chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                            chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                            chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                            chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Editor also drops Create Subfolders. Example: Create Items, Visible
                            ' and Read checked, edit All, delete All, everything else unchecked
                            ' gives "Editor".
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_EDITOR
                            FldrAces(i).RightsText = "Editor"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Checked And _
                          rdbDeleteOwn.Checked = True And rdbEditOwn.Checked = True And _
                          chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Publishing Author matches Publishing Editor except that edit and
                            ' delete are both Own.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_PUBLISH_AUTHOR
                            FldrAces(i).RightsText = "Publishing Author"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          rdbDeleteOwn.Checked = True And rdbEditOwn.Checked = True And _
                          chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Author is Publishing Author without Create Subfolders.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_AUTHOR
                            FldrAces(i).RightsText = "Author"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          rdbDeleteOwn.Checked = True And rdbEditAll.Checked = False And rdbEditOwn.Checked = False And _
                          chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                          chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                          chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Nonediting Author needs delete Own with neither edit All nor Own
                            ' selected. Example: the Author pattern but edit None gives this role,
                            ' while edit All with delete Own matches nothing and becomes Custom.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_NONEDITING_AUTHOR
                            FldrAces(i).RightsText = "Nonediting Author"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Unchecked And chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         rdbDeleteNone.Checked = True And rdbEditNone.Checked = True And _
                         chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                         chkReadItems.CheckState = System.Windows.Forms.CheckState.Checked) Then
                            ' Reviewer keeps only Read and Visible, with edit and delete both
                            ' None.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_REVIEWER
                            FldrAces(i).RightsText = "Reviewer"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Checked And chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         rdbDeleteNone.Checked = True And rdbEditNone.Checked = True And _
                         chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked And _
                         chkReadItems.CheckState = System.Windows.Forms.CheckState.Unchecked) Then
                            ' Contributor is the reverse of Reviewer: Create Items is checked and
                            ' Read is unchecked, while Visible stays checked.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_CONTRIBUTOR
                            FldrAces(i).RightsText = "Contributor"
                        ElseIf (chkCreateItems.CheckState = System.Windows.Forms.CheckState.Unchecked And chkCreateSubFolders.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         rdbDeleteNone.Checked = True And rdbEditNone.Checked = True And _
                         chkFolderContact.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         chkFolderOwner.CheckState = System.Windows.Forms.CheckState.Unchecked And _
                         (chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Checked Or chkFolderVisible.CheckState = System.Windows.Forms.CheckState.Unchecked) And _
                         chkReadItems.CheckState = System.Windows.Forms.CheckState.Unchecked) Then
                            ' None accepts Visible as either Checked or Unchecked. Example:
                            ' everything unchecked with both radio groups at None matches here. An
                            ' Indeterminate Visible box matches none of the tests and ends as
                            ' Custom.
                            FldrAces(i).Rights = Redemption.rdoAccessRights.ROLE_NONE
                            FldrAces(i).RightsText = "None"
                        Else
                            ' Rights 0 names no role, so Apply writes this entry flag by flag.
                            FldrAces(i).Rights = 0
                            FldrAces(i).RightsText = "Custom"
                        End If

                        ' The list text is reset to the stored UserName, and the role label lands
                        ' in column 1 and in cmbRole, so the row, the combo box and FldrAces show
                        ' the same role.
                        s = FldrAces(i).RightsText
                        li.Text = strUserName
                        Select Case m_Btn
                            Case "btnDeleteM", "btnDeleteP"
                            Case Else
                                ' Column 1 is overwritten if it exists. Otherwise it is inserted
                                ' at index 1, which relies on SubItems holding at least the item's
                                ' own text at index 0.
                                If li.SubItems.Count > 1 Then
                                    li.SubItems(1).Text = s
                                Else
                                    li.SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, s))
                                End If

                        End Select
                        cmbRole.Text = s
                    End If
                End If

            End If
        End If

        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "ValueChanged " & Err.Source)
        End Select
        ' As in the other handlers, a logged error resumes at the next statement. A failure part
        ' way through can therefore leave some FldrAces fields updated and others not.
        Resume Next
    End Sub

    Private Sub chkCreateItems_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateItems.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The bLoad gate keeps control changes made while it is False from being written into
        ' FldrAces or marking the entry as edited.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkCreateItems_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A500271
    Private Sub chkCreateSubFolders_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateSubFolders.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' This follows the same gate as chkCreateItems. Every control edit routes through
        ' ValueChanged(True), which re-reads all the controls and not just this one.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkCreateSubFolders_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A5902BC
    Private Sub chkFolderContact_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFolderContact.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The Folder Contact box alone decides between Owner and some of the other roles, so
        ' toggling it alone can relabel the row.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkFolderContact_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A610094
    Private Sub chkFolderOwner_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFolderOwner.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Folder Owner is required only for Owner. Unchecking it from a full Owner set gives
        ' Publishing Editor.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkFolderOwner_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A70006D
    Private Sub chkFolderVisible_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFolderVisible.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Visible may be either state only for the None role. Unchecking it under any other
        ' pattern yields Custom.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkFolderVisible_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A7D03A9
    Private Sub chkReadItems_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReadItems.CheckStateChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Unchecking Read from the Reviewer pattern leaves Visible only, which matches None.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "chkReadItems_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A8F0138
    Private Sub optDelete_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbDeleteAll.CheckedChanged, rdbDeleteOwn.CheckedChanged, rdbDeleteNone.CheckedChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' One handler serves all three delete radios. It runs once for each radio whose state
        ' flips, so a switch calls ValueChanged more than once, and the last call sees the settled
        ' group.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "optDelete_Click " & Err.Source)
        End Select
        Resume Next
    End Sub

    '##ModelId=33C35A9C0099
    Private Sub optEdit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbEditAll.CheckedChanged, rdbEditOwn.CheckedChanged, rdbEditNone.CheckedChanged
        On Error GoTo ErrorHandler

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' This shares the multi-call pattern of the delete radios. Any intermediate call writes a
        ' transient role that the final call overwrites.
        If bLoad = True Then ValueChanged(True)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Select Case Err.Number
            Case Else
                Call LogError(Err.Number, Err.Description, "frmEPM", "optEdit_Click " & Err.Source)
        End Select
        Resume Next
    End Sub
End Class
