Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports pelnodexModCommon.modCommon

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Whether this window last reported itself as focused; the Activated and Deactivate handlers
    ''' flip it so FormFocusChange runs only on a real change of state, not on every repeated event.
    ''' </summary>
    Dim FormFocus As Boolean
    ''' <summary>
    ''' Stays False until the first TimerChat tick, so Activated and Deactivate write nothing to
    ''' chatuserinfo while the window is still being opened and filled.
    ''' </summary>
    Dim ActivateEventDelay As Boolean

    ''' <summary>
    ''' Looks at the newest non-deleted message before Chauto in the same room, kind and group flag,
    ''' and returns False when there is none. With DayChk False it returns True only when that
    ''' message was sent by the local user, its ch_etc1 is not "1", and the first 12 characters of
    ''' its ch_updatedate equal NowDate as numbers. With DayChk True it returns True when the first
    ''' 8 characters of both values match.
    ''' </summary>
    Private Function PreDateChk(ByVal chatListAuto As Integer, ByVal Chauto As Integer, ByVal NowDate As String,
                                       ByVal GroupChatting As Boolean, ByVal DayChk As Boolean, ByVal ComChatGubun As Boolean) As Boolean
        Dim RsChat As DataTable
        Dim SQL As String

        Dim GroupGubun As String = If(GroupChatting = True, "1", "0")
        Dim ChatGubun As String = If(ComChatGubun = True, "1", "0")

        ' ORDER BY ch_auto DESC puts the message just before Chauto in row 0, the only row the
        ' checks below read.
        SQL = " SELECT ch_id, ch_updatedate, ch_etc1 FROM chatmessage WHERE ch_chlauto = " & chatListAuto & " AND ch_auto < " & Chauto & " AND ch_gubun = '" & ChatGubun & "' "
        SQL &= " AND ch_groupgubun = '" & GroupGubun & "' AND ch_dc = '0' ORDER BY ch_auto DESC "

        RsChat = My_SELECT(myCon, SQL, WSREC.DBDir)
        If RsChat.Rows.Count = 0 Then
            PreDateChk = False
            Exit Function
        End If

        If DayChk = False Then
            Dim preChatDate As String = Strings.Left(RsChat.Rows(0)("ch_updatedate"), 12)
            If RsChat.Rows(0)("ch_id") = _localUserId And RsChat.Rows(0)("ch_etc1") <> "1" Then
                ' Val reads the leading digits as a number, so NowDate has to hold the same
                ' 12-character prefix form; any further digits in it make Val produce a larger
                ' number and the test False.
                If Val(preChatDate) = Val(NowDate) Then
                    PreDateChk = True
                Else
                    PreDateChk = False
                End If
            Else
                PreDateChk = False
            End If
        Else
            ' Only the first 8 characters are compared, as strings, so a match on that prefix is
            ' enough whatever follows it.
            If Strings.Left(NowDate, 8) = Strings.Left(RsChat.Rows(0)("ch_updatedate"), 8) Then
                PreDateChk = True
            Else
                PreDateChk = False
            End If
            RsChat.Dispose()
            RsChat = Nothing
        End If
    End Function
    ''' <summary>
    ''' Writes the time text DateChat into the "상대채팅" cell of ChatRow, right-aligned and vertically
    ''' centred, and stores Lastauto in the Auto column, which ChatUnreadUpdate later reads as the
    ''' message number of that row.
    ''' </summary>
    Private Sub ChatDateInput(ByVal ChatRow As Integer, ByVal DateChat As String, ByVal Lastauto As Integer, Optional ByVal PreChatDateDel As Boolean = False)
        With SprChat.Sheets(0)
            .Cells(ChatRow, .Columns("상대채팅").Index).Value = DateChat
            .Cells(ChatRow, .Columns("상대채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
            .Cells(ChatRow, .Columns("상대채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(ChatRow, .Columns("Auto").Index).Value = Lastauto
            ' With PreChatDateDel the previous row's "상대채팅" value is cleared, but only when that
            ' cell spans a single column; cells spanning 3 or 4 columns, which ChatUnreadUpdate
            ' treats as message rows, keep their text. Row 0 has no previous row and is skipped.
            If PreChatDateDel = True Then
                If ChatRow > 0 Then
                    If .Cells(ChatRow - 1, .Columns("상대채팅").Index).ColumnSpan = 1 Then
                        .Cells(ChatRow - 1, .Columns("상대채팅").Index).Value = ""
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Stores one outgoing message and its bookkeeping in this order: insert into chatmessage, move
    ''' the room's chl_updatedate, raise unread counts and alert flags for the other members, then
    ''' look up the new ch_auto. ByRef ChAuto receives that number, and FileAuto receives a new file
    ''' number when FileSend is True; otherwise FileAuto keeps the caller's value and is stored as
    ''' is in ch_etc2.
    ''' </summary>
    Private Sub ChatSave(ByVal chatListAuto As Integer, ByVal DateChat As String,
                         ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean,
                         ByRef ChAuto As Integer, ByVal ChatText As String,
                         ByVal FileSend As Boolean, ByRef FileAuto As String, Optional ByVal ReplyAuto As String = "")
        Dim SQL As String = ""
        Dim RsChat As DataTable

        ChatText = SqlStr(ChatText, 0)

        Dim GroupGubun As String = If(GroupChatting = True, "1", "0")
        Dim ChatGubun As String = If(ComChatGubun = True, "1", "0")

        ' The file number is taken before the INSERT so the message row can carry it in ch_etc2.
        If FileSend = True Then FileAuto = GetNextChatfileAuto()

        SQL = " INSERT INTO chatmessage (ch_chlauto, ch_gubun, ch_groupgubun, ch_id, ch_username, ch_content, ch_updatedate, ch_indate, ch_inuser, ch_etc2, ch_etc3) VALUES ( "
        ' DateChat fills both ch_updatedate and ch_indate; the lookup at the end finds this row
        ' again through ch_indate = DateChat.
        SQL &= vbLf & " " & chatListAuto & ", '" & ChatGubun & "', '" & GroupGubun & "', '" & _localUserId & "', '" & lUsrRName & "', '" & ChatText & "', '" & DateChat & "' , '" & DateChat & "', '" & _localUserId & "', '" & FileAuto & "', '" & ReplyAuto & "' )"

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' ChatListLoad in frmMessenger sorts rooms by chl_updatedate descending, so this moves the
        ' room to the top of the room list on its next reload.
        SQL = " UPDATE chatlist SET chl_updatedate = '" & DateChat & "' WHERE chl_auto = " & chatListAuto & " AND chl_gubun = '" & ChatGubun & "' AND chl_groupgubun = '" & GroupGubun & "' AND chl_dc = '0' "
        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' Unread counts rise only for members whose chu_focus is '0'; FormFocusChange sets it to
        ' '1' while their chat window is active, so a member looking at the room gets no
        ' increment.
        SQL = " UPDATE chatuserinfo SET chu_unread = chu_unread + 1 WHERE "
        ' One-to-one chats add to the other party's row only; group chats add to every member
        ' except the sender.
        SQL &= If(GroupChatting = False, " chu_userid = '" & _otherUserId & "' ", " chu_userid <> '" & _localUserId & "' ")
        SQL &= " AND chu_chlauto = " & chatListAuto & " AND chu_gubun = '" & ChatGubun & "' AND chu_groupgubun = '" & GroupGubun & "' AND chu_focus = '0' AND chu_dc = '0' ; "
        ' The second statement flags rooms for a pop-up: every other member with chu_alrim '0'
        ' (alerts on) and no focus gets chu_alrimform '1', which TimerMessenger_Tick in
        ' frmMessenger reads, shows and resets to '0'.
        SQL &= vbLf & " UPDATE chatuserinfo SET chu_alrimform = '1' WHERE chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ChatGubun & "' AND chu_groupgubun = '" & GroupGubun & "' AND chu_userid <> '" & _localUserId & "' AND chu_alrim = '0' AND chu_focus = '0' AND chu_dc = '0' "

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' MAX over the sender's rows with this exact ch_indate recovers the number just inserted;
        ' if two sends share the same DateChat, the larger number is returned.
        SQL = " SELECT MAX(ch_auto) maxchauto FROM chatmessage WHERE ch_chlauto = '" & chatListAuto & "' AND ch_gubun = '" & ChatGubun & "' "
        SQL &= " AND ch_groupgubun = '" & GroupGubun & "' AND ch_id = '" & _localUserId & "' AND ch_indate = '" & DateChat & "' AND ch_dc = '0' "
        RsChat = My_SELECT(myCon, SQL, WSREC.DBDir)
        If RsChat.Rows.Count = 0 Then
            RsChat.Dispose()
            RsChat = Nothing
            Exit Sub
        End If

        ' MAX returns one row holding NULL when nothing matched; then ChAuto keeps the caller's
        ' value and ChatReadSave is not called.
        If Not RsChat.Rows(0).IsNull("maxchauto") Then
            ChAuto = RsChat.Rows(0)("maxchauto")
            ChatReadSave(chatListAuto, ChAuto, _localUserId, GroupChatting, ComChatGubun, False, False)
        End If

        RsChat.Dispose()
        RsChat = Nothing
    End Sub
    ''' <summary>
    ''' Returns the number of non-deleted chatuserinfo rows for the room, kind and group flag, 0
    ''' when none is on record.
    ''' </summary>
    Private Function ChatUserCountRead(ByVal chatListAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean) As Integer
        Dim RsChat As DataTable
        Dim SQL As String
        Dim GroupGubun As String = If(GroupChatting = True, "1", "0")
        Dim ChatGubun As String = If(ComChatGubun = True, "1", "0")
        SQL = " SELECT * FROM chatuserinfo WHERE chu_chlauto = '" & chatListAuto & "' AND chu_gubun = '" & ChatGubun & "' "
        SQL &= " AND chu_groupgubun = '" & GroupGubun & "' AND chu_dc = '0' "
        RsChat = My_SELECT(myCon, SQL, WSREC.DBDir)
        ChatUserCountRead = RsChat.Rows.Count
        RsChat.Dispose()
        RsChat = Nothing

    End Function

    ''' <summary>
    ''' Enter without Ctrl sends through BtnSend_Click; with Ctrl the key is left unhandled so the
    ''' text box keeps its normal handling of it. Escape closes the reply strip.
    ''' </summary>
    Private Sub TxtChat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtChat.KeyPress
        Dim ChatText As String = TxtChat.Text
        If e.KeyChar = ChrW(Keys.Enter) Then
            If My.Computer.Keyboard.CtrlKeyDown = False Then
                ' A box holding nothing or a single line feed is not sent; the key is swallowed
                ' and the box emptied.
                If ChatText = "" Or ChatText = vbLf Then
                    e.Handled = True
                    TxtChat.Text = ""
                Else

                    e.Handled = True
                    BtnSend_Click(sender, Nothing)
                End If
            End If
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            ' Escape with the reply strip shown empties its text and Tag and hides it; otherwise
            ' Escape does nothing here.
            If txtReply.Visible = True Then
                txtReply.Text = ""
                txtReply.Tag = ""
                txtReply.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports focus to the database only on a change from unfocused, once the window is open,
    ''' after the first TimerChat tick and when a connection exists.
    ''' </summary>
    Private Sub frmChatting_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If (FormFocus = False) Then
            If FormOpen = True And ActivateEventDelay = True Then
                If myCon Is Nothing = False Then
                    FormFocusChange(True, GroupChatting, ComChatGubun)
                    FormFocus = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the Activated handler that reports loss of focus; unlike it, it does not look at
    ''' myCon.
    ''' </summary>
    Private Sub frmChatting_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If (FormFocus = True) Then
            If FormOpen = True And ActivateEventDelay = True Then
                FormFocusChange(False, GroupChatting, ComChatGubun)
                FormFocus = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored chu_focus of the local user for this window's room (ChlAuto is the form's
    ''' field, not a parameter) and writes only when it differs from FocusState. Gaining focus sets
    ''' chu_focus '1', resets chu_unread to 0, marks the user's pending chatread rows as read and
    ''' calls AllUserReadCheck; losing focus sets chu_focus back to '0'. Without a matching
    ''' chatuserinfo row nothing is written.
    ''' </summary>
    Private Sub FormFocusChange(ByVal FocusState As Boolean, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean)
        Dim RsChat As DataTable
        Dim GroupGubun As String = If(GroupChatting = True, "1", "0")
        Dim ChatGubun As String = If(ComChatGubun = True, "1", "0")

        Dim SQL As String = " SELECT chu_focus FROM chatuserinfo WHERE chu_userid = '" & _localUserId & "' AND chu_chlauto = " & ChlAuto & " "
        SQL &= " AND chu_gubun = '" & ChatGubun & "' and chu_groupgubun = '" & GroupGubun & "' AND chu_dc = '0' "
        RsChat = My_SELECT(myCon, SQL, WSREC.DBDir)

        If RsChat.Rows.Count = 0 Then
            RsChat.Dispose()
            RsChat = Nothing
            Exit Sub
        End If
        ' Val turns the stored text into a number, so empty or non-numeric text also counts as
        ' unfocused.
        If Val(RsChat.Rows(0)("chu_focus")) = "0" Then
            If FocusState = True Then
                SQL = " UPDATE chatuserinfo SET chu_focus = '1', chu_unread = '0' WHERE chu_userid = '" & _localUserId & "' AND chu_chlauto = " & ChlAuto & " AND chu_gubun = '" & ChatGubun & "' AND chu_groupgubun = '" & GroupGubun & "' AND chu_dc = '0' ; "
                ' Only chatread rows whose chr_allread is still '0' are marked.
                SQL &= vbLf & " UPDATE chatread SET chr_userread = '1' WHERE chr_chlauto = '" & ChlAuto & "' AND chr_userid = '" & _localUserId & "' AND chr_gubun = '" & ChatGubun & "' AND chr_groupgubun = '" & GroupGubun & "' AND chr_allread = '0' AND chr_dc = '0' "
                My_EXECUTE(myCon, SQL, WSREC.DBDir)
                Call AllUserReadCheck(ChlAuto, GroupChatting, ComChatGubun)

            End If
        Else
            If FocusState = False Then
                SQL = " UPDATE chatuserinfo SET chu_focus = '0' WHERE chu_userid = '" & _localUserId & "' AND chu_chlauto = " & ChlAuto & " AND chu_gubun = '" & ChatGubun & "' AND chu_dc = '0' "
                My_EXECUTE(myCon, SQL, WSREC.DBDir)
            End If
        End If

        RsChat.Dispose()
        RsChat = Nothing
    End Sub

    ''' <summary>
    ''' Refreshes the unread numbers shown beside messages in SprChat. It collects the grid's
    ''' message rows in order, asks the database how many members have not yet read each message
    ''' from the first shown one onward, and writes numbers back only where grid and result line up
    ''' one-to-one.
    ''' </summary>
    Private Sub ChatUnreadUpdate(chatListAuto As Integer, lUsrRID As String, GroupChatting As Boolean, ComChatGubun As Boolean)
        Dim chAuto As Integer
        Dim arrTmp(,,) As String = New String(1, 1, 0) {}
        Dim arrChat(,) As String = New String(1, 0) {}
        Dim i As Integer = 0
        Dim SQL As String
        Dim RsChat As DataTable

        Dim GroupGubun As String = If(GroupChatting = True, "1", "0")
        Dim ChatGubun As String = If(ComChatGubun = True, "1", "0")

        SprChat.SuspendLayout()
        With SprChat.Sheets(0)
            ' arrTmp holds per message slot i: (0,0,i) the Auto value, (1,0,i) the grid row and
            ' (0,1,i) the count now shown. A row with an Auto value matching none of the three
            ' layouts below does not advance i, so the next row reuses its slot.
            For r As Integer = 0 To .RowCount - 1
                If .Cells(r, .Columns("Auto").Index).Value Is Nothing = False Then
                    ' The first Auto found is the lower bound of the query, so only messages from
                    ' the top of the grid onward are counted; with no Auto cell at all it stays 0.
                    If chAuto = 0 Then chAuto = .Cells(r, .Columns("Auto").Index).Value
                    ReDim Preserve arrTmp(1, 1, i)
                    arrTmp(0, 0, i) = .Cells(r, .Columns("Auto").Index).Value
                    arrTmp(1, 0, i) = r
                    If .Cells(r, .Columns("내채팅").Index).ColumnSpan = 3 Then
                        arrTmp(0, 1, i) = .Cells(r, .Columns("내채팅카운트").Index).Value
                        i += 1
                    ElseIf .Cells(r, .Columns("상대채팅").Index).ColumnSpan = 3 Then
                        arrTmp(0, 1, i) = .Cells(r, .Columns("상대채팅카운트").Index).Value
                        i += 1
                    ' Light gray rows spanning 4 columns take a slot without a count; that count
                    ' stays Nothing, which the string comparison below treats as empty, so such
                    ' rows are never updated.
                    ElseIf .Cells(r, .Columns("상대채팅").Index).ColumnSpan = 4 And .Cells(r, .Columns("상대채팅").Index).BackColor = Color.LightGray Then
                        i += 1
                    End If
                End If
            Next

            ' Per message, chongcount is the number of chatread rows and readcount those with
            ' chr_userread '1'. The HAVING clause keeps only messages where lUsrRID has a chatread
            ' row with chr_leave '0' and none with chr_leave '1'.
            SQL = " SELECT *, SUM(CASE WHEN chr_userread = '1' THEN 1 ELSE 0 END) readcount, "
            SQL &= vbLf & " COUNT(1) chongcount, "
            SQL &= vbLf & " SUM(CASE WHEN chr_userid = '" & lUsrRID & "' AND chr_leave = '1' THEN 1 ELSE 0 END) leavechat, "
            SQL &= vbLf & " SUM(CASE WHEN chr_userid = '" & lUsrRID & "' AND chr_leave = '0' THEN 1 ELSE 0 END) notleave "
            SQL &= vbLf & " FROM chatmessage "
            SQL &= vbLf & " INNER JOIN chatread "
            SQL &= vbLf & " ON ch_auto = chr_chauto "
            SQL &= vbLf & " WHERE ch_chlauto = " & chatListAuto & " "
            SQL &= vbLf & " AND ch_auto >= '" & chAuto & "' "
            SQL &= vbLf & " AND ch_gubun = '" & ChatGubun & "' "
            SQL &= vbLf & " AND ch_groupgubun = '" & GroupGubun & "' "
            SQL &= vbLf & " AND chr_groupgubun = '" & GroupGubun & "' "
            SQL &= vbLf & " AND ch_dc = '0' "
            SQL &= vbLf & " GROUP BY ch_auto HAVING leavechat = '0' AND notleave = '1' "
            SQL &= vbLf & " ORDER BY ch_auto ASC "

            RsChat = My_SELECT(myCon, SQL, WSREC.DBDir)
            If RsChat.Rows.Count <> 0 Then
                For j = 0 To RsChat.Rows.Count - 1
                    With RsChat.Rows(j)
                        ReDim Preserve arrChat(1, j)
                        arrChat(0, j) = .Item("ch_auto")
                        ' A fully read message gets an empty string, otherwise the difference;
                        ' e.g. 3 rows with 2 read gives 1.
                        arrChat(1, j) = If(.Item("chongcount") - .Item("readcount") = 0, "", .Item("chongcount") - .Item("readcount"))
                    End With
                Next
            End If
            ' Counts are written only when grid slots and result rows are equally many, and then
            ' position by position. Example: slots for Auto 10 (showing "2") and 11 (showing "1");
            ' the query returns 10 with 3 rows, 2 read, and 11 with 3 rows, 3 read. Both sides
            ' have 2 entries, so row 10 now shows "1" and row 11 shows "". If the numbers of
            ' entries differ, nothing changes this tick.
            If i = RsChat.Rows.Count Then ' 인원변동 없음
                For j = 0 To i - 1
                    If arrTmp(0, 1, j) <> "" AndAlso arrTmp(0, 0, j) = arrChat(0, j) AndAlso arrTmp(0, 1, j) <> arrChat(1, j) Then
                        If .Cells(arrTmp(1, 0, j), .Columns("내채팅").Index).ColumnSpan = 3 Then
                            .Cells(arrTmp(1, 0, j), .Columns("내채팅카운트").Index).Value = arrChat(1, j)
                        ElseIf .Cells(arrTmp(1, 0, j), .Columns("상대채팅").Index).ColumnSpan = 3 Then
                            .Cells(arrTmp(1, 0, j), .Columns("상대채팅카운트").Index).Value = arrChat(1, j)
                        End If
                    End If
                Next
            End If
            RsChat.Dispose()
            RsChat = Nothing
        End With
        SprChat.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Polls the open chat: the first tick enables the focus handlers, ChatUpdate runs on every
    ''' tick, and unread numbers are refreshed when the grid has rows.
    ''' </summary>
    Private Sub TimerChat_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerChat.Tick
        ActivateEventDelay = True
        ChatUpdate(ChlAuto, GroupChatting, _localUserId, ComChatGubun, False)
        If SprChat.Sheets(0).RowCount > 0 Then
            ' While PrechatReading is True the handler returns here, which also skips the alert
            ' button and name refresh below.
            If PrechatReading = True Then Exit Sub
            ChatUnreadUpdate(ChlAuto, _localUserId, GroupChatting, ComChatGubun)
        End If
        ' The alert button state and the room name are refreshed only while this window holds
        ' focus.
        If FormFocus = True Then
            Call AlrimButtonChk(ChlAuto, GroupChatting, ComChatGubun)
            ChatNameFind(ChlAuto, _localUserId, GroupChatting, ComChatGubun, lblUsername.Text)
        End If

    End Sub

End Class
