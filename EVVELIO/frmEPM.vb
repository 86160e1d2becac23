Option Explicit On

Imports System.Runtime.CompilerServices
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports Redemption


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

    ' Version: 1.0.2253.15292

    ' These object variables can be used by any routine or multiple forms, etc.
    Private belnorelError As cError  ' Custom Error class instance level object variable

    ''' <summary>
    ''' The Redemption session starts as Nothing; every call through it needs an assignment first.
    ''' </summary>
    Private mRDOSession As RDOSession
    ''' <summary>
    ''' The path names no hive, so it only resolves once it is opened under a base RegistryKey.
    ''' </summary>
    Private Const c_RegPath As String = "SOFTWARE\BELNOREL Tech\EXPERMAN"

    ' Right arrays
    Private FldrAces() As MRHACE
    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until ReDim; UBound on a Nothing
    ''' array throws ArgumentNullException.
    ''' </summary>
    Private FldrDeleteAces() As MRHACE
    Private FldrReportAces() As MRHACE

    ''' <summary>
    ''' String fields start as Nothing rather than an empty string; VB equality treats Nothing = ""
    ''' as True, but calling a member on it throws.
    ''' </summary>
    Private sChmFile As String  'help
    Private sHelpFile As String  'help

    Private m_Btn As String
    ' Excel Version
    Private iExLoadType As Short

    ' apply results
    Private bApply As Boolean
    ''' <summary>
    ''' Boolean fields start as False, so every state flag here begins cleared.
    ''' </summary>
    Private bLoad As Boolean
    Private bNodeClick As Boolean
    Private bListItemClick As Boolean
    Private bPermission As Boolean
    ' Init
    Private bInitLoad As Boolean
    Private bExit As Boolean

    ' Key State
    Private bActive As Boolean

    ''' <summary>
    ''' These flags tell that the right arrays above hold no entry; the arrays start as Nothing, so the
    ''' Load handler sets the flags True.
    ''' </summary>
    Private bFldrAceEmpty As Boolean
    Private bFldrDeleteAceEmpty As Boolean
    Private bFldrReportAceEmpty As Boolean
    ' format mailbox
    Private sMailbox As String
    Private sServer As String
    Private bMailBox As Boolean

    Private bPublicFolder As Boolean

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' without Invoke.
    ''' </summary>
    Public WithEvents tmrFormLoad As System.Windows.Forms.Timer
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents imgFolders As System.Windows.Forms.ImageList
    Public WithEvents imgFolderIcons As System.Windows.Forms.ImageList
    ''' <summary>
    ''' This is an ActiveX wrapper; the control it hosts must be registered on the machine, or
    ''' creating it in InitializeComponent fails.
    ''' </summary>
    Public WithEvents ButtonBar1 As AxCalviDex.AxButtonBar
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRptAllFldrs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRptSelFldrs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSpace As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are the older ContextMenu type with MenuItem entries, while the main menu uses
    ''' MenuStrip and ToolStripMenuItem, so handlers for the two kinds take different sender types.
    ''' </summary>
    Public WithEvents mnuNodeClick As System.Windows.Forms.ContextMenu
    Public WithEvents mnuTreeview As System.Windows.Forms.ContextMenu
    Public WithEvents mnuNodeClickSingle As System.Windows.Forms.ContextMenu
    Public WithEvents mnuUserRoleClick As System.Windows.Forms.ContextMenu
    Public WithEvents mnuClearChecked As System.Windows.Forms.MenuItem
    Public WithEvents mnuGetFldrRights As System.Windows.Forms.MenuItem
    Public WithEvents mnuCheckAllChildren As System.Windows.Forms.MenuItem
    Public WithEvents mnuUncheckAllChildren As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandAllChildren As System.Windows.Forms.MenuItem
    Friend WithEvents cmdRemoveMailbox As System.Windows.Forms.Button
    Friend WithEvents mnuBuyNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEnterActivation As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base form is constructed before InitializeComponent creates and attaches the child
        ' controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when called from the finalizer, and then other managed objects such
        ' as the component container must not be touched.
        If Disposing Then
            ' The container stays Nothing when the designer placed no component that needs one, so
            ' it is checked before use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs on both paths, so the form's own handle is released even when the
        ' container is skipped.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This is declared without WithEvents and stays Nothing until assigned.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
End Class
