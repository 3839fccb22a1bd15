' Shows a messenger form modally with ComLogin set, then closes this form.
Imports System.Data.OleDb
Imports pelnodexModCommon.clsCommon
Imports renmeNo.ClickTalkVar
Public Class frmLogin

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fm As New frmMessenger

        fm.ComLogin = True
        fm.ShowDialog()
        ' This runs only after the messenger form closes, because ShowDialog blocks until then.
        Me.Close()

    End Sub


End Class
