' A chat alert balloon that opens the chat window for the channel stored in its Tag when clicked,
' and shows a preview of the latest incoming message when loaded. Both paths call
' ChatlistNameFind. It returns the display name and fills the channel number, group flag, other
' party's id and computer-chat flag through ByRef parameters. The click handler also confirms that
' an active chatuserinfo row exists for the local computer before it builds a frmChatting. A click
' always ends with the balloon disposing itself.
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient

Public Class AlertChat
    Inherits Balloon

    ''' <summary>
    ''' Set by the constructor; supplies the local computer and user records and the tab control
    ''' that is switched after a click.
    ''' </summary>
    Dim MessengerForm As frmMessenger

    Public Sub New(frmMessenger As frmMessenger)

        MessengerForm = frmMessenger

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fires for clicks on the label, picture or either panel; when FormFind reports an existing
    ''' chat form for this Tag, the lookup is skipped and the balloon only disposes.
    ''' </summary>
    Private Sub AlertChat_Click(sender As Object, e As EventArgs) Handles LblText.Click, PicAlrim.Click, Panel1.Click, Panel2.Click
        Dim sOtherid As String
        Dim lsChatName As String
        Dim lsSql As String
        Dim lPop As DataTable
        Dim liChlAuto As Integer
        Dim lbGroupChatting As Boolean
        Dim lbComChatGubun As Boolean

        If FormFind(Tag, "frmChatting", True) = False Then

            sOtherid = ""
            Dim lUsrR As userRecord = New userRecord
            Dim lComR As ComputerRecord = New ComputerRecord

            Dim ChatWindow As frmChatting = New frmChatting
            ' 유저 / 거래처 대화명 채움
            lsChatName = ChatlistNameFind(Tag, liChlAuto, lbGroupChatting, sOtherid, lbComChatGubun)

            ' The membership check keys on the local computer's name as chu_userid; only that name
            ' needs SqlText, since the channel is an Integer and the flags are fixed "0"/"1"
            ' strings.
            lsSql = " SELECT * FROM chatuserinfo WHERE chu_userid = '" & SqlText(MessengerForm.LocalComputerRecord.Name) & "' AND chu_chlauto = '" & liChlAuto & "'"
            lsSql = lsSql & " AND chu_groupgubun = '" & (If(lbGroupChatting = True, "1", "0")) & "' AND chu_gubun = '" & (If(lbComChatGubun = True, "1", "0")) & "' AND chu_dc = '0' "
            lPop = My_SELECT(myCon, lsSql, WSREC.DBDir)
            ' With no active chatuserinfo row for this user and channel, the balloon is hidden
            ' and released, and no window opens.
            If lPop.Rows.Count = 0 Then
                HideBalloon()
                lPop.Dispose()
                lPop = Nothing
                Me.Dispose()
                Exit Sub
            End If

            ' An empty name means no chatlist row matched, or the local name was neither creator
            ' nor other party; no window is shown, but the tab below still switches.
            If lsChatName <> "" Then
                With ChatWindow
                    ' A user chat fills the user record with id and resolved name, a computer chat
                    ' fills only the computer record's Name; the other record is passed on as a
                    ' new, unfilled object.
                    If lbComChatGubun = False Then
                        lUsrR.ID = sOtherid
                        lUsrR.Name = lsChatName
                    Else
                        lComR.Name = sOtherid
                    End If
                    .ChlAuto = liChlAuto
                    .GroupChatting = lbGroupChatting

                    .lblUsernames = lsChatName
                    .ComChatGubun = lbComChatGubun

                    .LocalUserRecord = MessengerForm.CurrentUserRecord
                    .OtherUserRecord = lUsrR

                    .LocalComputerRecord = MessengerForm.LocalComputerRecord
                    .OtherComputerRecord = lComR

                    .ActiveControl = .TxtChat
                    .Show()
                End With
            End If
            ' TabPage2 is selected for user chats, TabPage6 for computer chats.
            MessengerForm.TabControlClass1.SelectedTab = If(lbComChatGubun = False, MessengerForm.TabPage2, MessengerForm.TabPage6)

            lPop.Dispose()
            lPop = Nothing
        End If

        ' Reached after opening a window and also when a chat window for this Tag already exists.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' ChatMsg is filled only when the AlertChat setting is on and a message from another sender
    ''' exists; the click handler never passes it.
    ''' </summary>
    Private Function ChatlistNameFind(Tag As String, ByRef Chlauto As Integer, ByRef GroupChatting As Boolean, ByRef OtherId As String, ByRef ComChatGubun As Boolean, Optional ByRef ChatMsg As String = "") As String
        Dim OSet, ISet As DataTable
        Dim OSql, ISql As String

        ' Tag holds "channel&groupflag". For "42&False", P is 2, Left gives "42" and Mid(Tag, 4) gives
        ' "False", because Mid is 1-based and P + 2 skips the ampersand.
        Dim P As Integer = Tag.IndexOf("&")
        Dim iChlauto As Integer = Strings.Left(Tag, P)
        Dim sGroupGubun As String = Mid(Tag, P + 2)
        ' Static creates the settings object on the first call and reuses it on later calls.
        Static AppSettings As New My.MySettings

        Dim MyUserName As String

        MyUserName = MessengerForm.LocalComputerRecord.Name
        Chlauto = iChlauto
        ' VB converts the flag string to Boolean, so "True" becomes True and "False" becomes False. The
        ' comparison with False below relies on the same conversion.
        GroupChatting = sGroupGubun

        ChatlistNameFind = ""
        If sGroupGubun = False Then
            ' Direct chat: whichever of creator and other id is not the local name becomes
            ' OtherId.
            OSql = " SELECT chl_createid, chl_otherid, chl_gubun FROM chatlist WHERE chl_auto = '" & iChlauto & "' AND chl_groupgubun = '0' AND chl_dc = '0' "
            OSet = My_SELECT(myCon, OSql, WSREC.DBDir)
            If OSet.Rows.Count <> 0 Then

                ' chl_gubun "1" marks a computer chat, where the raw id is the display name;
                ' otherwise userNameSeek resolves it to a user name.
                If OSet.Rows(0)("chl_gubun") = "1" Then
                    ComChatGubun = True
                Else
                    ComChatGubun = False
                End If
                If MyUserName = OSet.Rows(0)("chl_createid") Then
                    OtherId = OSet.Rows(0)("chl_otherid")
                    ChatlistNameFind = If(ComChatGubun = True, OSet.Rows(0)("chl_otherid"), userNameSeek(OSet.Rows(0)("chl_otherid")))
                ElseIf MyUserName = OSet.Rows(0)("chl_otherid") Then
                    OtherId = OSet.Rows(0)("chl_createid")
                    ChatlistNameFind = If(ComChatGubun = True, OSet.Rows(0)("chl_createid"), userNameSeek(OSet.Rows(0)("chl_createid")))
                End If

            End If


        Else
            ' Group chat: the display name is the stored chl_name and OtherId is left as the
            ' caller passed it.
            OSql = " SELECT chl_name, chl_gubun FROM chatlist WHERE chl_auto = '" & iChlauto & "' AND chl_groupgubun = '1' AND chl_dc = '0' "
            OSet = My_SELECT(myCon, OSql, WSREC.DBDir)
            If OSet.Rows.Count <> 0 Then
                If OSet.Rows(0)("chl_gubun") = "1" Then
                    ComChatGubun = True
                Else
                    ComChatGubun = False
                End If
                ChatlistNameFind = OSet.Rows(0)("chl_name")

            End If
        End If

        If AppSettings.AlertChat = True Then
            ' Picks the newest active message, by highest ch_auto, not written under the local
            ' name.
            ISql = String.Format(" SELECT ch_username, ch_content FROM chatmessage WHERE ch_chlauto = '{0}' AND ch_dc = '0' AND ch_username <> '{1}' ORDER BY ch_auto DESC LIMIT 1 ", iChlauto, SqlText(MyUserName))
            ISet = My_SELECT(myCon, ISql, WSREC.DBDir)
            If ISet.Rows.Count > 0 Then
                Dim ChatUsername As String = ISet.Rows(0)("ch_username")
                Dim ChatContents As String = ISet.Rows(0)("ch_content")
                Dim sUserName As String = ""

                ' A 20-character message keeps its first 15 characters plus "..", giving 17.
                If ChatContents.Length > 15 Then
                    ChatContents = Strings.Left(ChatContents, 15) & ".."

                End If

                ' The owner name is looked up only for direct chats, so group previews show the
                ' sender alone.
                If sGroupGubun = False And ChatUsername <> "" Then
                    sUserName = ComputerUserNameFind(ChatUsername)
                End If

                If sUserName <> "" Then
                    ' Produces "sender(owner)" on the first line and the shortened content on the
                    ' second.
                    ChatMsg = ChatUsername & "(" & sUserName & ")" & vbCrLf & ChatContents
                Else
                    ChatMsg = ChatUsername & vbCrLf & ChatContents
                End If
            End If
            ISet.Dispose()
        End If
        ' OSet is disposed on both branches; ISet only when its query ran.
        OSet.Dispose()
        OSet = Nothing

    End Function

    ''' <summary>
    ''' Returns the trimmed computer_uname of the first matching row, or an empty string when none
    ''' match; appending "" turns a DBNull value into an empty string before Trim.
    ''' </summary>
    Private Function ComputerUserNameFind(ComName As String) As String
        Dim ComSql As String
        Dim ComSet As DataTable
        ComSql = String.Format(" SELECT computer_uname FROM computer WHERE computer_name = '{0}' ", SqlText(ComName))
        ComSet = My_SELECT(myCon, ComSql, WSREC.DBDir)
        If ComSet.Rows.Count = 0 Then
            ComputerUserNameFind = ""
        Else
            ComputerUserNameFind = Trim(ComSet.Rows(0)("computer_uname") & "")
        End If
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string; other values go through MySqlHelper.EscapeString so they
    ''' can sit inside the single-quoted SQL literals built above.
    ''' </summary>
    Private Shared Function SqlText(Value As String) As String
        If Value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(Value)
    End Function

    ''' <summary>
    ''' Only hides the balloon; unlike a click, it does not call Dispose.
    ''' </summary>
    Private Sub AlertChat_CloseButtonClick(sender As Object, e As EventArgs) Handles MyBase.CloseButtonClick
        Me.HideBalloon()
    End Sub

    Private Sub AlertChat_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Keeps the balloon above other windows; the Asterisk system sound plays only when the
        ' AlertSoundChat setting is on.
        Me.TopMost = True
        Static AppSettings As New My.MySettings

        If AppSettings.AlertSoundChat = True Then
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        End If
    End Sub

    Private Sub AlertChat_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim liChlAuto As Integer
        Dim lbGroupChatting As Boolean
        Dim lbComChatGubun As Boolean
        Static AppSettings As New My.MySettings

        If AppSettings.AlertChat = True Then
            Dim sOtherid As String = ""
            Dim sChatMsg As String = ""

            ' Only the preview text is used here; the other ByRef outputs are discarded.
            ChatlistNameFind(Tag, liChlAuto, lbGroupChatting, sOtherid, lbComChatGubun, sChatMsg)
            If sChatMsg <> "" Then
                ' Two leading line feeds push the preview down, and Near alignment anchors it to
                ' the top left.
                LblText.Text = vbLf & vbLf & sChatMsg
                LblText.TextAlignment = StringAlignment.Near
                LblText.TextLineAlignment = StringAlignment.Near

            End If


        End If


    End Sub
End Class
