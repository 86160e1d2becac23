Imports System.IO

''' <summary>The rules, branches and error paths the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Folder paths below a mailbox root; Program.Rights splits them on "/" and walks one Folder
    ''' element per segment, so segments must match folder names exactly.
    ''' </summary>
    Private Const Inbox As String = "Top of Information Store/Inbox"
    Private Const Calendar As String = "Top of Information Store/Calendar"

    ''' <summary>Single folder mode on the administrator's Inbox.</summary>
    Private Shared Function OnInbox() As Program
        ' Each Program logs on as admin to a fresh copy of the organization file. The caller owns
        ' the result and must dispose it so the registry and temp file are put back.
        Dim p As New Program()
        p.ClickItem("grpMailbox", "btnSingleFolderM")
        ' SelectNode expands placeholder children on the way, so Inbox exists under the mailbox
        ' node before it is searched.
        p.SelectNode("Mailbox - Administrator", "Inbox")
        Return p
    End Function

    <Fact>
    Public Sub DispACERulesNamesEveryRoleAndCallsOtherSumsCustom()
        Using p = OnInbox()
            Dim folder = p.Form.trvMain.SelectedNode
            ' The folder is reopened through the form's own Redemption session, with the node's
            ' Name as entry ID and Tag as store ID, so the ACE tested is the live first entry of
            ' that folder's ACL.
            Dim ace = DirectCast(p.Field("mRDOSession"), Redemption.RDOSession).GetFolderFromID(folder.Name, CStr(folder.Tag)).ACL.Item(1)
            ' Each pair is a rights value and the role name DispACERules must return. Both 0 and
            ' 1024 give None, and 1027, which matches no named role, gives Custom.
            For Each role In {"0=None", "1024=None", "2043=Owner", "1275=Publishing Editor", "1147=Editor", "1179=Publishing Author", "1051=Author", "1043=Nonediting Author", "1025=Reviewer", "1026=Contributor", "1027=Custom"}
                Dim parts = role.Split("="c)
                ace.Rights = CInt(parts(0))
                Assert.Equal(parts(1), p.Invoke("DispACERules", ace))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RightsBoxesGiveTheNamedRoleOrCustom()
        Using p = OnInbox()
            p.SelectUser("Alice Archer")
            ' create, read, subfolders, owner, contact, visible, edit, delete
            For Each role In {"111111AA=Owner", "111001AA=Publishing Editor", "110001AA=Editor", "111001OO=Publishing Author",
                              "110001OO=Author", "110001NO=Nonediting Author", "010001NN=Reviewer", "100001NN=Contributor",
                              "000001NN=None", "000000NN=None", "010011NN=Custom", "110001AO=Custom"}
                ' The code's first six characters set the six check boxes in the order of the
                ' comment above; the seventh picks the edit button and the eighth the delete
                ' button. For example, "111001OO" turns on create, read, subfolders and visible,
                ' and sets edit and delete to own, which must read Publishing Author.
                Dim boxes = role.Split("="c)(0)
                Dim checks = {p.Form.chkCreateItems, p.Form.chkReadItems, p.Form.chkCreateSubFolders, p.Form.chkFolderOwner, p.Form.chkFolderContact, p.Form.chkFolderVisible}
                For i = 0 To 5
                    checks(i).CheckState = If(boxes(i) = "1"c, CheckState.Checked, CheckState.Unchecked)
                Next
                Choose(boxes(6), p.Form.rdbEditNone, p.Form.rdbEditOwn, p.Form.rdbEditAll).Checked = True
                Choose(boxes(7), p.Form.rdbDeleteNone, p.Form.rdbDeleteOwn, p.Form.rdbDeleteAll).Checked = True
                ' Both the role box and the user's row in the list must follow the boxes, so a
                ' change that updates only one of them fails here.
                Assert.Equal(role.Split("="c)(1), p.Form.cmbRole.Text)
                Assert.Contains("Alice Archer=" & role.Split("="c)(1), Program.Rows(p.Form.lvwUserList))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Only "N" and "O" are tested; any other letter, such as "A", picks the all button.
    ''' </summary>
    Private Shared Function Choose(ByVal letter As Char, ByVal none As RadioButton, ByVal own As RadioButton, ByVal all As RadioButton) As RadioButton
        Return If(letter = "N"c, none, If(letter = "O"c, own, all))
    End Function

    <Fact>
    Public Sub RoleBoxSetsTheNamedRoleAndCustomIsSavedFlagByFlag()
        Using p = OnInbox()
            p.SelectUser("Alice Archer")
            ' Picking Contributor must set the boxes to that role: create on, read off. The three
            ' changes after it leave no named role, so the box must switch to Custom.
            p.Form.cmbRole.SelectedItem = "Contributor"
            Assert.True(p.Form.chkCreateItems.Checked)
            Assert.False(p.Form.chkReadItems.Checked)
            p.Form.chkReadItems.CheckState = CheckState.Checked
            p.Form.chkFolderContact.CheckState = CheckState.Checked
            p.Form.rdbEditOwn.Checked = True
            Assert.Equal("Custom", p.Form.cmbRole.Text)
            p.Invoke("SaveChanges")
            ' Custom is saved as the OR of each flag now set: 1 + 2 + 8 + 512 + 1024 = 1547 in the
            ' copied organization file.
            Assert.Equal(&H1 Or &H2 Or &H8 Or &H200 Or &H400, p.Rights("Mailbox[admin]", Inbox, "alice"))
            Assert.Contains("Alice Archer=Custom", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveKeepsTheListAndItsArrayInStep()
        Using p = OnInbox()
            ' The list is emptied one user at a time. After each removal, the form's array and the
            ' list view must name the same users in any order.
            For Each name In {"Default", "Sales Team", "Alice Archer", "Anonymous"}
                p.SelectUser(name)
                p.Form.cmdRemove.PerformClick()
                Assert.DoesNotContain(name, p.AceNames("FldrAces"))
                Assert.Equal(p.AceNames("FldrAces").OrderBy(Function(n) n), p.Form.lvwUserList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(n) n))
            Next
            ' Once the last user is gone, the form must flag its array as empty.
            Assert.True(CBool(p.Field("bFldrAceEmpty")))
        End Using
    End Sub

    <Fact>
    Public Sub OperationsAddOnlyModifyOnlyOrOverwriteAndKeepTheCurrentUserOwner()
        For Each operation In {"Add missing users only", "Modify listed users only", "Overwrite all permissions"}
            ' Each operation gets a new Program, and so a fresh organization file, so one run's
            ' writes cannot change the next run's expected rights.
            Using p As New Program()
                p.ClickItem("grpMailbox", "btnMultipleFoldersM")
                p.SelectNode("Mailbox - Administrator", "Inbox")
                p.Form.mnuGetFldrRights.PerformClick()
                ' The answer is armed before cmdAdd is clicked, because the click blocks while the
                ' modal address book is open and only the timer can close it.
                Program.AnswerAddressBook("Bob Baker", "Administrator")
                p.Form.cmdAdd.PerformClick()
                p.SelectUser("Bob Baker")
                p.Form.cmbRole.SelectedItem = "Reviewer"
                p.Form.cboOperation.SelectedIndex = p.Form.cboOperation.FindStringExact(operation)
                If operation.StartsWith("Overwrite") Then
                    ' Default off the list keeps its own rights: overwrite never deletes it.
                    p.SelectUser("Default")
                    p.Form.cmdRemove.PerformClick()
                End If
                p.Node("Mailbox - Administrator", "Calendar").Checked = True
                p.Invoke("SaveChanges")
                ' Under Add, entries the Calendar already has stay as they are (bob keeps 1027)
                ' and missing users are added. Under Modify, only users the Calendar already lists
                ' are rewritten, and no one is added. A value left empty after "=" means the user
                ' must have no entry.
                Dim expected = If(operation.StartsWith("Add"), {"Default=1025", "bob=1027", "alice=1025", "sales=1051", "admin=2043"},
                               If(operation.StartsWith("Modify"), {"Default=1024", "bob=1025", "alice=", "sales=", "admin="},
                                  {"Default=1025", "bob=1025", "alice=1025", "sales=1051", "admin=2043"}))
                p.AssertRights("Mailbox[admin]", Calendar, expected)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub UnreadableFolderDisablesEditingWithoutLogging()
        Dim logs = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Logs")
        Using p As New Program()
            p.ClickItem("grpPublic", "btnSingleFolderP")
            p.SelectNode("Public Folders", "Company")
            Assert.True(p.Form.cmdAdd.Enabled)
            ' The log files' total size is taken before the unreadable folder is selected. An
            ' equal total afterwards shows that selecting it wrote nothing.
            Dim logged = If(Directory.Exists(logs), Directory.GetFiles(logs).Sum(Function(f) New FileInfo(f).Length), 0)
            p.SelectNode("Public Folders", "HR Confidential")
            Assert.False(p.Form.cmdAdd.Enabled)
            Assert.False(p.Form.cmbRole.Enabled)
            Assert.Empty(p.Form.lvwUserList.Items)
            Assert.Equal(logged, If(Directory.Exists(logs), Directory.GetFiles(logs).Sum(Function(f) New FileInfo(f).Length), 0))
        End Using
    End Sub

    <Fact>
    Public Sub CheckLicenseWithoutKeyIsTrialButStillTrue()
        Using p As New Program()
            ' SetRegistry keeps the first values it sees, so Dispose restores the user and key
            ' code the test changes here.
            Program.SetRegistry("User", "tester")
            Program.SetRegistry("KeyCode", "")
            ' The title is cleared so the assertion below proves that CheckLicense writes it
            ' again.
            p.Form.Text = ""
            Assert.True(CBool(p.Invoke("CheckLicense")))
            Assert.Equal("Exchange Permission Manager (TRIAL MODE)", p.Form.Text)
            Assert.False(CBool(p.Field("bActive")))
        End Using
    End Sub

    <Fact>
    Public Sub LogRepeatsAnErrorOnceStopsAtTheCapAndPurgeRemovesOnlyOldLogs()
        Dim logs = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Logs")
        Dim today = Path.Combine(logs, "rules-" & Format(Date.Today, "MMddyyyy") & ".log")
        File.Delete(today)
        Dim errors As New cError
        ' The first two calls are identical and must be written once, so four calls leave three
        ' descriptions in the file.
        errors.LogErrors(Program.AppDir, "Rules", 5, "first", "frmEPM", "One")
        errors.LogErrors(Program.AppDir, "Rules", 5, "first", "frmEPM", "One")
        errors.LogErrors(Program.AppDir, "Rules", 6, "second", "frmEPM", "Two")
        errors.LogErrors(Program.AppDir, "Rules", 8, "other", "frmEPM", "Two")
        Assert.Equal(3, File.ReadAllText(today).Split({"Event Description:"}, StringSplitOptions.None).Length - 1)
        ' After the file is filled to 1024000 bytes, the next error must not be added, so the size
        ' stays the same.
        File.WriteAllText(today, New String("x"c, 1024000))
        errors.LogErrors(Program.AppDir, "Rules", 7, "third", "frmEPM", "Three")
        Assert.Equal(1024000, New FileInfo(today).Length)

        ' The old log is dated old by both its name and its write time, so PurgeLogs must delete
        ' it while keeping today's file.
        Dim old = Path.Combine(logs, "rules-01012000.log")
        File.WriteAllText(old, "")
        File.SetLastWriteTime(old, Date.Now.AddDays(-8))
        errors.PurgeLogs(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Rules")
        Assert.False(File.Exists(old))
        Assert.True(File.Exists(today))
        File.Delete(today)
    End Sub

End Class
