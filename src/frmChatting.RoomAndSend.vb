' Manages a chat room's records and the send path for frmChatting. ChatlistCreate writes a
' chatlist row. ChlAutoValueRead later finds that row's chl_auto again, by chl_name for group
' rooms or by the creator/other pair for one-to-one rooms, and ChatuserinfoSave registers the
' participants against that number. The notification symbol and the custom room name are per-user
' settings in chatuserinfo, read and written by the button and panel handlers. Sending flows from
' BtnSend_Click, which may re-register a departed partner, into ChatInput, which saves the message
' and lays it out in SprChat's first sheet with date separators from ChatYmdDateInput.
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread

Imports MySql.Data.MySqlClient
Imports FarPoint.Win
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Writes a date separator row and advances the caller's counters, but only when ChatDate is
    ''' exactly 12 characters; otherwise nothing changes. The sheet grows by 1 + YmdInputCnt rows
    ''' before the write. IbRow moves one row, LastRow two and YmdInputCnt one, so a caller placing
    ''' several separators in turn gets one more row each time.
    ''' </summary>
    Private Sub ChatYmdDateInput(ByVal ChatDate As String, ByVal Row As Integer, ByVal Col As Integer, ByRef IbRow As Integer, ByRef LastRow As Integer, ByRef YmdInputCnt As Integer)
        Dim tmpSheet As SheetView
        tmpSheet = SprChat.Sheets(0)
        If ChatDate.Length = "12" Then
            ' The first 8 characters go through Val and the "0000년 00월 00일 " mask, so an 8-digit
            ' value splits 4/2/2 into the year, month and day slots; DayGaesan then appends the
            ' weekday.
            Dim InsertDateString As String = " ㅡㅡㅡ " & Format(Val(Microsoft.VisualBasic.Left(ChatDate, 8)), "0000년 00월 00일 ") & DayGaesan(ChatDate) & " ㅡㅡㅡ "
            tmpSheet.RowCount += 1 + YmdInputCnt
            ' The separator spans four columns starting at Col and is centred both ways.
            tmpSheet.Cells(Row, Col).ColumnSpan = 4
            tmpSheet.Cells(Row, Col).Value = InsertDateString
            tmpSheet.Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
            tmpSheet.Cells(Row, Col).VerticalAlignment = CellVerticalAlignment.Center
            IbRow += 1
            LastRow += 2
            YmdInputCnt += 1
            tmpSheet = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds the same separator text and layout as ChatYmdDateInput but writes into an existing
    ''' cell. Row count and counters are left alone, so the row must already exist.
    ''' </summary>
    Private Sub ChatYmdDate(ByVal ChatDate As String, ByVal Row As Integer, ByVal Col As Integer)
        Dim tmpSheet As SheetView
        tmpSheet = SprChat.Sheets(0)
        If ChatDate.Length = "12" Then
            Dim InsertDateString As String = " ㅡㅡㅡ " & Format(Val(Microsoft.VisualBasic.Left(ChatDate, 8)), "0000년 00월 00일 ") & DayGaesan(ChatDate) & " ㅡㅡㅡ "
            tmpSheet.Cells(Row, Col).ColumnSpan = 4
            tmpSheet.Cells(Row, Col).Value = InsertDateString
            tmpSheet.Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
            tmpSheet.Cells(Row, Col).VerticalAlignment = CellVerticalAlignment.Center
            tmpSheet = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Returns the Korean weekday name for the first 8 characters of ChatDate read as digits. They
    ''' are reformatted as 0000-00-00 so Convert.ToDateTime can parse them, and digits that don't
    ''' form a valid date make that call throw.
    ''' </summary>
    Private Function DayGaesan(ByVal ChatDate As String) As String
        Dim dt As DateTime = Convert.ToDateTime(Format(Val(Microsoft.VisualBasic.Left(ChatDate, 8)), "0000-00-00"))
        Select Case dt.DayOfWeek
            Case DayOfWeek.Monday
                DayGaesan = "월요일"
            Case DayOfWeek.Tuesday
                DayGaesan = "화요일"
            Case DayOfWeek.Wednesday
                DayGaesan = "수요일"
            Case DayOfWeek.Thursday
                DayGaesan = "목요일"
            Case DayOfWeek.Friday
                DayGaesan = "금요일"
            Case DayOfWeek.Saturday
                DayGaesan = "토요일"
            Case DayOfWeek.Sunday
                DayGaesan = "일요일"
            Case Else
                DayGaesan = ""
        End Select
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string before escaping, so unset ids need no null check; callers
    ''' still wrap the result in quotes themselves.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Inserts one chatlist row, with chl_gubun and chl_groupgubun as '1' or '0' for the
    ''' computer-chat and group flags. One-to-one rooms store creator and other id. Group rooms
    ''' store chl_name instead, built as the local name followed by each invitee name joined with ",
    ''' ". ChlAutoValueRead rebuilds the same string to find the row, so both must stay identical.
    ''' </summary>
    Private Sub ChatlistCreate(ByVal GroupChatting As Boolean, Optional ByVal ComChatGubun As Boolean = False)
        Dim SQL As String
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        If GroupChatting = False Then
            SQL = " INSERT INTO chatlist ( chl_gubun, chl_groupgubun, chl_createid, chl_otherid, chl_indate, chl_inuser ) VALUES "
            SQL += " ( '" & ComChatG & "' , '" & chl_GG & "', '" & EscapeSql(_localUserId) & "', '" & EscapeSql(_otherUserId) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & EscapeSql(_localUserId) & "' ) "
        Else
            SQL = " INSERT INTO chatlist ( chl_gubun, chl_groupgubun, chl_name, chl_indate, chl_inuser ) VALUES ( '" & ComChatG & "', '" & chl_GG & "', '"
            ' With one invitee the name is "local, invitee"; with three it is "local, first,
            ' second, third".
            If InviteName.Length = 1 Then
                SQL += EscapeSql(lUsrRName) & ", " & EscapeSql(InviteName(0)) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & EscapeSql(_localUserId) & "' ) "
            ElseIf InviteName.Length > 1 Then
                ' The loop counts InviteID but reads InviteName, so the two arrays must have the
                ' same length.
                For i As Integer = 0 To InviteID.Length - 1
                    If i = 0 Then
                        SQL += EscapeSql(lUsrRName) & ", " & EscapeSql(InviteName(i))
                    Else
                        SQL += ", " & EscapeSql(InviteName(i))
                    End If
                Next
                SQL += "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & EscapeSql(_localUserId) & "' ) "
            End If
        End If
        ' The row's creation time is taken from the database clock as a 14-digit yyyyMMddHHmmss
        ' string, not from this machine.
        My_EXECUTE(myCon, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' When ComChatGubun is set, the computer records fill the three values, and their Name serves
    ''' as both id and name. Otherwise the user records fill them.
    ''' </summary>
    Private Sub UserIDRead(ByRef lUsrRID As String, ByRef lUsrRName As String, ByRef oUsrRID As String, ByVal ComChatGubun As Boolean)
        If ComChatGubun Then
            lUsrRID = LocalComputerRecord.Name
            lUsrRName = LocalComputerRecord.Name
            oUsrRID = OtherComputerRecord.Name
        Else
            lUsrRID = LocalUserRecord.ID
            lUsrRName = LocalUserRecord.Name
            oUsrRID = OtherUserRecord.ID
        End If
    End Sub


    ''' <summary>
    ''' Looks up the chl_auto of an active room (chl_dc = '0') with the same gubun flags and returns
    ''' 0 when none exists.
    ''' </summary>
    Private Function ChlAutoValueRead(ByVal GroupChatting As Boolean, Optional ByVal ComChatGubun As Boolean = False) As Integer
        Dim SQL As String
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        Dim dt As DataTable
        If GroupChatting = False Then
            ' One-to-one rooms match on the local id as creator and the partner id as other.
            SQL = " SELECT chl_auto FROM chatlist WHERE chl_gubun = '" & ComChatG & "' AND chl_groupgubun = '" & chl_GG & "' AND chl_dc = '0' AND (( chl_createid = '" & EscapeSql(_localUserId) & "' AND chl_otherid = '" & EscapeSql(_otherUserId) & "' ) "
            SQL += vbLf & " OR ( chl_otherid = '" & EscapeSql(_otherUserId) & "' AND chl_createid = '" & EscapeSql(_localUserId) & "' )) "
        Else
            SQL = " SELECT chl_auto, chl_name FROM chatlist WHERE chl_gubun = '" & ComChatG & "' AND chl_groupgubun = '" & chl_GG & "' AND chl_dc = '0' AND chl_name = '"
            ' With a single invitee, any row with that name matches and the first returned row is
            ' used. With several invitees, the row with the highest chl_auto is taken.
            If InviteName.Length = 1 Then
                SQL += EscapeSql(lUsrRName) & ", " & EscapeSql(InviteName(0)) & "' "
            ElseIf InviteName.Length > 1 Then
                For i As Integer = 0 To InviteID.Length - 1
                    If i = 0 Then
                        SQL += EscapeSql(lUsrRName) & ", " & EscapeSql(InviteName(i))
                    Else
                        SQL += ", " & EscapeSql(InviteName(i))
                    End If
                Next
                SQL += "' ORDER BY chl_auto DESC LIMIT 1 "
            End If
        End If
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            ' The column value is converted implicitly to the Integer result.
            ChlAutoValueRead = dt.Rows(0)("chl_auto")
        Else
            ChlAutoValueRead = 0
        End If
        dt.Dispose()
        dt = Nothing
    End Function

    ''' <summary>
    ''' Registers the participants of room chatListAuto in chatuserinfo as one batch of INSERT ...
    ''' SELECT FROM DUAL statements separated by semicolons. Each insert is guarded by NOT EXISTS on
    ''' an active row for the same user, room and flags, so calling it again for a room already set
    ''' up adds nothing. One-to-one rooms add the local and the other user; group rooms add the
    ''' local user plus every InviteID. chu_inuser is always the local id.
    ''' </summary>
    Private Sub ChatuserinfoSave(ByVal chatListAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean)
        Dim SQL As String
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        Dim localId As String = EscapeSql(_localUserId)
        Dim otherId As String = EscapeSql(_otherUserId)
        If GroupChatting = False Then
            SQL = " INSERT INTO chatuserinfo ( chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser ) SELECT '" & localId & "', " & chatListAuto & ", '" & ComChatG & "', '" & chl_GG & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & localId & "' FROM DUAL "
            SQL += vbLf & " WHERE NOT EXISTS ( SELECT chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser FROM chatuserinfo WHERE chu_userid = '" & localId & "' AND chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0'); "
            SQL += vbLf & " INSERT INTO chatuserinfo ( chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser ) SELECT '" & otherId & "', " & chatListAuto & ", '" & ComChatG & "', '" & chl_GG & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & localId & "' FROM DUAL "
            SQL += vbLf & " WHERE NOT EXISTS ( SELECT chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser FROM chatuserinfo WHERE chu_userid = '" & otherId & "' AND chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0'); "
        Else
            SQL = " INSERT INTO chatuserinfo ( chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser ) SELECT '" & localId & "', " & chatListAuto & ", '" & ComChatG & "', '" & chl_GG & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & localId & "' FROM DUAL "
            SQL += vbLf & " WHERE NOT EXISTS ( SELECT chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser FROM chatuserinfo WHERE chu_userid = '" & localId & "' AND chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0'); "
            If InviteName.Length = 1 Then
                SQL += vbLf & " INSERT INTO chatuserinfo ( chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser ) SELECT '" & EscapeSql(InviteID(0)) & "', " & chatListAuto & ", '" & ComChatG & "', '" & chl_GG & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & localId & "' FROM DUAL "
                SQL += vbLf & " WHERE NOT EXISTS ( SELECT chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser FROM chatuserinfo WHERE chu_userid = '" & EscapeSql(InviteID(0)) & "' AND chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0'); "
            ElseIf InviteName.Length > 1 Then
                ' The branch is chosen on InviteName.Length but the loop runs over InviteID, so
                ' the arrays are expected to match in length.
                For i As Integer = 0 To InviteID.Length - 1
                    SQL += vbLf & " INSERT INTO chatuserinfo ( chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser ) SELECT '" & EscapeSql(InviteID(i)) & "', " & chatListAuto & ", '" & ComChatG & "', '" & chl_GG & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & localId & "' FROM DUAL "
                    SQL += vbLf & " WHERE NOT EXISTS ( SELECT chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_indate, chu_inuser FROM chatuserinfo WHERE chu_userid = '" & EscapeSql(InviteID(i)) & "' AND chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0'); "
                Next
            End If
        End If
        ' All the inserts go to the server in a single My_EXECUTE call.
        My_EXECUTE(myCon, SQL, WSREC.DBDir)
    End Sub


    ''' <summary>
    ''' Sets the notification button from the local user's chu_alrim for this room. A missing row or
    ''' "0" shows the first symbol, and any other value shows the second.
    ''' </summary>
    Private Sub AlrimButtonChk(ByVal chatListAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean)
        Dim SQL As String
        Dim dt As DataTable
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        SQL = " SELECT chu_alrim FROM chatuserinfo WHERE chu_userid = '" & EscapeSql(_localUserId) & "' AND chu_chlauto = " & chatListAuto & " "
        SQL += " AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0' "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            BtnAlrim.Symbol = ChrW(&HF0F3)
        Else
            If dt.Rows(0)("chu_alrim") = "0" Then
                BtnAlrim.Symbol = ChrW(&HF0F3)
            Else
                BtnAlrim.Symbol = ChrW(&HF1F6)
            End If
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Shared by the button and the menu item. It flips the symbol and passes Chk = True exactly
    ''' when the button ends on the symbol that AlrimButtonChk shows for chu_alrim "0".
    ''' </summary>
    Private Sub BtnAlrim_Click(sender As Object, e As EventArgs) Handles BtnAlrim.Click, 알림ToolStripMenuItem.Click
        Dim Chk As Boolean
        If BtnAlrim.Symbol = ChrW(&HF0F3) Then
            BtnAlrim.Symbol = ChrW(&HF1F6)
            Chk = False
        Else
            BtnAlrim.Symbol = ChrW(&HF0F3)
            Chk = True
        End If
        ChatAlrimOnOff(_localUserId, ChlAuto, GroupChatting, Chk, ComChatGubun)
    End Sub

    ''' <summary>
    ''' The panel toggles only when ChatNameChange finds the local user's row; that call also
    ''' pre-fills TxtBangName before the panel is shown.
    ''' </summary>
    Private Sub 채팅방이름변경ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 채팅방이름변경ToolStripMenuItem.Click
        If ChatNameChange(ChlAuto, _localUserId, GroupChatting, ComChatGubun) Then   '채팅방 이름변경 체크
            If PnlNameChange.Visible Then   '체크되어 있으면
                PnlNameChange.Visible = False
            Else
                PnlNameChange.Visible = True
                Me.ActiveControl = TxtBangName  '패널Txt 포커스셋팅
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the user has no active chatuserinfo row for the room, and leaves
    ''' TxtBangName untouched. Otherwise it uses the stored chu_bangname. When that is empty, it
    ''' uses the current lblUsername text cut to 50 characters, the same limit BtnOk_Click applies.
    ''' </summary>
    Private Function ChatNameChange(ByVal ChlAuto As Integer, ByVal lUsrRID As String, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean) As Boolean
        Dim SQL As String
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        Dim ChatName As String
        ChatNameChange = False
        SQL = " SELECT chu_bangname FROM chatuserinfo WHERE chu_userid = '" & EscapeSql(lUsrRID) & "' AND chu_chlauto = '" & ChlAuto & "' "
        SQL += " AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0' "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt.Dispose()
            dt = Nothing
            Exit Function
        End If
        If dt.Rows(0)("chu_bangname") = "" Then
            If lblUsername.Text.Length > 50 Then
                ChatName = lblUsername.Text.Substring(0, 50)
            Else
                ChatName = lblUsername.Text
            End If
        Else
            ChatName = dt.Rows(0)("chu_bangname")
        End If
        TxtBangName.Text = ChatName
        ChatNameChange = True
        dt.Dispose()
        dt = Nothing
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        TxtBangName.Text = ""
        PnlNameChange.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the edited room name for the local user's row only, so other participants keep their
    ''' own names.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        Dim ChatName As String = TxtBangName.Text
        Dim SQL As String
        ' An empty name asks for confirmation. OK abandons the change; Cancel goes on and stores
        ' an empty chu_bangname, which ChatNameChange then replaces with the label text.
        If TxtBangName.Text = "" Then
            If Msg("채팅방이름이 지정되지 않았습니다. 이름변경을 취소하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.OK Then Exit Sub
        End If
        ' Names longer than 50 characters are cut, so a 60-character entry keeps its first 50.
        If TxtBangName.Text.Length > 50 Then
            ChatName = TxtBangName.Text.Substring(0, 50)
        End If
        SQL = " UPDATE chatuserinfo SET chu_bangname = '" & MySqlHelper.EscapeString(ChatName) & "' WHERE chu_userid = '" & EscapeSql(_localUserId) & "' "
        SQL += " AND chu_chlauto = '" & ChlAuto & "' AND chu_gubun = '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0' "
        My_EXECUTE(myCon, SQL, WSREC.DBDir)
        ' The label and the window title ("name-대화창") follow the saved name at once, without
        ' rereading the database.
        lblUsername.Text = ChatName
        Me.Text = ChatName & "-대화창"
        PnlNameChange.Visible = False
    End Sub

    ''' <summary>
    ''' Enter and Escape reuse the button handlers; passing Nothing as EventArgs works because
    ''' neither handler reads it.
    ''' </summary>
    Private Sub TxtBangName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBangName.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOk_Click(sender, Nothing)
            Case Keys.Escape
                BtnCancel_Click(sender, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Sends the text in TxtChat. Only spaces and line feeds are stripped for the emptiness test,
    ''' and a message made only of them is cleared and dropped.
    ''' </summary>
    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        Dim LastRow As Integer          '챗팅자료 상대 챗 입력셀
        If Me.TxtChat.Text.Replace(" ", "").Replace(vbLf, "") = "" Then
            Me.TxtChat.Text = ""
            Exit Sub
        End If
        If Not Me.TxtChat.Text = "" Then
            ' In a one-to-one room with no other active participant left, both users are
            ' registered again. The invite arrays are then reset to just the partner before
            ' InviteUserADDMessage, so the partner's row exists before ChatInput saves the
            ' message.
            If Not GroupChatting And oUsrRExitCheck() Then
                ChatuserinfoSave(ChlAuto, GroupChatting, ComChatGubun)
                ReDim InviteID(0)
                ReDim InviteName(0)
                ReDim InviteAddCheck(0)
                InviteID(0) = _otherUserId
                InviteName(0) = If(ComChatGubun, OtherComputerRecord.Name, OtherUserRecord.Name)
                InviteAddCheck(0) = True
                InviteUserADDMessage(ChlAuto, GroupChatting, ComChatGubun)
            End If
            ChatUpdate(ChlAuto, GroupChatting, _localUserId, ComChatGubun, False)
            ' The new message goes in the row after the last row holding data.
            LastRow = SprChat.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ChatInput(Me.TxtChat.Text, LastRow, GroupChatting, ComChatGubun, False, 0, 0)
            Me.TxtChat.Text = ""
            Me.TxtChat.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reads the AUTO_INCREMENT counter of table chatfile from INFORMATION_SCHEMA, which is the id
    ''' MySQL would give the next insert. Rows(0) throws if the table isn't found in that schema.
    ''' </summary>
    Private Function GetNextChatfileAuto() As Integer
        Dim chatstring As String
        Dim DT As DataTable
        chatstring = " SELECT AUTO_INCREMENT AS lastauto FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'chatfile' AND TABLE_SCHEMA = 'cs2002'"
        DT = My_SELECT(myCon, chatstring, WSREC.DBDir)
        Return DT.Rows(0)("lastauto")
    End Function

    ''' <summary>
    ''' Returns the chf_auto of the first chatfile row for chat ChAuto; with no matching row,
    ''' Rows(0) throws.
    ''' </summary>
    Private Function GetChatfileAuto(ByVal ChAuto As Integer) As Integer
        Dim chatstring As String
        Dim DT As DataTable
        chatstring = String.Format(" SELECT chf_auto FROM chatfile WHERE chf_chauto = '{0}' ", ChAuto)
        DT = My_SELECT(myCon, chatstring, WSREC.DBDir)
        Return DT.Rows(0)("chf_auto")
    End Function


    ''' <summary>
    ''' Group rooms always give False. For one-to-one rooms the result is True when chatuserinfo
    ''' holds no active row for anyone but the local user in this room.
    ''' </summary>
    Private Function oUsrRExitCheck() As Boolean
        Dim SQL As String
        Dim chl_GG As String = If(GroupChatting, "1", "0")
        Dim ComChatG As String = If(ComChatGubun, "1", "0")
        Dim dt As DataTable
        If GroupChatting Then
            oUsrRExitCheck = False
        Else
            SQL = " SELECT * FROM chatuserinfo WHERE chu_userid <> '" & EscapeSql(_localUserId) & "' AND chu_chlauto = '" & ChlAuto & "' "
            SQL += " AND chu_gubun =  '" & ComChatG & "' AND chu_groupgubun = '" & chl_GG & "' AND chu_dc = '0' "
            dt = My_SELECT(myCon, SQL, WSREC.DBDir)
            oUsrRExitCheck = (dt.Rows.Count = 0)
            dt.Dispose()
        End If
    End Function

    ''' <summary>
    ''' Saves one outgoing message through ChatSave and lays it out in the first sheet. When the
    ''' first PreDateChk passes, the text goes at LastRow. Otherwise it goes at LastRow + 1,
    ''' preceded by a date separator when the second check fails. FileChatRow receives the row
    ''' written in either case.
    ''' </summary>
    Private Sub ChatInput(ByVal ChatText As String, ByVal LastRow As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByVal FileSend As Boolean, Optional ByRef FileChatAuto As Integer = 0, Optional ByRef FileChatRow As Integer = 0) ' ChatText전송내역, lastrow마지막라인, GroupChatting그룹 채팅 여부, ComChatGubun 컴퓨터채팅여부
        Dim LastDoneRow As Integer ' 챗팅자료 업데이트 셀
        Dim ChatAuto As Integer
        Dim TimeText As String
        Dim UnreadText As String
        Dim sDate As String
        Dim LBackColor As System.Drawing.Color = Color.FromArgb(210, 234, 240)
        Dim FileBackColor As System.Drawing.Color = Color.FromArgb(251, 146, 98)
        Dim ChatFont As New System.Drawing.Font("굴림", My.Settings.ChatFontsize)
        Dim FileAuto As String = ""
        Dim replyAuto As String = ""
        Dim replyCellType As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType With {
            .Multiline = True,
            .WordWrap = True,
            .ReadOnly = True,
            .MaxLength = 9999999
        }

        ' LastDoneRow leaves a one-row gap below LastRow, so LastRow 5 gives 6; when LastRow is 0,
        ' no gap is left.
        If LastRow <> 0 Then
            LastDoneRow = LastRow + 1
        Else
            LastDoneRow = 0
        End If
        ' A non-blank txtReply.Tag makes this message a reply to that record; the tag is cleared
        ' at the end so the next send isn't one.
        If Trim(Me.txtReply.Tag & "") <> "" Then
            replyAuto = Me.txtReply.Tag
        End If
        With SprChat.Sheets(0)
            SprChat.SuspendLayout()
            sDate = ServerDateNow()
            ChatSave(ChlAuto, sDate, GroupChatting, ComChatGubun, ChatAuto, ChatText, FileSend, FileAuto, replyAuto)
            ' FileChatAuto changes only for file sends; otherwise the caller's value is kept.
            If FileSend Then FileChatAuto = ChatAuto
            ' Only the first 12 characters are passed on, which is the length ChatDateFormat
            ' needs to give a time.
            TimeText = ChatDateFormat(Microsoft.VisualBasic.Left(sDate, 12))
            ' The unread count is the room's user count minus the sender, left blank when it comes
            ' to zero: 3 users show "2", and 1 user shows nothing.
            UnreadText = If(ChatUserCountRead(ChlAuto, GroupChatting, ComChatGubun) - 1 = 0, "", ChatUserCountRead(ChlAuto, GroupChatting, ComChatGubun) - 1)
            ' ReplyContent builds the displayed text from the replied-to record number and
            ' ChatText.
            If Not replyAuto = "" Then ChatText = ReplyContent(Val(replyAuto), ChatText)
            If PreDateChk(ChlAuto, ChatAuto, Microsoft.VisualBasic.Left(sDate, 12), GroupChatting, False, ComChatGubun) Then ' 채팅 날자 확인
                .RowCount += 1
                If Not replyAuto = "" Then
                    ' Replies use a read-only, wrapping rich-text cell, and the ReplyAuto column
                    ' keeps the replied record's number in the row.
                    .Cells(LastRow, .Columns("내채팅").Index).CellType = replyCellType 'reply
                    .Cells(LastRow, .Columns("ReplyAuto").Index).Value = replyAuto 'reply
                End If
                ' The message spans three columns starting at 내채팅 and is right-aligned, and the
                ' unread count sits in 내채팅카운트 on the same row.
                .Cells(LastRow, .Columns("내채팅").Index).ColumnSpan = 3
                .Cells(LastRow, .Columns("내채팅").Index).Value = ChatText
                .Cells(LastRow, .Columns("내채팅").Index).Font = ChatFont
                .Cells(LastRow, .Columns("내채팅카운트").Index).Value = UnreadText
                .Cells(LastRow, .Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                .Cells(LastRow, .Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                SetPreferHeight(SprChat, LastRow, 0)
                ChatDateInput(LastRow, TimeText, ChatAuto, True)
                ' File sends replace the background with FileBackColor and keep FileAuto in the row
                ' Tag.
                If FileSend Then
                    .Rows(LastRow).Tag = FileAuto
                    .Cells(LastRow, .Columns("내채팅").Index).BackColor = FileBackColor
                Else
                    .Cells(LastRow, .Columns("내채팅").Index).BackColor = LBackColor
                End If
                FileChatRow = LastRow
            Else
                If Not PreDateChk(ChlAuto, ChatAuto, Microsoft.VisualBasic.Left(sDate, 12), GroupChatting, True, ComChatGubun) Then
                    .RowCount += 1
                    ' LastDoneRow is passed both as the target row and ByRef as IbRow, so the call
                    ' advances it by one and the next line by one more. With LastDoneRow 6, the
                    ' separator sits in row 6 and the message in row 8. The literal 0s make the
                    ' call add exactly one row.
                    ChatYmdDateInput(Microsoft.VisualBasic.Left(sDate, 12), LastDoneRow, .Columns("상대채팅").Index, LastDoneRow, 0, 0)
                    LastDoneRow += 1
                End If
                ' Two more rows are added here for the message, on top of any separator rows.
                .RowCount += 2
                If Not replyAuto = "" Then
                    .Cells(LastDoneRow, .Columns("내채팅").Index).CellType = replyCellType 'reply
                    .Cells(LastDoneRow, .Columns("ReplyAuto").Index).Value = replyAuto 'reply
                End If
                .Cells(LastDoneRow, .Columns("내채팅").Index).ColumnSpan = 3
                .Cells(LastDoneRow, .Columns("내채팅").Index).Value = ChatText
                .Cells(LastDoneRow, .Columns("내채팅").Index).Font = ChatFont
                .Cells(LastDoneRow, .Columns("내채팅카운트").Index).Value = UnreadText
                .Cells(LastDoneRow, .Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                .Cells(LastDoneRow, .Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(LastDoneRow, .Columns("내채팅").Index).BackColor = LBackColor
                SetPreferHeight(SprChat, LastDoneRow, 0)
                ChatDateInput(LastDoneRow, TimeText, ChatAuto, False)
                If FileSend Then
                    .Rows(LastDoneRow).Tag = FileAuto
                    .Cells(LastDoneRow, .Columns("내채팅").Index).BackColor = FileBackColor
                Else
                    .Cells(LastDoneRow, .Columns("내채팅").Index).BackColor = LBackColor
                End If
                FileChatRow = LastDoneRow

            End If
            ' Scrolls so the last data row is at the top of the viewport. SuspendLayout and
            ' ResumeLayout around the block hold layout until all cell changes are made.
            SprChat.SetViewportTopRow(0, .GetLastNonEmptyRow(NonEmptyItemFlag.Data))
            If txtReply.Visible Then
                txtReply.Visible = False
                txtReply.Tag = ""
            End If
            SprChat.ResumeLayout()
        End With
    End Sub


End Class
