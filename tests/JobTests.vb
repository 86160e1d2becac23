Imports System.IO

''' <summary>One test a job of JOBS.md, through frmEPM as the program creates it.</summary>
Public Class JobTests

    ''' <summary>
    ''' Starting with no arguments must give the trial title and put the welcome panel in front. In
    ''' Controls a lower child index means nearer the top of the z-order, so Panel2 must come before
    ''' Panel1.
    ''' </summary>
    <Fact>
    Public Sub Job01_StartShowsWelcomeTrialAndBar()
        ' Using disposes the Program at the end of the job even when an assertion throws, so every
        ' job starts from its own form.
        Using p As New Program()
            Assert.Equal("Exchange Permission Manager (TRIAL MODE)", p.Form.Text)
            Assert.True(p.Form.Controls.GetChildIndex(p.Form.Panel2) < p.Form.Controls.GetChildIndex(p.Form.Panel1))
            Assert.Equal("admin", p.Form.txtMailbox.Text)
            ' The server box must hold p.OrgFile, the same file that later jobs load as XML, edit
            ' and check.
            Assert.Equal(p.OrgFile, p.Form.txtServer.Text)
            For Each key In {"grpWelcome", "btnWelcome", "grpMailbox", "grpPublic"}
                ' Find with True also searches nested children. Assert.Single then requires
                ' exactly one control per key, so a missing or duplicated group or button fails
                ' the job.
                Assert.Single(p.Form.ButtonBar1.Controls.Find(key, True))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Job02_SaveStoresMailboxAndServerForNextLogonAndStart()
        ' With "nobody" as the starting mailbox, the single-folder view must open with no tree
        ' nodes. That empty state is what the save below repairs.
        Using p As New Program("nobody")
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            Assert.Empty(p.Form.trvMain.Nodes)
            p.ClickItem("grpWelcome", "btnWelcome")
            p.Form.txtMailbox.Text = "carol"
            p.Form.cmdMailBoxSave.PerformClick()
            ' Save must write both values under RegPath. The server goes back unchanged as the
            ' OrgFile path.
            Assert.Equal("carol", My.Computer.Registry.GetValue(Program.RegPath, "Mailbox", Nothing))
            Assert.Equal(p.OrgFile, My.Computer.Registry.GetValue(Program.RegPath, "Server", Nothing))
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            ' The reopened tree must use the new alias. The root shows a display name rather than
            ' the alias itself.
            Assert.Equal("Mailbox - Carol Clark", p.Form.trvMain.Nodes(0).Text)
            p.ClickItem("grpWelcome", "btnWelcome")
            Assert.True(p.Form.Controls.GetChildIndex(p.Form.Panel2) < p.Form.Controls.GetChildIndex(p.Form.Panel1))
            ' A second form created afterwards must read the stored mailbox on start. WaitFor
            ' polls because the value is not assumed to be set by the time Show returns.
            Using nextStart As New frmEPM
                nextStart.Show()
                Program.WaitFor(Function() nextStart.txtMailbox.Text = "carol")
                nextStart.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Job03_ActivateChecksNameThenKeyAndStaysTrialWithMadeUpKey()
        Using p As New Program()
            ' Clearing both stored values makes activation start with no saved name or key.
            Program.SetRegistry("User", "")
            Program.SetRegistry("KeyCode", "")
            Dim messages As New List(Of String)
            Dim login As frmLogin = Nothing
            ' The handler drives one login dialog through three submits: a password with no name,
            ' a name with no password, then both. The expected messages show that the name is
            ' checked before the key.
            Program.Answer(Function(f) TypeOf f Is frmLogin,
                           Sub(f)
                               login = DirectCast(f, frmLogin)
                               login.txtPassword.Text = "made-up"
                               ' A message answer is armed before each submit that should raise
                               ' one. The third submit arms none, so any message there would go
                               ' unanswered.
                               Program.AnswerMessage(AddressOf messages.Add)
                               login.cmdOK.PerformClick()
                               Program.Pump()
                               login.txtUserName.Text = "tester"
                               login.txtPassword.Text = ""
                               Program.AnswerMessage(AddressOf messages.Add)
                               login.cmdOK.PerformClick()
                               Program.Pump()
                               ' After the empty-key rejection, focus must go back to the password
                               ' box.
                               Assert.Same(login.txtPassword, login.ActiveControl)
                               login.txtPassword.Text = "made-up"
                               login.cmdOK.PerformClick()
                           End Sub)
            p.Form.mnuEnterActivation.PerformClick()
            ' Only the first two submits produce text, in this order. The third is accepted and
            ' stores both values even though the key is made up.
            Assert.Equal({"Invalid User Name, try again!", "Invalid KeyCode, try again!"}, messages)
            Assert.Equal("tester", My.Computer.Registry.GetValue(Program.RegPath, "User", Nothing))
            Assert.Equal("made-up", My.Computer.Registry.GetValue(Program.RegPath, "KeyCode", Nothing))
            ' Blanking the title and waiting for it to return checks that the form rewrites it on
            ' its own. It still says trial because the stored key is not a real one.
            p.Form.Text = ""
            Program.WaitFor(Function() p.Form.Text = "Exchange Permission Manager (TRIAL MODE)")

            Program.Answer(Function(f) TypeOf f Is frmLogin, Sub(f) DirectCast(f, frmLogin).cmdCancel.PerformClick())
            p.Form.mnuEnterActivation.PerformClick()
            ' Cancel must leave no visible login form behind.
            Assert.False(Application.OpenForms.OfType(Of frmLogin)().Any(Function(f) f.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub Job04_SingleMailboxFolderListsAndEditsEntries()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            ' Both mailboxes appear as roots, in this order.
            Assert.Equal({"Mailbox - Administrator", "Mailbox - Carol Clark"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal(1, p.Node("Mailbox - Administrator", "Calendar").ImageIndex)
            Assert.Equal("Projects", p.Node("Mailbox - Administrator", "Inbox", "Projects").Text)
            p.SelectNode("Mailbox - Administrator", "Inbox")
            Dim rows = Program.Rows(p.Form.lvwUserList)
            ' Rows are read as name=role and sorted here, so only their content is checked, not
            ' their order.
            Assert.Equal({"Alice Archer=Reviewer", "Anonymous=None", "Default=None", "Sales Team=Author"}, rows.OrderBy(Function(r) r))
            Dim entries = p.Aces()
            ' Selecting users in mixed order, with one repeated, must show each role in cmbRole.
            ' The checks after the loop require that selecting changes neither the list rows nor
            ' the entry array.
            For Each row In {"Sales Team=Author", "Alice Archer=Reviewer", "Anonymous=None", "Sales Team=Author"}
                p.SelectUser(row.Split("="c)(0))
                Assert.Equal(row.Split("="c)(1), p.Form.cmbRole.Text)
            Next
            Assert.Equal(rows, Program.Rows(p.Form.lvwUserList))
            Assert.Equal(entries, p.Aces())
            p.SelectUser("Alice Archer")
            Assert.True(p.Form.chkReadItems.Checked)
            Assert.False(p.Form.chkCreateItems.Checked)
            Assert.Equal("Reviewer", p.Form.cmbRole.Text)
            ' Choosing Editor must rewrite the row and set the edit-all option. The menu then sets
            ' Owner. Clearing one single right afterwards turns both the row and the combo into
            ' Custom.
            p.Form.cmbRole.SelectedItem = "Editor"
            Assert.Contains("Alice Archer=Editor", Program.Rows(p.Form.lvwUserList))
            Assert.True(p.Form.rdbEditAll.Checked)
            p.Form.mnuRoleOwner.PerformClick()
            Assert.Contains("Alice Archer=Owner", Program.Rows(p.Form.lvwUserList))
            p.Form.chkFolderContact.CheckState = CheckState.Unchecked
            Assert.Contains("Alice Archer=Custom", Program.Rows(p.Form.lvwUserList))
            Assert.Equal("Custom", p.Form.cmbRole.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Job05_SinglePublicFolderUsesIpmSubtree()
        Using p As New Program()
            p.ClickItem("grpPublic", "btnSingleFolderP")
            ' The public tree lists the top-level folders under its root in this order.
            Assert.Equal({"Company", "Projects", "HR Confidential"}, p.Node("Public Folders").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("Public Folders", "Company", "Announcements")
            Assert.Contains("Alice Archer=Publishing Editor", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub Job06_SystemFoldersShowNonIpmSubtree()
        Using p As New Program()
            p.ClickItem("grpPublic", "btnSystemFoldersP")
            ' The system view shows its own root and these three children, not the public folders.
            Assert.Equal({"SCHEDULE+ FREE BUSY", "OFFLINE ADDRESS BOOK", "EFORMS REGISTRY"}, p.Node("System Folders").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("System Folders", "EFORMS REGISTRY")
            Assert.Contains("Default=Owner", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub Job07_FolderTypeShowsThatDefaultFolderOfEachMailbox()
        Using p As New Program()
            Dim org = System.Xml.Linq.XDocument.Load(p.OrgFile)
            ' Removing one mailbox's Tasks folder from the org file before opening makes the Tasks
            ' filter below return only the other mailbox.
            org.Descendants("Mailbox").First(Function(m) CStr(m.Attribute("alias")) = "carol").Descendants("Folder").First(Function(f) CStr(f.Attribute("name")) = "Tasks").Remove()
            org.Save(p.OrgFile)
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            ' The filter combo must sit wholly above the tree.
            Assert.True(p.Form.cboFolderType.Bottom <= p.Form.trvMain.Top)
            p.Form.cboFolderType.SelectedIndex = p.Form.cboFolderType.FindStringExact("Calendar")
            Program.Pump()
            ' Filtering by type rebuilds the roots as "mailbox - type", one per mailbox that has
            ' that folder. Index 0 brings back the plain mailbox roots.
            Assert.Equal({"Mailbox - Administrator - Calendar", "Mailbox - Carol Clark - Calendar"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.Form.cboFolderType.SelectedIndex = p.Form.cboFolderType.FindStringExact("Tasks")
            Program.Pump()
            Assert.Equal({"Mailbox - Administrator - Tasks"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.Form.cboFolderType.SelectedIndex = 0
            Program.Pump()
            Assert.Equal("Mailbox - Administrator", p.Form.trvMain.Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Job08_AddMailboxExpandsListsSkipsOpenOnesAndRemoveDropsDelegate()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnMultipleFoldersM")
            ' Two entries are picked: a mailbox that is already open and a team. The expected
            ' roots show the open one is not added twice, and the team adds its members' mailboxes
            ' in this order.
            Program.AnswerAddressBook("Carol Clark", "Sales Team")
            p.Form.cmdAddMailbox.PerformClick()
            Assert.Equal({"Mailbox - Administrator", "Mailbox - Carol Clark", "Mailbox - Alice Archer", "Mailbox - Bob Baker"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("Mailbox - Alice Archer")
            ' Removing the selected root must also remove that alias's Delegate element from the
            ' org file, leaving the other two aliases in order.
            p.Form.cmdRemoveMailbox.PerformClick()
            Assert.Equal({"Mailbox - Administrator", "Mailbox - Carol Clark", "Mailbox - Bob Baker"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal({"carol", "bob"}, System.Xml.Linq.XDocument.Load(p.OrgFile).Descendants("Delegate").Select(Function(d) CStr(d.Attribute("alias"))))
        End Using
    End Sub

    <Fact>
    Public Sub Job09_AddPicksNewUsersAsNoneOnceAndRemoveDropsFocusedUser()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            p.SelectNode("Mailbox - Administrator", "Inbox")
            ' One pick is new and one is already listed. The new user must appear exactly once as
            ' None, and the listed user must not gain a second row.
            Program.AnswerAddressBook("Bob Baker", "Alice Archer")
            p.Form.cmdAdd.PerformClick()
            Assert.Equal(1, Program.Rows(p.Form.lvwUserList).Count(Function(r) r = "Bob Baker=None"))
            Assert.Equal(1, Program.Rows(p.Form.lvwUserList).Count(Function(r) r.StartsWith("Alice Archer")))
            p.SelectUser("Bob Baker")
            ' Remove acts on the focused row. The user must go from both the list and the FldrAces
            ' array, which AceNames reads by field name.
            p.Form.cmdRemove.PerformClick()
            Assert.Equal({"Alice Archer=Reviewer", "Anonymous=None", "Default=None", "Sales Team=Author"}, Program.Rows(p.Form.lvwUserList))
            Assert.DoesNotContain("Bob Baker", p.AceNames("FldrAces"))
        End Using
    End Sub

    <Fact>
    Public Sub Job10_ApplyOneFolderIsTrialOnlyAndSaveChangesRewritesTheFolder()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            p.SelectNode("Mailbox - Administrator", "Inbox")
            Program.AnswerAddressBook("Bob Baker")
            p.Form.cmdAdd.PerformClick()
            p.SelectUser("Alice Archer")
            p.Form.cmbRole.SelectedItem = "Editor"
            Dim message As String = Nothing
            ' In trial mode Apply must show a message mentioning TRIAL mode and write nothing:
            ' alice keeps 1025, the value the next job pairs with Reviewer, and bob has no entry.
            Program.AnswerMessage(Sub(text) message = text)
            p.Form.cmdApply.PerformClick()
            Assert.Contains("TRIAL mode", message)
            Assert.Equal(1025, p.Rights("Mailbox[admin]", "Top of Information Store/Inbox", "alice"))
            Assert.Null(p.Rights("Mailbox[admin]", "Top of Information Store/Inbox", "bob"))

            ' Default off the list keeps its own rights.
            p.SelectUser("Default")
            p.Form.cmdRemove.PerformClick()
            ' SaveChanges called by name writes the list even in trial mode. The numbers pair with
            ' roles as listed: None 1024, Reviewer 1025, Author 1051, Editor 1147, Owner 2043.
            p.Invoke("SaveChanges")
            p.AssertRights("Mailbox[admin]", "Top of Information Store/Inbox", "Default=1024", "alice=1147", "sales=1051", "bob=1024", "admin=2043")
            ' After the save the current user shows in the list as Owner.
            Assert.Contains("Administrator=Owner", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub Job11_ApplyManyFoldersGivesEveryCheckedFolderTheList()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnMultipleFoldersM")
            p.SelectNode("Mailbox - Administrator", "Inbox")
            p.Form.mnuGetFldrRights.PerformClick()
            Program.AnswerAddressBook("Bob Baker")
            p.Form.cmdAdd.PerformClick()
            p.SelectUser("Bob Baker")
            p.Form.cmbRole.SelectedItem = "Reviewer"
            p.Node("Mailbox - Administrator", "Calendar").Checked = True
            p.Node("Mailbox - Administrator", "Contacts").Checked = True
            ' The flag is set by hand before each direct save, so the values read after each save
            ' come from SaveChanges itself.
            p.Field("bPermission") = True
            p.Invoke("SaveChanges")
            ' Each checked folder receives the whole list, bob included at 1025, while the
            ' unchecked Tasks folder is expected without rights for bob.
            For Each folder In {"Calendar", "Contacts"}
                p.AssertRights("Mailbox[admin]", "Top of Information Store/" & folder, "Default=1024", "alice=1025", "sales=1051", "bob=1025", "admin=2043")
            Next
            p.AssertRights("Mailbox[admin]", "Top of Information Store/Tasks", "bob=")
            ' The mailbox save leaves the flag True, whereas the public-folder save below leaves
            ' it False.
            Assert.True(CBool(p.Field("bPermission")))

            p.ClickItem("grpPublic", "btnMultipleFoldersP")
            p.SelectNode("Public Folders", "Company")
            p.Form.mnuGetFldrRights.PerformClick()
            p.Node("Public Folders", "HR Confidential").Checked = True
            p.Field("bPermission") = True
            p.Invoke("SaveChanges")
            Assert.False(CBool(p.Field("bPermission")))
        End Using
    End Sub

    <Fact>
    Public Sub Job12_DeleteRemovesListedUsersFromCheckedFoldersButNeverTheCurrentUser()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnDeleteM")
            Program.AnswerAddressBook("Alice Archer", "Administrator")
            p.Form.cmdAddRemove.PerformClick()
            ' The removal list holds both picked users.
            Assert.Equal({"Administrator", "Alice Archer"}, Program.Rows(p.Form.lvwUserListRemove).OrderBy(Function(r) r))
            p.SelectNode("Mailbox - Carol Clark", "Inbox")
            p.Form.mnuGetFldrRights.PerformClick()
            ' Reading the second mailbox's Inbox first shows the current user there as Owner,
            ' which the deletion must leave in place.
            Assert.Contains("Administrator=Owner", Program.Rows(p.Form.lvwSelectedFolder))
            p.Node("Mailbox - Administrator", "Inbox").Checked = True
            p.Node("Mailbox - Carol Clark", "Inbox").Checked = True
            ' Deleting across both checked Inbox folders removes alice and keeps the team at 1051.
            ' The current user stays at 2043 on the other mailbox's Inbox even though it is listed
            ' for removal.
            p.Invoke("SaveChanges")
            Assert.Null(p.Rights("Mailbox[admin]", "Top of Information Store/Inbox", "alice"))
            Assert.Equal(1051, p.Rights("Mailbox[admin]", "Top of Information Store/Inbox", "sales"))
            Assert.Equal(2043, p.Rights("Mailbox[carol]", "Top of Information Store/Inbox", "admin"))
        End Using
    End Sub

    <Fact>
    Public Sub Job13_ReportListsFolderRightsForAllUsersOrTheListedOnes()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnReportsM")
            Program.AnswerAddressBook("Bob Baker")
            p.Form.cmdAddReport.PerformClick()
            ' Adding a report user clears the all-users box.
            Assert.False(p.Form.chkAllUsers.Checked)
            p.Invoke("FillFolders", True)
            Dim report = Path.GetTempFileName()
            For Each root As TreeNode In p.Form.trvMain.Nodes
                ' Every root is printed into one file. Each folder line starts with \\ and its
                ' path; below it come tab-indented "user : role" lines and double-tab right names
                ' padded to a fixed width with YES or NO.
                p.Invoke("PrintReport", root, report, True, "", "")
            Next
            Dim text = File.ReadAllText(report)
            Assert.Contains("\\Mailbox - Administrator\Inbox" & vbCrLf & vbTab & "Default : None" & vbCrLf, text)
            Assert.Contains(vbTab & "Alice Archer : Reviewer" & vbCrLf & vbTab & vbTab & "CreateItems      NO" & vbCrLf & vbTab & vbTab & "ReadItems        YES", text)
            Assert.Contains("\\Mailbox - Carol Clark\Inbox\Projects", text)

            File.Delete(report)
            p.Node("Mailbox - Administrator", "Inbox").Checked = True
            ' The save dialog is answered by finding its combo by its default file name and
            ' putting the temp path in its place.
            Program.Answer(Function(f) f.Text = "Save Folder Permissions File",
                           Sub(f)
                               f.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "MailboxFolderPermissions.TXT").Text = report
                               f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                           End Sub)
            ' With a user listed, the report covers only checked folders and prefixes each folder
            ' line with that user's name. That is why the unchecked Calendar and the unlisted
            ' alice must not appear.
            p.Invoke("Generate_Report", CShort(1))
            text = File.ReadAllText(report)
            Assert.Contains("Bob Baker - \\Mailbox - Administrator\Inbox" & vbCrLf & vbTab & "Sales Team : Author", text)
            Assert.DoesNotContain("Alice Archer", text)
            Assert.DoesNotContain("Calendar", text)
            File.Delete(report)
        End Using
    End Sub

    <Fact>
    Public Sub Job14_TreeMenusReadCheckExpandAndClear()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnMultipleFoldersM")
            p.SelectNode("Mailbox - Administrator")
            ' Check and uncheck cascade through every level; Projects sits two levels down. Expand
            ' opens inner nodes as well, and collapse closes the root.
            p.Form.mnuCheckAllChildren.PerformClick()
            Assert.True(p.Node("Mailbox - Administrator").Checked)
            Assert.True(p.Node("Mailbox - Administrator", "Inbox", "Projects").Checked)
            p.Form.mnuUncheckAllChildren.PerformClick()
            Assert.False(p.Node("Mailbox - Administrator", "Inbox", "Projects").Checked)
            p.Form.mnuExpandAllChildren.PerformClick()
            Assert.True(p.Node("Mailbox - Administrator", "Inbox").IsExpanded)
            p.Form.mnuCollapseAllChildren.PerformClick()
            Assert.False(p.Node("Mailbox - Administrator").IsExpanded)
            p.Node("Mailbox - Administrator").Checked = True
            p.Node("Mailbox - Carol Clark").Checked = True
            p.Node("Mailbox - Administrator", "Inbox", "Projects").Checked = True
            ' Clearing must reach checked nodes at any depth, not only roots.
            p.Form.mnuClearChecked.PerformClick()
            Assert.False(p.Form.trvMain.Nodes.Cast(Of TreeNode)().Any(Function(n) n.Checked))
            Assert.False(p.Node("Mailbox - Administrator", "Inbox", "Projects").Checked)
            p.Node("Mailbox - Administrator").Expand()
            ' A right-click picks the node for the context menu, so rights are read from Inbox
            ' rather than from the selected root.
            p.RightClick(p.Node("Mailbox - Administrator", "Inbox"))
            p.Form.mnuGetFldrRights.PerformClick()
            Assert.Contains("Sales Team=Author", Program.Rows(p.Form.lvwUserList))

            p.ClickItem("grpMailbox", "btnSingleFolderM")
            p.SelectNode("Mailbox - Administrator")
            ' In the single-folder view the menus act on the right-clicked root, not the selected
            ' one.
            p.RightClick(p.Node("Mailbox - Carol Clark"))
            p.Form.mnuExpandAllChildrenSingle.PerformClick()
            Assert.True(p.Node("Mailbox - Carol Clark", "Inbox").IsExpanded)
            p.Form.mnuCollapseAllChildrenSingle.PerformClick()
            Assert.False(p.Node("Mailbox - Carol Clark").IsExpanded)
        End Using
    End Sub

    <Fact>
    Public Sub Job15_HelpFileBesideProgramAndAboutShowsLicenceState()
        Using p As New Program()
            p.Form.mnuHelpFile.PerformClick()
            ' The help path must be EPM.htm in the program directory, and the file must exist.
            Assert.Equal(Path.Combine(Program.AppDir, "EPM.htm"), p.Field("sChmFile"))
            Assert.True(File.Exists(CStr(p.Field("sChmFile"))))
            Dim shown As String() = Nothing
            Dim about As frmAbout = Nothing
            Program.Answer(Function(f) TypeOf f Is frmAbout,
                           Sub(f)
                               about = DirectCast(f, frmAbout)
                               shown = {about.lblTitle.Text, about.lblVersion.Text, about.lblLicenseInfo.Text, about.lblState.Text}
                               about.cmdOK.PerformClick()
                           End Sub)
            p.Form.mnuAbout.PerformClick()
            ' The about box shows title, version, licence heading and trial state, and it must be
            ' disposed once OK closes it.
            Assert.Equal({My.Application.Info.Title, "Version " & My.Application.Info.Version.ToString(), "License Information", "TRIAL MODE"}, shown)
            Assert.True(about.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Job16_ExitClosesTheWindowAndLogsOff()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            Dim session = DirectCast(p.Field("mRDOSession"), Redemption.RDOSession)
            ' Opening a mailbox view must leave the session with at least one store.
            Assert.True(session.Stores.Count > 0)
            Dim message As Form = Nothing
            Program.Answer(Function(f) TypeOf f Is frmLogin,
                           Sub(f)
                               Program.Answer(Function(m) m.GetType().Name = "MessageBoxForm",
                                              Sub(m)
                                                  message = m
                                                  m.DialogResult = DialogResult.OK
                                              End Sub)
                               DirectCast(f, frmLogin).cmdOK.PerformClick()
                               DirectCast(f, frmLogin).cmdCancel.PerformClick()
                           End Sub)
            p.Form.mnuEnterActivation.PerformClick()
            p.Form.mnuExit.PerformClick()
            ' Exit hides the form. The message box from activation must no longer be owned by
            ' anything.
            Assert.False(p.Form.Visible)
            ' Mono finalizes a form left owned after its owner, and the process then ends in an exception.
            Assert.Null(message.Owner)
            ' Reading Stores after exit must throw COMException, showing the session was logged
            ' off.
            Assert.Throws(Of Runtime.InteropServices.COMException)(Function() session.Stores)
        End Using
    End Sub

    <Fact>
    Public Sub Job17_ErrorsGoToTheDailyLog()
        Dim logs = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Logs")
        Dim today = Path.Combine(logs, My.Application.Info.Title.ToLower() & "-" & Format(Date.Today, "MMddyyyy") & ".log")
        ' The day's log is deleted first, so only this run's entries are counted.
        File.Delete(today)
        Using p As New Program("nobody")
            p.ClickItem("grpMailbox", "btnSingleFolderM")
        End Using
        Dim text = File.ReadAllText(today)
        ' Splitting on the procedure name gives one more piece than there are matches. Subtracting
        ' one therefore requires exactly one logged RDO_Session error.
        Assert.Equal(1, text.Split({"Procedure Name: RDO_Session"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Event Number: -2147221231", text)
    End Sub

    <Fact>
    Public Sub Job18_KeyCodingRoundTripsAndStripsNulls()
        Dim coding As New cEncryptDecrypt
        Dim encrypted = coding.EncryptString128Bit("text to keep", "tester")
        Assert.NotEqual("text to keep", encrypted)
        Assert.Equal("text to keep", coding.DecryptString128Bit(encrypted, "tester"))
        ' Decrypting with a different key must not give back the plain text.
        Assert.NotEqual("text to keep", coding.DecryptString128Bit(encrypted, "someone else"))
        ' Every null character is removed, wherever it sits and however many run together.
        Assert.Equal("abc", coding.StripNullCharacters("a" & vbNullChar & "bc" & vbNullChar & vbNullChar))
    End Sub

    <Fact>
    Public Sub Job19_GetPropIdGivesTagsNamedPropertiesOrNothing()
        Assert.Equal(CDOConstants.CdoPR_SUBJECT, GetPropId("Subject"))
        Assert.Equal("{0320060000000000C000000000000046}0x8110", GetPropId("ActualWork"))
        Assert.Equal("{0320060000000000C000000000000046}0x8103", GetPropId("TeamTask"))
        Assert.Equal("{0A20060000000000C000000000000046}0x8700", GetPropId("Type"))
        ' The lookup is case-sensitive: a lower-case name gives Nothing instead of a tag.
        Assert.Null(GetPropId("subject"))
    End Sub

End Class
