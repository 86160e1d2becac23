Imports System.IO

''' <summary>One test a job of JOBS.md, through frmEPM as the program creates it.</summary>
Public Class JobTests

    <Fact>
    Public Sub Job01_StartShowsWelcomeTrialAndBar()
        Using p As New Program()
            Assert.Equal("Exchange Permission Manager (TRIAL MODE)", p.Form.Text)
            Assert.True(p.Form.Controls.GetChildIndex(p.Form.Panel2) < p.Form.Controls.GetChildIndex(p.Form.Panel1))
            Assert.Equal("admin", p.Form.txtMailbox.Text)
            Assert.Equal(p.OrgFile, p.Form.txtServer.Text)
            For Each key In {"grpWelcome", "btnWelcome", "grpMailbox", "grpPublic"}
                Assert.Single(p.Form.ButtonBar1.Controls.Find(key, True))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Job02_SaveStoresMailboxAndServerForNextLogonAndStart()
        Using p As New Program("nobody")
            p.Form.txtMailbox.Text = "carol"
            p.Form.cmdMailBoxSave.PerformClick()
            Assert.Equal("carol", My.Computer.Registry.GetValue(Program.RegPath, "Mailbox", Nothing))
            Assert.Equal(p.OrgFile, My.Computer.Registry.GetValue(Program.RegPath, "Server", Nothing))
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            Assert.Equal("Mailbox - Carol Clark", p.Form.trvMain.Nodes(0).Text)
            p.ClickItem("grpWelcome", "btnWelcome")
            Assert.True(p.Form.Controls.GetChildIndex(p.Form.Panel2) < p.Form.Controls.GetChildIndex(p.Form.Panel1))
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
            Program.SetRegistry("User", "")
            Program.SetRegistry("KeyCode", "")
            Dim messages As New List(Of String)
            Dim login As frmLogin = Nothing
            Program.Answer(Function(f) TypeOf f Is frmLogin,
                           Sub(f)
                               login = DirectCast(f, frmLogin)
                               login.txtPassword.Text = "made-up"
                               Program.AnswerMessage(AddressOf messages.Add)
                               login.cmdOK.PerformClick()
                               Program.Pump()
                               login.txtUserName.Text = "tester"
                               login.txtPassword.Text = ""
                               Program.AnswerMessage(AddressOf messages.Add)
                               login.cmdOK.PerformClick()
                               Program.Pump()
                               Assert.Same(login.txtPassword, login.ActiveControl)
                               login.txtPassword.Text = "made-up"
                               login.cmdOK.PerformClick()
                           End Sub)
            p.Form.mnuEnterActivation.PerformClick()
            Assert.Equal({"Invalid User Name, try again!", "Invalid KeyCode, try again!"}, messages)
            Assert.Equal("tester", My.Computer.Registry.GetValue(Program.RegPath, "User", Nothing))
            Assert.Equal("made-up", My.Computer.Registry.GetValue(Program.RegPath, "KeyCode", Nothing))
            p.Form.Text = ""
            Program.WaitFor(Function() p.Form.Text = "Exchange Permission Manager (TRIAL MODE)")

            Program.Answer(Function(f) TypeOf f Is frmLogin, Sub(f) DirectCast(f, frmLogin).cmdCancel.PerformClick())
            p.Form.mnuEnterActivation.PerformClick()
            Assert.False(Application.OpenForms.OfType(Of frmLogin)().Any(Function(f) f.Visible))
            Program.DisposeWithOwned(login)
        End Using
    End Sub

    <Fact>
    Public Sub Job04_SingleMailboxFolderListsAndEditsEntries()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            Assert.Equal({"Mailbox - Administrator", "Mailbox - Carol Clark"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal(1, p.Node("Mailbox - Administrator", "Calendar").ImageIndex)
            Assert.Equal("Projects", p.Node("Mailbox - Administrator", "Inbox", "Projects").Text)
            p.SelectNode("Mailbox - Administrator", "Inbox")
            Assert.Equal({"Alice Archer=Reviewer", "Anonymous=None", "Default=None", "Sales Team=Author"}, Program.Rows(p.Form.lvwUserList).OrderBy(Function(r) r))
            p.SelectUser("Alice Archer")
            Assert.True(p.Form.chkReadItems.Checked)
            Assert.False(p.Form.chkCreateItems.Checked)
            Assert.Equal("Reviewer", p.Form.cmbRole.Text)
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
            Assert.Equal({"Company", "Projects", "HR Confidential"}, p.Node("Public Folders").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("Public Folders", "Company", "Announcements")
            Assert.Contains("Alice Archer=Publishing Editor", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub Job06_SystemFoldersShowNonIpmSubtree()
        Using p As New Program()
            p.ClickItem("grpPublic", "btnSystemFoldersP")
            Assert.Equal({"SCHEDULE+ FREE BUSY", "OFFLINE ADDRESS BOOK", "EFORMS REGISTRY"}, p.Node("System Folders").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("System Folders", "EFORMS REGISTRY")
            Assert.Contains("Default=Owner", Program.Rows(p.Form.lvwUserList))
        End Using
    End Sub

    <Fact>
    Public Sub Job07_FolderTypeShowsThatDefaultFolderOfEachMailbox()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnSingleFolderM")
            p.Form.cboFolderType.SelectedIndex = p.Form.cboFolderType.FindStringExact("Calendar")
            Program.Pump()
            Assert.Equal({"Mailbox - Administrator - Calendar", "Mailbox - Carol Clark - Calendar"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.Form.cboFolderType.SelectedIndex = 0
            Program.Pump()
            Assert.Equal("Mailbox - Administrator", p.Form.trvMain.Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Job08_AddMailboxExpandsListsSkipsOpenOnesAndRemoveDropsDelegate()
        Using p As New Program()
            p.ClickItem("grpMailbox", "btnMultipleFoldersM")
            Program.AnswerAddressBook("Carol Clark", "Sales Team")
            p.Form.cmdAddMailbox.PerformClick()
            Assert.Equal({"Mailbox - Administrator", "Mailbox - Carol Clark", "Mailbox - Alice Archer", "Mailbox - Bob Baker"}, p.Form.trvMain.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            p.SelectNode("Mailbox - Alice Archer")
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
            Program.AnswerAddressBook("Bob Baker", "Alice Archer")
            p.Form.cmdAdd.PerformClick()
            Assert.Equal(1, Program.Rows(p.Form.lvwUserList).Count(Function(r) r = "Bob Baker=None"))
            Assert.Equal(1, Program.Rows(p.Form.lvwUserList).Count(Function(r) r.StartsWith("Alice Archer")))
            p.SelectUser("Bob Baker")
            p.Form.cmdRemove.PerformClick()
            Assert.DoesNotContain("Bob Baker=None", Program.Rows(p.Form.lvwUserList))
            Assert.DoesNotContain("Bob Baker", p.AceNames("FldrAces"))
        End Using
    End Sub

End Class
