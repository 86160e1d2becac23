' Defines the form's private data types and manages its mail session. The RDO_Session property
' creates the session and logs it on at first read, then hands back the same object on later
' reads. The FormClosing handler logs that session off. The property and both event handlers send
' their errors to LogError and carry on. LogError and LogInfo share one logger object, created on
' first use, and pass it the application folder and title.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Friend Class frmEPM
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    '===============================================================================================

    Private Structure ComboType
        ''' <summary>
        ''' Keeps a key, display text and extra data together for one list entry, and the
        ''' constructor sets all three at once.
        ''' </summary>
        Public ItemKey As Integer
        Public ItemText As String
        Public ItemData As String

        Public Sub New(ByVal _ItemKey As Integer, ByVal _ItemText As String, ByVal _ItemData As String)
            ItemKey = _ItemKey
            ItemText = _ItemText
            ItemData = _ItemData
        End Sub

        ''' <summary>
        ''' Returns only ItemText because a combo box or list box shows each item's ToString, so
        ''' users see the text and not the structure's type name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return ItemText
        End Function
    End Structure

    ''' <summary>
    ''' Groups an entry ID and user name with a set of Boolean permission flags, a numeric Rights
    ''' value and its text form.
    ''' </summary>
    Private Structure MRHACE
        Dim EntryId As String
        Dim UserName As String
        Dim CanCreateItems As Boolean
        Dim CanCreateSubFolders As Boolean
        Dim CanDeleteAll As Boolean
        Dim CanDeleteOwn As Boolean
        Dim CanEditAll As Boolean
        Dim CanEditOwn As Boolean
        Dim CanReadItems As Boolean
        Dim IsFolderContact As Boolean
        Dim IsFolderOwner As Boolean
        Dim IsFolderVisible As Boolean
        Dim Rights As Integer
        Dim RightsText As String
    End Structure

    Private Enum eLoadType
        eActivated = 1
    End Enum

    ''' <summary>
    ''' The members have no explicit values, so they are numbered from 0 in declaration order
    ''' (AddPermissions is 0 and RenameUser is 3), and reordering them changes any number stored or
    ''' compared elsewhere.
    ''' </summary>
    Private Enum ChangeOperation
        AddPermissions
        EditUser
        DeleteUser
        RenameUser
    End Enum
#End Region

#Region "Properties"
    '===============================================================================================
    Private ReadOnly Property RDO_Session() As Redemption.RDOSession
        Get
            On Error GoTo PROC_ERR

            '-- If it doesn't already exist, create the object
            '   and log onto the mailbox and system
            If mRDOSession Is Nothing Then
                mRDOSession = New Redemption.RDOSession
                ' If the logon fails, the error is logged and the object is dropped, so this
                ' read returns Nothing and the next read tries the logon again.
                mRDOSession.LogonExchangeMailbox(sMailbox, sServer)
            End If

            ' Assigning to the property name sets the getter's result, so every later read returns
            ' this same object while the field stays set.
            RDO_Session = mRDOSession

PROC_EXIT:
            On Error GoTo 0
            Exit Property

PROC_ERR:
            ' Every error is logged and skipped with Resume Next, so reading the property never
            ' raises. If creating the object or the logon fails, it returns Nothing.
            Select Case Err.Number
                Case Else
                    LogError(Err.Number, Err.Description, "EPM", "RDO_Session " & Err.Source)
                    mRDOSession = Nothing
                    ' If the constructor itself failed, resuming runs the logon call on Nothing,
                    ' which raises again and is logged a second time before the getter goes on.
                    Resume Next
            End Select

        End Get
    End Property
#End Region

#Region "Private Functions"
    '===============================================================================================
    Private Sub LogInfo(ByRef sInfo As String)
        On Error GoTo PROC_ERR

        ' Created lazily and kept in the field, so LogInfo and LogError reuse one logger instance.
        If belnorelError Is Nothing Then belnorelError = New cError
        belnorelError.LogInfo(My.Application.Info.DirectoryPath, My.Application.Info.Title, sInfo, "")

PROC_EXIT:
        ' Clearing Err on the way out leaves no error state for the caller, whether or not logging
        ' worked.
        Err.Clear()
        Exit Sub

PROC_ERR:
        ' A failing logger is skipped silently, because this routine has no way to log its own
        ' error without looping.
        Resume Next
    End Sub

    '===============================================================================================
    Private Sub LogError(ByRef lngErrNumber As Integer, ByRef sErrDescription As String, ByRef strErrModule As String, ByRef strErrProcedure As String)
        On Error GoTo PROC_ERR

        If belnorelError Is Nothing Then belnorelError = New cError
        belnorelError.LogErrors(My.Application.Info.DirectoryPath, My.Application.Info.Title, lngErrNumber, sErrDescription, strErrModule, strErrProcedure, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Revision, "")

PROC_EXIT:
        Err.Clear()
        Exit Sub

PROC_ERR:
        Resume Next
    End Sub
#End Region

#Region "Events"
    '===============================================================================================
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error GoTo PROC_ERR

        ' The flag is set before Close, so it is already true while the closing events run.
        bExit = True
        Close()

PROC_EXIT:
        On Error GoTo 0
        Exit Sub

PROC_ERR:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "cmdExit_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    '===============================================================================================
    Private Sub frmEPM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo PROC_ERR

        ' Only logs off a session that exists, and RDO_Session has already set a session whose
        ' logon failed to Nothing.
        If Not (mRDOSession Is Nothing) Then mRDOSession.Logoff()

PROC_EXIT:
        On Error GoTo 0
        Exit Sub

PROC_ERR:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmEPM", "frmEPM_FormClosing " & Err.Source)
                Resume Next
        End Select
    End Sub
#End Region

End Class
