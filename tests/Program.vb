Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' frmEPM started as the program starts it, logged on to its own copy of the sample organization;
''' the registry values it changes are put back on Dispose.
''' </summary>
Friend NotInheritable Class Program
    Implements IDisposable

    Public Const RegPath As String = "HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN"
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared ReadOnly Saved As New Dictionary(Of String, Object)
    Private Shared ReadOnly Answers As New List(Of Timer)
    Public ReadOnly OrgFile As String
    Public ReadOnly Form As frmEPM

    Public Sub New(Optional ByVal mailbox As String = "admin")
        OrgFile = Path.Combine(Path.GetTempPath(), "evvelio-" & Guid.NewGuid().ToString("N") & ".xml")
        File.Copy(Path.Combine(AppDir, "EXCH01.xml"), OrgFile)
        SetRegistry("Mailbox", mailbox)
        SetRegistry("Server", OrgFile)
        Form = New frmEPM
        Form.Show()
        WaitFor(Function() Form.Text.EndsWith("(TRIAL MODE)"))
    End Sub

    Public Shared ReadOnly Property AppDir() As String
        Get
            Return Path.GetDirectoryName(GetType(frmEPM).Assembly.Location)
        End Get
    End Property

    ''' <summary>Sets a value under the program's key, keeping the first value seen for Dispose.</summary>
    Public Shared Sub SetRegistry(ByVal name As String, ByVal value As String)
        If Not Saved.ContainsKey(name) Then Saved(name) = My.Computer.Registry.GetValue(RegPath, name, Nothing)
        My.Computer.Registry.SetValue(RegPath, name, value)
    End Sub

    Public Shared Sub RestoreRegistry()
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegPath.Substring(RegPath.IndexOf("\") + 1))
            For Each item In Saved
                If item.Value Is Nothing Then key.DeleteValue(item.Key, False) Else key.SetValue(item.Key, item.Value)
            Next
        End Using
        Saved.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each timer In Answers
            timer.Dispose()
        Next
        Answers.Clear()
        If Not Form.IsDisposed Then Form.Close()
        Form.Dispose()
        RestoreRegistry()
        File.Delete(OrgFile)
    End Sub

    ''' <summary>Lets the message loop run for a while.</summary>
    Public Shared Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    Public Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > until
            Pump(20)
        Loop
        Assert.True(done(), "timed out")
    End Sub

    ''' <summary>Answers the first modal form that <paramref name="found"/> picks, once it shows.</summary>
    Public Shared Sub Answer(ByVal found As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        Answers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If open.Visible AndAlso found(open) Then
                                           timer.Dispose()
                                           answer(open)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box: its text goes to <paramref name="text"/>, then OK.</summary>
    Public Shared Sub AnswerMessage(ByVal text As Action(Of String))
        Answer(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f)
                   text(CStr(f.GetType().GetField("msgbox_text", Flags).GetValue(f)))
                   f.DialogResult = DialogResult.OK
               End Sub)
    End Sub

    ''' <summary>Answers the address book: moves the named entries to the chosen list, then OK.</summary>
    Public Shared Sub AnswerAddressBook(ParamArray names() As String)
        Answer(Function(f) f.Text = "Add Users",
               Sub(f)
                   Dim entries = DirectCast(f.Controls.Find("lstEntries", True)(0), ListBox)
                   For Each name In names
                       entries.SelectedItems.Add(entries.Items(entries.FindStringExact(name)))
                   Next
                   Click(f, "cmdTo")
                   Click(f, "cmdOK")
               End Sub)
    End Sub

    Public Shared Sub Click(ByVal parent As Control, ByVal name As String)
        DirectCast(parent.Controls.Find(name, True)(0), Button).PerformClick()
        Pump(50)
    End Sub

    ''' <summary>Clicks an item of the button bar: the group's header first, then the item.</summary>
    Public Sub ClickItem(ByVal group As String, ByVal item As String)
        Click(Form.ButtonBar1, group)
        Click(Form.ButtonBar1, item)
    End Sub

    Public Function Invoke(ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(frmEPM).GetMethod(name, Flags).Invoke(Form, args)
    End Function

    Public Property Field(ByVal name As String) As Object
        Get
            Return GetType(frmEPM).GetField(name, Flags).GetValue(Form)
        End Get
        Set(ByVal value As Object)
            GetType(frmEPM).GetField(name, Flags).SetValue(Form, value)
        End Set
    End Property

    ''' <summary>The user names of a right array of the form (FldrAces, FldrDeleteAces, FldrReportAces).</summary>
    Public Function AceNames(ByVal array As String) As String()
        Dim aces = DirectCast(Field(array), Array)
        If aces Is Nothing Then Return New String() {}
        Return aces.Cast(Of Object)().Select(Function(a) CStr(a.GetType().GetField("UserName").GetValue(a))).ToArray()
    End Function

    ''' <summary>The tree node whose path of texts is <paramref name="names"/>.</summary>
    Public Function Node(ParamArray names() As String) As TreeNode
        Dim nodes As TreeNodeCollection = Form.trvMain.Nodes
        Dim found As TreeNode = Nothing
        For Each name In names
            found = nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
            If found.Nodes.Count > 0 AndAlso found.Nodes(0).Text = "@DUMMY@" Then found.Expand()
            nodes = found.Nodes
        Next
        Return found
    End Function

    Public Sub SelectNode(ParamArray names() As String)
        Form.trvMain.SelectedNode = Node(names)
        Pump(50)
    End Sub

    ''' <summary>Name and role of every row of a list view.</summary>
    Public Shared Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & If(i.SubItems.Count > 1, "=" & i.SubItems(1).Text, "")).ToArray()
    End Function

    ''' <summary>Clicks a row as Mono does: the focus moves, the old rows lose the selection, then the row gets it.</summary>
    Public Sub SelectUser(ByVal name As String)
        Dim item = Form.lvwUserList.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name)
        item.Focused = True
        For Each selected In Form.lvwUserList.SelectedItems.Cast(Of ListViewItem)().ToArray()
            selected.Selected = False
        Next
        item.Selected = True
        Pump(50)
    End Sub

    ''' <summary>Every entry of FldrAces as its fields but Rights, the number a click recomputes from the flags.</summary>
    Public Function Aces() As String()
        Return DirectCast(Field("FldrAces"), Array).Cast(Of Object)().Select(Function(a) String.Join(",", a.GetType().GetFields().Where(Function(f) f.Name <> "Rights").Select(Function(f) CStr(f.GetValue(a))))).ToArray()
    End Function

    ''' <summary>A right mouse button press on a node; Mono raises NodeMouseClick only after the menu ran.</summary>
    Public Sub RightClick(ByVal node As TreeNode)
        Dim args As New MouseEventArgs(MouseButtons.Right, 1, node.Bounds.X + 2, node.Bounds.Y + 2, 0)
        GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(Form.trvMain, {args})
        Pump(50)
    End Sub

    ''' <summary>Asserts entries "user=rights" of a folder of the organization file; "user=" has none.</summary>
    Public Sub AssertRights(ByVal root As String, ByVal folder As String, ParamArray entries() As String)
        For Each entry In entries
            Dim user = entry.Split("="c)
            Assert.Equal(If(user(1) = "", Nothing, CType(CInt(user(1)), Integer?)), Rights(root, folder, user(0)))
        Next
    End Sub

    ''' <summary>
    ''' The rights of <paramref name="user"/> on a folder of the organization file, Nothing when it
    ''' has no entry; <paramref name="root"/> is "Mailbox[@alias]" or "PublicFolders".
    ''' </summary>
    Public Function Rights(ByVal root As String, ByVal folder As String, ByVal user As String) As Integer?
        Dim element = XDocument.Load(OrgFile).Root.Elements().First(Function(e) e.Name.LocalName & "[" & CStr(e.Attribute("alias")) & "]" = root OrElse e.Name.LocalName = root)
        For Each name In folder.Split("/"c).Where(Function(n) n <> "")
            element = element.Elements("Folder").First(Function(f) CStr(f.Attribute("name")) = name)
        Next
        Dim ace = element.Elements("Ace").FirstOrDefault(Function(a) CStr(a.Attribute("user")) = user)
        Return If(ace Is Nothing, Nothing, CType(CInt(ace.Attribute("rights")), Integer?))
    End Function
End Class
