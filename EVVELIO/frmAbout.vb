Option Strict Off
Option Explicit On

''' <summary>
''' About dialog: the program's title and version, the license information it is given and whether
''' the copy is activated.
''' </summary>
Friend Class frmAbout

    Public WriteOnly Property Active() As Boolean
        Set(ByVal value As Boolean)
            lblState.Text = IIf(value, "ACTIVATED", "TRIAL MODE")
        End Set
    End Property

    Public WriteOnly Property LicenseInfo() As String
        Set(ByVal value As String)
            lblLicenseInfo.Text = value
        End Set
    End Property

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
