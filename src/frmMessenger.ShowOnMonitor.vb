' Centres the form on the primary screen's working area by computing its top-left corner.
Imports DevComponents.DotNetBar
Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm
    Private Sub showOnMonitor()
        '화면에 나타내기
        Dim x As Integer = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Dim y As Integer = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Location = New System.Drawing.Point(x, y)
    End Sub
End Class
