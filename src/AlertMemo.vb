' Shows a balloon alert for one board memo, whose bd_auto key is carried in Tag. Clicking the
' text, icon or either panel opens that memo in the messenger form that was passed to the
' constructor. The click handler reads that form's login state and tabs, and calls its
' MemoModification. Every click path ends by disposing the balloon, whether or not the memo opens.
Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat

Public Class AlertMemo
    Inherits DevComponents.DotNetBar.Balloon

    Dim MessengerForm As frmMessenger
    Sub New(frmMessenger As frmMessenger)
        MessengerForm = frmMessenger
        InitializeComponent()
    End Sub

    Private Sub AlertMemo_Click(sender As Object, e As EventArgs) Handles LblText.Click, PicAlrim.Click, Panel1.Click, Panel2.Click
        ' When FormFind returns True for this Tag and frmMemoWrite, the balloon is discarded
        ' before any query.
        If FormFind(Me.Tag, "frmMemoWrite", True) = True Then
            Me.Dispose()
            Exit Sub
        End If

        Dim BdAuto As Integer = CInt(Me.Tag)
        If BdAuto = 0 Then
            Me.Dispose()
            Exit Sub
        End If

        Dim SelectSql As String = ""
        SelectSql = " SELECT * FROM board WHERE bd_auto = '" & BdAuto & "' AND bd_dc = '0' "
        Dim Rs As DataTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)
        ' No row with this key and bd_dc '0' leaves nothing to open.
        If Rs.Rows.Count = 0 Then
            Rs.Dispose()
            Rs = Nothing
            Me.Dispose()
            Exit Sub
        End If

        Dim bd_bu As String = Rs.Rows(0).Item("bd_bu")
        Dim bd_userid As String = Rs.Rows(0).Item("bd_userid")
        ' Under computer login the author is compared with the computer name, otherwise with the
        ' user ID.
        Dim Modification As Boolean = If(MessengerForm.ComLogin, (MessengerForm.LocalComputerRecord.Name = bd_userid), (MessengerForm.CurrentUserRecord.ID = bd_userid))
        Dim GongTongGubun As Boolean
        ' Section "00" opens as a common memo on TabPage3, and any other code, e.g. "03", opens on
        ' TabPage4.
        If bd_bu = "00" Then
            GongTongGubun = True
            MessengerForm.TabControlClass1.SelectedTab = MessengerForm.TabPage3
        Else
            GongTongGubun = False
            MessengerForm.TabControlClass1.SelectedTab = MessengerForm.TabPage4
        End If
        MessengerForm.MemoModification(GongTongGubun, BdAuto, bd_bu, bd_userid, Modification)
        Rs.Dispose()
        Rs = Nothing
        Me.Dispose()
    End Sub

    Private Sub AlertMemo_CloseButtonClick(sender As Object, e As EventArgs) Handles Me.CloseButtonClick
        ' Closing only hides the balloon, while the click paths dispose it.
        Me.HideBalloon()
    End Sub

    Private Sub AlertMemo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub AlertMemo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.TopMost = True

        ' A Static local keeps one settings instance for this balloon across repeated Shown
        ' events.
        Static AppSettings As New My.MySettings
        If AppSettings.AlertSoundMemo Then My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
    End Sub
End Class
