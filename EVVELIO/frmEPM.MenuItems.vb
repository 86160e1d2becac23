' Declares, within the frmEPM form, public menu items for expanding or collapsing children and for
' choosing a role, plus a MenuStrip field; WithEvents lets the form bind their events through
' Handles clauses.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmEPM
	Inherits System.Windows.Forms.Form

    Public WithEvents mnuCollapseAllChildren As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandAllChildrenSingle As System.Windows.Forms.MenuItem
    Public WithEvents mnuCollapseAllChildrenSingle As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each role option has its own field, so each can get its own Handles-bound click handler.
    ''' </summary>
    Public WithEvents mnuRoleOwner As System.Windows.Forms.MenuItem
    Public WithEvents mnuRolePubEditor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleEditor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRolePubAuthor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleAuthor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleNonEditAuthor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleReviewer As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleContributor As System.Windows.Forms.MenuItem
    Public WithEvents mnuRoleNone As System.Windows.Forms.MenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
