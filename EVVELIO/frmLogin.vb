' Login dialog that takes a user name and a key code. When both are filled in, it writes them as
' two values under one machine-wide registry key and closes. If either field is empty, it shows a
' message, returns focus to that field and selects its text for retyping. Cancel closes without
' writing anything.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Imports Microsoft.Win32

Friend Class frmLogin

    ''' <summary>
    ''' Created by LogError on the first error and reused after that.
    ''' </summary>
    Private belnorelError As cError

#Region "Events"
    '===============================================================================================
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error GoTo PROC_ERR

        ' The user name is checked before the key code, so with both fields empty only the user
        ' name message appears.
        If txtUserName.Text <> "" Then
            If txtPassword.Text <> "" Then
                ' If either write fails, the error is logged and execution resumes, so the second
                ' write is still tried and the form still closes.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "User", txtUserName.Text)
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BELNOREL Tech\EXPERMAN", "KeyCode", txtPassword.Text)
                Me.Close()
            Else
                MsgBox("Invalid KeyCode, try again!", MsgBoxStyle.OkOnly, "Activate")
                txtPassword.Focus()
                ' Home followed by Shift+End selects the whole field, so the next keystrokes
                ' replace the rejected text.
                SendKeys.Send("{Home}+{End}")
            End If
        Else
            MsgBox("Invalid User Name, try again!", MsgBoxStyle.OkOnly, "Activate")
            txtUserName.Focus()
            SendKeys.Send("{Home}+{End}")
        End If

PROC_EXIT:
        On Error GoTo 0
        Exit Sub

PROC_ERR:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmLogin", "cmdOK_Click " & Err.Source)
                Resume Next
        End Select
    End Sub

    '===============================================================================================
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        On Error GoTo PROC_ERR

        Me.Close()

PROC_EXIT:
        On Error GoTo 0
        Exit Sub

PROC_ERR:
        Select Case Err.Number
            Case Else
                LogError(Err.Number, Err.Description, "frmLogin", "cmdCancel_Click " & Err.Source)
                Resume Next
        End Select
    End Sub
#End Region

#Region "Private Functions"
    '===============================================================================================
    Private Sub LogError(ByRef lngErrNumber As Integer, ByRef sErrDescription As String, ByRef strErrModule As String, ByRef strErrProcedure As String)
        ' Same pattern as the main form's logger: the logger is created on first use, failures
        ' inside logging are skipped, and Err is cleared on exit.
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

End Class
