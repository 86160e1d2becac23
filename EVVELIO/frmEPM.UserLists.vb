' Manages the user lists of a folder-permission form and keeps each one in step with a
' module-level array of ACE records: lvwUserList with FldrAces, lvwUserListRemove with
' FldrDeleteAces, and lvwUserListReport with FldrReportAces. Each list item's Name holds the
' entry's EntryId, and the remove, properties and role handlers use that key to find the matching
' array element. Each array has a companion "empty" flag that the code checks before calling
' UBound, because an erased array is Nothing and has no bounds. Every handler calls
' ValueChanged(True) on its normal exit paths. Errors are logged and execution resumes at the next
' statement.
Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

    Private Sub cmdAddReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddReport.Click
        ' Starts at 0, which is the index used when the first entry is created in an empty
        ' FldrReportAces.
        Dim iFldrAce As Short
        ' With Resume Next in the handler below, a failing statement is logged and skipped, so
        ' later steps such as the cursor reset still run.
        On Error GoTo ErrHandler  'The error handling code starts here...
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim bFound As Boolean
        Dim I As Integer

        Dim RDO_AdrBook As Redemption.RDOAddressBook = RDO_Session.AddressBook
        If RDO_AdrBook Is Nothing Then GoTo ExitCmdAdd

        Dim RDO_MyRecipients As Redemption.RDORecipients
        Dim RDORecipient As Redemption.RDORecipient


        ' Shows the address book picker with the form as owner window. If no recipients come back,
        ' the code jumps straight to the exit labels, and ValueChanged(True) still runs.
        RDO_MyRecipients = RDO_AdrBook.ShowAddressBook(, "Add Users", False, True, 1, "Add >", "", "", Me.Handle.ToInt32)
        If RDO_MyRecipients Is Nothing Then GoTo FreeUpMemory

        For Each RDORecipient In RDO_MyRecipients

            bFound = False

            ' The duplicate scan is skipped while the flag says the array is empty, because
            ' GetUpperBound on an erased array would raise. The scan has no Exit For, so it always
            ' checks every existing entry.
            If bFldrReportAceEmpty = False Then
                For I = 0 To FldrReportAces.GetUpperBound(0)
                    If FldrReportAces(I).EntryId = RDORecipient.EntryID Then
                        bFound = True
                    End If
                Next I
            End If

            If bFound = False Then

                ' The first entry creates a one-element array at index 0. After that, each new
                ' recipient goes through the Else branch. For example, if UBound is 2, then
                ' iFldrAce becomes 3, and ReDim Preserve grows the array to 0..3 while keeping the
                ' three existing entries.
                If bFldrReportAceEmpty = True Then
                    ReDim FldrReportAces(0)
                    bFldrReportAceEmpty = False
                Else
                    iFldrAce = UBound(FldrReportAces) + 1
                    ReDim Preserve FldrReportAces(iFldrAce)
                    bFldrReportAceEmpty = False
                End If

                ' A new report entry starts with every Can* and Is* flag False except
                ' IsFolderVisible, with Rights 0 and the text "None". These are the same flag
                ' values that the "None" role sets in cmbRole_SelectedIndexChanged.
                FldrReportAces(iFldrAce).EntryId = RDORecipient.EntryID
                FldrReportAces(iFldrAce).CanCreateItems = False
                FldrReportAces(iFldrAce).CanCreateSubFolders = False
                FldrReportAces(iFldrAce).CanDeleteAll = False
                FldrReportAces(iFldrAce).CanDeleteOwn = False
                FldrReportAces(iFldrAce).CanEditAll = False
                FldrReportAces(iFldrAce).CanEditOwn = False
                FldrReportAces(iFldrAce).CanReadItems = False
                FldrReportAces(iFldrAce).IsFolderContact = False
                FldrReportAces(iFldrAce).IsFolderOwner = False
                FldrReportAces(iFldrAce).IsFolderVisible = True
                FldrReportAces(iFldrAce).UserName = RDORecipient.Name
                FldrReportAces(iFldrAce).Rights = 0
                FldrReportAces(iFldrAce).RightsText = "None"

                ' The first argument becomes the item's Name, so the item carries the EntryId that
                ' cmdRemoveReport_Click later matches against FldrReportAces.
                lvwUserListReport.Items.Add(FldrReportAces(iFldrAce).EntryId, FldrReportAces(iFldrAce).UserName, "")
                ' Adding any user unchecks chkAllUsers. Removing the last report user in
                ' cmdRemoveReport_Click checks it again.
                chkAllUsers.Checked = False
            End If
        Next RDORecipient

