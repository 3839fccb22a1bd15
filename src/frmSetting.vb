' Lets the user toggle four alert preferences, loading them into checkboxes on open and saving
' each change immediately through one shared handler.
Imports DevComponents.DotNetBar.Controls
Public Class frmSetting
    Private FormLoadChk As Boolean = False
    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Each assignment below that changes a box raises the shared handler, which saves that
        ' same value back.
        Dim MySet = New My.MySettings
        ChkChatAlert.Checked = MySet.AlertSoundChat
        ChkMemoAlert.Checked = MySet.AlertSoundMemo
        ChkAlertChatMsg.Checked = MySet.AlertChat
        ChkMultipleAlert.Checked = MySet.AlertMultiple

        FormLoadChk = True

    End Sub

    Private Sub ChkChatAlert_CheckedChanged(sender As Object, e As EventArgs) Handles ChkChatAlert.CheckedChanged, ChkMemoAlert.CheckedChanged, ChkAlertChatMsg.CheckedChanged, ChkMultipleAlert.CheckedChanged
        Dim MySet = New My.MySettings
        ' Late-bound lookup matches the sending checkbox by its name to choose which setting to
        ' overwrite.
        Select Case sender.name
            Case ChkChatAlert.Name
                MySet.AlertSoundChat = ChkChatAlert.Checked
            Case ChkMemoAlert.Name
                MySet.AlertSoundMemo = ChkMemoAlert.Checked
            Case ChkAlertChatMsg.Name
                MySet.AlertChat = ChkAlertChatMsg.Checked
            Case ChkMultipleAlert.Name
                MySet.AlertMultiple = ChkMultipleAlert.Checked

        End Select
        ' Persists at once, so closing the form needs no separate save step.
        MySet.Save()
        MySet = Nothing
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