FreeUpMemory:
ExitCmdAdd:


        ValueChanged(True)
        Me.Cursor = Windows.Forms.Cursors.Default

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdAddRemove_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub

    ''' <summary>
    ''' Looks up the focused lvwUserList item by the EntryId stored in its Name and opens that
    ''' address entry's details dialog with the form as owner. If nothing is focused or the lookup
    ''' returns Nothing, the dialog is not shown.
    ''' </summary>
    Private Sub cmdProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProperties.Click
        On Error GoTo ErrHandler  'The error handling code starts here...
        Dim RDO_Recipient As Redemption.RDOAddressEntry

        If lvwUserList.FocusedItem Is Nothing Then GoTo ExitCmdProp
        RDO_Recipient = RDO_Session.GetAddressEntryFromID(lvwUserList.FocusedItem.Name)
        If RDO_Recipient Is Nothing Then GoTo ExitCmdProp
        RDO_Recipient.Details(Me.Handle.ToInt32)
ExitCmdProp:

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdProperties_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub

    ''' <summary>
    ''' Removes the focused user's entry from FldrAces and its list item. A match at the only
    ''' element erases the array; a match at the last element just truncates it; any other match
    ''' shifts the later elements down one slot and then shrinks the array.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        On Error GoTo ErrHandler  'The error handling code starts here...
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim I, iFldrAce As Short
        Dim UpperBound As Short
        Dim iFound As Short
        Dim Y As Short
        If lvwUserList.FocusedItem Is Nothing Then GoTo ExitCmdRemove
        ' This guard keeps UBound from being called on an erased array.
        If bFldrAceEmpty = True Then GoTo ExitCmdRemove
        iFldrAce = UBound(FldrAces)
        iFound = 0
        For I = 0 To iFldrAce
            If lvwUserList.FocusedItem.Name = FldrAces(I).EntryId Then
                ' A UBound of 0 means there is a single element. Erasing it requires setting the
                ' flag, so the other handlers skip their bound checks on this array.
                If UBound(FldrAces) <= 0 Then
                    Erase FldrAces
                    bFldrAceEmpty = True
                ElseIf I = iFldrAce Then
                    ReDim Preserve FldrAces(iFldrAce - 1)
                    bFldrAceEmpty = False
                Else
                    ' Worked example: if UBound is 3 and the match is at I = 1, then Y runs from 1
                    ' to 2, copying element 2 into 1 and element 3 into 2. The ReDim then cuts the
                    ' array to 0..2.
                    UpperBound = UBound(FldrAces) - 1
                    For Y = iFound To UpperBound
                        FldrAces(Y) = FldrAces(Y + 1)
                    Next
                    ReDim Preserve FldrAces(UBound(FldrAces) - 1)
                    bFldrAceEmpty = False
                End If
                ' Exit For is needed because the loop bound iFldrAce was taken before the array
                ' shrank, so continuing could index past the new end.
                lvwUserList.Items.RemoveAt(lvwUserList.FocusedItem.Index)
                Exit For
            End If
            iFound = iFound + 1
        Next I

' This label is also reached when nothing is focused or the array is empty, so the first-item
' selection and ValueChanged(True) run in those cases too.
ExitCmdRemove:

        ' Focusing and selecting the first remaining item keeps a focused item for the next remove
        ' or property lookup.
        If lvwUserList.Items.Count > 0 Then lvwUserList.Items(0).Focused = True
        If lvwUserList.Items.Count > 0 Then lvwUserList.Items(0).Selected = True
        ValueChanged(True)
        ' bApply is cleared on every path out of this handler, including when nothing was removed.
        bApply = False
        Me.Cursor = Windows.Forms.Cursors.Default

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdRemove_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub

    ''' <summary>
    ''' Uses the same shift-and-shrink removal as cmdRemove_Click, but on FldrDeleteAces and
    ''' lvwUserListRemove. Afterwards it only selects the first remaining item and does not set it
    ''' as focused.
    ''' </summary>
    Private Sub cmdRemoveRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveRemove.Click
        On Error GoTo ErrHandler  'The error handling code starts here...
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim I, iFldrAce As Short
        Dim UpperBound As Short
        Dim iFound As Short
        Dim Y As Short
        If lvwUserListRemove.FocusedItem Is Nothing Then GoTo ExitCmdRemove
        If bFldrDeleteAceEmpty = True Then GoTo ExitCmdRemove
        iFldrAce = UBound(FldrDeleteAces)
        iFound = 0
        For I = 0 To iFldrAce
            If lvwUserListRemove.FocusedItem.Name = FldrDeleteAces(I).EntryId Then
                If UBound(FldrDeleteAces) <= 0 Then
                    Erase FldrDeleteAces
                    bFldrDeleteAceEmpty = True
                ElseIf I = iFldrAce Then
                    ReDim Preserve FldrDeleteAces(iFldrAce - 1)
                    bFldrDeleteAceEmpty = False
                Else
                    UpperBound = UBound(FldrDeleteAces) - 1
                    For Y = iFound To UpperBound
                        FldrDeleteAces(Y) = FldrDeleteAces(Y + 1)
                    Next
                    ReDim Preserve FldrDeleteAces(UBound(FldrDeleteAces) - 1)
                    bFldrDeleteAceEmpty = False
                End If

                lvwUserListRemove.Items.RemoveAt(lvwUserListRemove.FocusedItem.Index)
                Exit For
            End If
            iFound = iFound + 1
        Next I

ExitCmdRemove:

        If lvwUserListRemove.Items.Count > 0 Then lvwUserListRemove.Items(0).Selected = True
        ValueChanged(True)
        bApply = False
        Me.Cursor = Windows.Forms.Cursors.Default

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdRemoveRemove_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub

    ''' <summary>
    ''' Uses the same shift-and-shrink removal on FldrReportAces and lvwUserListReport. In addition,
    ''' emptying the list checks chkAllUsers, which reverses the uncheck done in cmdAddReport_Click.
    ''' </summary>
    Private Sub cmdRemoveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveReport.Click
        On Error GoTo ErrHandler  'The error handling code starts here...
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim I, iFldrAce As Short
        Dim UpperBound As Short
        Dim iFound As Short
        Dim Y As Short
        If lvwUserListReport.FocusedItem Is Nothing Then GoTo ExitCmdRemove
        If bFldrReportAceEmpty = True Then GoTo ExitCmdRemove
        iFldrAce = UBound(FldrReportAces)
        iFound = 0
        For I = 0 To iFldrAce
            If lvwUserListReport.FocusedItem.Name = FldrReportAces(I).EntryId Then
                If UBound(FldrReportAces) <= 0 Then
                    Erase FldrReportAces
                    bFldrReportAceEmpty = True
                    ' With no report users left, the form falls back to the all-users state.
                    chkAllUsers.Checked = True
                ElseIf I = iFldrAce Then
                    ReDim Preserve FldrReportAces(iFldrAce - 1)
                    bFldrReportAceEmpty = False
                Else
                    UpperBound = UBound(FldrReportAces) - 1
                    For Y = iFound To UpperBound
                        FldrReportAces(Y) = FldrReportAces(Y + 1)
                    Next
                    ReDim Preserve FldrReportAces(UBound(FldrReportAces) - 1)
                    bFldrReportAceEmpty = False
                End If

                lvwUserListReport.Items.RemoveAt(lvwUserListReport.FocusedItem.Index)
                Exit For
            End If
            iFound = iFound + 1
        Next I

ExitCmdRemove:

        If lvwUserListReport.Items.Count > 0 Then lvwUserListReport.Items(0).Selected = True
        ValueChanged(True)
        bApply = False
        Me.Cursor = Windows.Forms.Cursors.Default

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdRemoveReport_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub

    ''' <summary>
    ''' Applies the role chosen in cmbRole to the FldrAces entry of the focused lvwUserList item. It
    ''' then refreshes that item's text and rights column and calls FillUserProps with the item's
    ''' key and text.
    ''' </summary>
    Private Sub cmbRole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRole.SelectedIndexChanged
        On Error GoTo ErrHandler  'The error handling code starts here...
        Dim MyListItem As Windows.Forms.ListViewItem


        Dim I As Short
        Dim intID As Short
        ' While bLoad is False, the handler jumps past the role mapping and ValueChanged(True),
        ' and only resets the cursor.
        If bLoad = False Then GoTo ExitCmRoleCursor
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        If lvwUserList.FocusedItem Is Nothing Then GoTo ExitCmRole
        MyListItem = lvwUserList.FocusedItem
        If MyListItem Is Nothing Then GoTo FillCmRoleProps

        ' -1 is the not-found sentinel that is tested after the search.
        intID = -1
        If bFldrAceEmpty = False Then
            For I = 0 To UBound(FldrAces)
                If MyListItem.Name = FldrAces(I).EntryId Then
                    ' The EntryIds already match at this point, so this accepts any non-empty key.
                    ' For an empty key, the item text must also equal the stored UserName. For
                    ' example, Name "" with Text "Sales" matches only an entry whose UserName is
                    ' "Sales".
                    If Not MyListItem.Name = "" Or MyListItem.Text = FldrAces(I).UserName Then
                        intID = I
                        Exit For
                    End If
                End If
            Next I
        End If

        ' If no entry matches, FldrAces is left unchanged, but FillUserProps is still called for
        ' the focused item.
        If intID = -1 Then GoTo FillCmRoleProps

        ' The combo text is matched exactly. Each named role sets all ten flags, a Redemption
        ' rdoAccessRights constant, and a RightsText equal to the role name.
        Select Case cmbRole.Text
            Case "Owner"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = True
                FldrAces(intID).CanDeleteAll = True
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = True
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = True
                FldrAces(intID).IsFolderOwner = True
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_OWNER
                FldrAces(intID).RightsText = "Owner"

            Case "Publishing Editor"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = True
                FldrAces(intID).CanDeleteAll = True
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = True
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_PUBLISH_EDITOR
                FldrAces(intID).RightsText = "Publishing Editor"

            Case "Editor"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = True
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = True
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_EDITOR
                FldrAces(intID).RightsText = "Editor"

            Case "Publishing Author"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = True
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = True
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = True
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_PUBLISH_AUTHOR
                FldrAces(intID).RightsText = "Publishing Author"

            Case "Author"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = True
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = True
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_AUTHOR
                FldrAces(intID).RightsText = "Author"

            Case "Nonediting Author"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = True
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_NONEDITING_AUTHOR
                FldrAces(intID).RightsText = "Nonediting Author"

            Case "Reviewer"
                FldrAces(intID).CanCreateItems = False
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = True
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_REVIEWER
                FldrAces(intID).RightsText = "Reviewer"

            Case "Contributor"
                FldrAces(intID).CanCreateItems = True
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = False
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_CONTRIBUTOR
                FldrAces(intID).RightsText = "Contributor"

            Case "None"
                FldrAces(intID).CanCreateItems = False
                FldrAces(intID).CanCreateSubFolders = False
                FldrAces(intID).CanDeleteAll = False
                FldrAces(intID).CanDeleteOwn = False
                FldrAces(intID).CanEditAll = False
                FldrAces(intID).CanEditOwn = False
                FldrAces(intID).CanReadItems = False
                FldrAces(intID).IsFolderContact = False
                FldrAces(intID).IsFolderOwner = False
                FldrAces(intID).IsFolderVisible = True
                FldrAces(intID).Rights = Redemption.rdoAccessRights.ROLE_NONE
                FldrAces(intID).RightsText = "None"

            ' Any other combo text builds a custom set from the check boxes and radio buttons.
            ' Rights is not assigned here, so the entry keeps its previous Rights value while
            ' RightsText becomes "Custom".
            Case Else
                FldrAces(intID).CanCreateItems = IIf(chkCreateItems.CheckState = CheckState.Checked, True, False)
                FldrAces(intID).CanCreateSubFolders = IIf(chkCreateSubFolders.CheckState = CheckState.Checked, True, False)

                ' The delete choice is kept mutually exclusive. DeleteAll wins, then DeleteOwn;
                ' with neither radio button checked, both flags are False.
                If rdbDeleteAll.Checked = True Then
                    FldrAces(intID).CanDeleteAll = True
                    FldrAces(intID).CanDeleteOwn = False
                ElseIf rdbDeleteOwn.Checked = True Then
                    FldrAces(intID).CanDeleteAll = False
                    FldrAces(intID).CanDeleteOwn = True
                Else
                    FldrAces(intID).CanDeleteAll = False
                    FldrAces(intID).CanDeleteOwn = False
                End If

                ' The edit flags follow the same rule as the delete flags above.
                If rdbEditAll.Checked = True Then
                    FldrAces(intID).CanEditAll = True
                    FldrAces(intID).CanEditOwn = False
                ElseIf rdbEditOwn.Checked = True Then
                    FldrAces(intID).CanEditAll = False
                    FldrAces(intID).CanEditOwn = True
                Else
                    FldrAces(intID).CanEditAll = False
                    FldrAces(intID).CanEditOwn = False
                End If

                FldrAces(intID).IsFolderContact = IIf(chkFolderContact.CheckState = CheckState.Checked, True, False)
                FldrAces(intID).IsFolderOwner = IIf(chkFolderOwner.CheckState = CheckState.Checked, True, False)
                FldrAces(intID).IsFolderVisible = IIf(chkFolderVisible.CheckState = CheckState.Checked, True, False)
                FldrAces(intID).CanReadItems = IIf(chkReadItems.CheckState = CheckState.Checked, True, False)
                FldrAces(intID).RightsText = "Custom"
        End Select

        ' Resets the item text to the stored UserName, which is also the text later passed to
        ' FillUserProps.
        MyListItem.Text = FldrAces(intID).UserName

        Select Case m_Btn
            ' When m_Btn holds either of these values, the rights column is left as it was.
            Case "btnDeleteM", "btnDeleteP"
                'do nothing
            Case Else
                ' SubItems(0) is the item's own text, so a count above 1 means the rights column
                ' already exists. Otherwise the column is inserted at index 1.
                If MyListItem.SubItems.Count > 1 Then
                    MyListItem.SubItems(1).Text = FldrAces(intID).RightsText
                Else
                    MyListItem.SubItems.Insert(1, New Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FldrAces(intID).RightsText))
                End If
        End Select

FillCmRoleProps:
        FillUserProps(MyListItem.Name, MyListItem.Text)

ExitCmRole:

        ' This point is reached only after the bLoad check passed, whether or not an entry was
        ' updated.
        ValueChanged(True)
ExitCmRoleCursor:
        Me.Cursor = Windows.Forms.Cursors.Default

        On Error GoTo 0
        GoTo ExitHandler
ErrHandler:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmbRole_Click " & Err.Source)
                Resume Next
        End Select
ExitHandler:
    End Sub
End Class
