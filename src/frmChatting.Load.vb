' Sets up a chat window on load and fills its grid with earlier messages from the chatmessage and
' chatread tables. The Load handler reads the user ids, builds the header text from either the
' one-to-one records or the group invite list, and then takes one of three paths: create a room
' when ChlAuto is not positive, record newly added invitees, or load history. PreChatRead pages
' older messages 25 at a time, using the Auto value of the topmost grid row as its cursor and
' inserting each message at the top of the sheet. InviteUserADDMessage joins each flagged invitee
' and rewrites the room name. ScrollTopCount, PrechatAllread and PrechatReading carry paging state
' between calls.
Imports pelnodexVarSetup
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend OtherUserRecord As clsVarSetup.userRecord
    Friend LocalComputerRecord As ComputerRecord
    Friend OtherComputerRecord As ComputerRecord
    ''' <summary>
    ''' A value of zero or less makes Load create a room and read its number back before anything
    ''' else uses it.
    ''' </summary>
    Friend ChlAuto As Integer                     '채팅방 번호
    ''' <summary>
    ''' Chooses computer records over user records for names and becomes the '1'/'0' flag compared
    ''' with chl_gubun and ch_gubun.
    ''' </summary>
    Friend ComChatGubun As Boolean                '클라이언트 to 지점 채팅
    ''' <summary>
    ''' Becomes the '1'/'0' flag compared with chl_groupgubun, ch_groupgubun and chr_groupgubun.
    ''' </summary>
    Friend GroupChatting As Boolean               '단체채팅
    ''' <summary>
    ''' When True in a group chat, the header is built from InviteName; otherwise lblUsernames is
    ''' shown as given.
    ''' </summary>
    Friend GroupInviteChat As Boolean             '단체채팅(로그인중이거나 로그아웃유저 다이렉트 초대 체크) 
    Friend lblUsernames As String                 '단체채팅 초대된 직원 이름
    ''' <summary>
    ''' InviteID, InviteName and InviteAddCheck are read with the same index, so InviteID and
    ''' InviteName must be at least as long as InviteAddCheck.
    ''' </summary>
    Friend InviteID() As String                   '단체채팅 초대된 직원 ID 목록
    Friend InviteName() As String                 '단체채팅 초대된 직원 이름 목록
    Friend InviteAddCheck() As Boolean            '단체채팅 추가 초대 완료체크
    ''' <summary>
    ''' With an existing room, makes Load save user info and join the flagged invitees before it
    ''' loads history.
    ''' </summary>
    Friend InviteAdd As Boolean                   '단체채팅 추가 초대
    ''' <summary>
    ''' Passed to UserIDRead in Load, then used by PreChatRead to tell the local user's messages
    ''' apart and to filter on chr_userid.
    ''' </summary>
    Private _localUserId As String
    Private lUsrRName As String
    Private _otherUserId As String
    ''' <summary>
    ''' Zero marks the first page, which scrolls to the newest message; it drops by one each time a
    ''' page comes back empty.
    ''' </summary>
    Private ScrollTopCount As Integer             '스크롤업 방지
    ''' <summary>
    ''' Set when a page returns no rows; nothing in this file clears it.
    ''' </summary>
    Private PrechatAllread As Boolean             '이전채팅 모두읽음(조회되는 이전채팅이 더이상 없음) 
    ''' <summary>
    ''' True only while fetched rows are being inserted into the grid.
    ''' </summary>
    Private PrechatReading As Boolean             '이전채팅 가져오는 중

    Private Sub frmChatting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Clearing the sheet leaves PreChatRead no Auto cursor, so the first page it fetches is
        ' the newest 25 messages.
        SprChat.Sheets(0).RowCount = 0
        SpreadSetCursor(Me)
        UserIDRead(_localUserId, lUsrRName, _otherUserId, ComChatGubun)

        If GroupChatting = False Then

            If ComChatGubun Then
                lblUsername.Text = OtherComputerRecord.Name
            Else
                lblUsername.Text = OtherUserRecord.Name
            End If

            ' New room: ChatlistCreate runs first, the room number is then read back, and
            ' ChatuserinfoSave needs that number. No history is loaded because the room has just
            ' been made.
            If ChlAuto <= 0 Then
                Call ChatlistCreate(GroupChatting, ComChatGubun)
                ChlAuto = ChlAutoValueRead(GroupChatting, ComChatGubun)
                Call ChatuserinfoSave(ChlAuto, GroupChatting, ComChatGubun)

            ElseIf InviteAdd = True Then
                Call ChatuserinfoSave(ChlAuto, GroupChatting, ComChatGubun)
                Call InviteUserADDMessage(ChlAuto, GroupChatting, ComChatGubun)
                Call PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, 0)

            Else
                Call PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, 0)
            End If

        Else 'GroupChatting = True

            If GroupInviteChat Then

                ' Header is the local name followed by the invitees, e.g. local "A" with
                ' InviteName {"B"} gives "A, B". An empty InviteName leaves the label unchanged.
                If InviteName.Length = 1 Then
                    If ComChatGubun Then
                        lblUsername.Text = LocalComputerRecord.Name & ", " & InviteName(0)
                    Else
                        lblUsername.Text = LocalUserRecord.Name & ", " & InviteName(0)
                    End If

                ElseIf InviteName.Length > 1 Then
                    Dim StrName As String = ""

                    For i As Integer = 0 To InviteName.Length - 1

                        If i = 0 Then
                            If ComChatGubun Then
                                StrName &= LocalComputerRecord.Name & ", " & InviteName(i)
                            Else
                                StrName &= LocalUserRecord.Name & ", " & InviteName(i)
                            End If

                        Else
                            StrName &= ", " & InviteName(i)
                        End If
                    Next
                    lblUsername.Text = StrName
                End If

            Else
                lblUsername.Text = lblUsernames
            End If

            ' Same room setup as the one-to-one branch, with GroupChatting True reaching every
            ' call.
            If ChlAuto <= 0 Then
                Call ChatlistCreate(GroupChatting, ComChatGubun)
                ChlAuto = ChlAutoValueRead(GroupChatting, ComChatGubun)
                Call ChatuserinfoSave(ChlAuto, GroupChatting, ComChatGubun)

            ElseIf InviteAdd = True Then
                Call ChatuserinfoSave(ChlAuto, GroupChatting, ComChatGubun)
                Call InviteUserADDMessage(ChlAuto, GroupChatting, ComChatGubun)
                Call PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, 0)

            Else
                Call PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, 0)
            End If

        End If

        ' The tooltip repeats the full header text, which can be long for group rooms.
        Dim ToolTip1 As New ToolTip With {
            .ShowAlways = True,
            .InitialDelay = 500,
            .ReshowDelay = 500
        }
        ' Set after the header is final, so it matches the text shown.
        ToolTip1.SetToolTip(lblUsername, lblUsername.Text)

        Call AlrimButtonChk(ChlAuto, GroupChatting, ComChatGubun)
        Call FontSizeSettingRead()

        ' Places the form at the bottom-right corner of the primary screen's working area, e.g.
        ' 1920x1040 with a 400x600 form gives (1520, 440).
        Dim myX As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Dim myY As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Me.Location = New System.Drawing.Point(myX, myY)
        Me.ActiveControl = TxtChat
        ' Tag holds room number and group flag joined by "&", e.g. 15 and True give "15&True".
        Me.Tag = ChlAuto & "&" & GroupChatting
        Me.Text = lblUsername.Text & "-대화창"

        ' The first look for new messages is taken now, so none sent after the window opened is missed.
        Call ChatUpdate(ChlAuto, GroupChatting, _localUserId, ComChatGubun, False)
        ' The timer fires every 1000 ms once the first ChatUpdate has run.
        TimerChat.Interval = 1000
        TimerChat.Start()
        ' FormFocus and FormOpen are set only after the room number, history and timer are ready.
        Call FormFocusChange(True, GroupChatting, ComChatGubun)
        FormFocus = True
        FormOpen = True
    End Sub

    ''' <summary>
    ''' Joins each invitee flagged in InviteAddCheck and, if at least one joined, renames the room.
    ''' A Nothing InviteAddCheck means nothing is done.
    ''' </summary>
    Private Sub InviteUserADDMessage(ChlAuto As Integer, GroupChatting As Boolean, ComChatGubun As Boolean)

        ' Flags are sent as '1'/'0' strings, the same way they are matched in chatlist.
        Dim GubunGCt As String = If(GroupChatting = True, "1", "0")
        Dim GubunCCt As String = If(ComChatGubun = True, "1", "0")

        If InviteAddCheck IsNot Nothing Then

            Dim Cnt As Integer

            For i As Integer = 0 To InviteAddCheck.Length - 1

                If InviteAddCheck(i) = True Then
                    ' InviteID(i) and InviteName(i) must line up with InviteAddCheck(i), or the
                    ' wrong person is joined.
                    modChat.ChattingJoin(ChlAuto, GroupChatting, ComChatGubun, InviteID(i), InviteName(i), _localUserId)
                    Cnt += 1
                End If
            Next

            ' The rename runs only when at least one invitee was joined in this call.
            If Cnt > 0 Then
                Dim StrSql As String = " UPDATE chatlist SET chl_name = '"
                ' With a single invitee, a one-to-one room keeps its name and the method returns
                ' without an update.
                If InviteName.Length = 1 Then

                    If GroupChatting = True Then
                        StrSql &= MySqlHelper.EscapeString(lUsrRName & "") & ", " & MySqlHelper.EscapeString(InviteName(0) & "") & "' WHERE chl_auto = '" & ChlAuto & "' AND chl_gubun = '" & GubunCCt & "' AND chl_groupgubun = '" & GubunGCt & "' AND chl_dc = '0' "
                    Else
                        Exit Sub
                    End If

                ElseIf InviteName.Length > 1 Then

                    ' The new name lists the local real name and every name in InviteName, not
                    ' only the newly flagged ones: "A" with {"B", "C"} stores 'A, B, C'. The loop
                    ' runs over InviteID but reads InviteName, so both need the same length.
                    For i As Integer = 0 To InviteID.Length - 1

                        If i = 0 Then
                            ' Names are escaped because they go inside the quoted chl_name
                            ' literal; ChlAuto is an Integer and is appended as is.
                            StrSql &= MySqlHelper.EscapeString(lUsrRName & "") & ", " & MySqlHelper.EscapeString(InviteName(i) & "")
                        Else
                            StrSql &= ", " & MySqlHelper.EscapeString(InviteName(i) & "")
                        End If
                    Next

                    StrSql &= "' WHERE chl_auto = '" & ChlAuto & "' AND chl_gubun = '" & GubunCCt & "' AND chl_groupgubun = '" & GubunGCt & "' AND chl_dc = '0' "
                End If

                ' The update is limited to the room's chl_auto, both flags, and chl_dc = '0'.
                Call My_EXECUTE(myCon, StrSql, WSREC.DBDir)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches up to 25 messages older than the topmost one shown and inserts them above it. The
    ''' query is newest-first and each message is inserted at row 0, so the grid ends up oldest at
    ''' top. ScrollCnt is not read in this method.
    ''' </summary>
    Private Sub PreChatRead(lUsrRID As String, Chlauto As Integer, GroupChatting As Boolean, ComChatGubun As Boolean, Optional ScrollCnt As Integer = 0)

        Dim sqlstr As String
        Dim dt As DataTable
        Dim fileAuto As String
        ' Default bubble colors; rows with a file value replace both, and the loop restores them
        ' on the next row without a file.
        Dim lcolor As Color = Color.FromArgb(210, 234, 240)             '내채팅 색
        Dim rcolor As Color = Color.FromArgb(252, 230, 212)             '상대편채팅 색
        Dim lGubun As String = If(GroupChatting = True, "1", "0")
        Dim cGubun As String = If(ComChatGubun = True, "1", "0")    '지점전송 체크
        Dim oldestAuto As String = ""
        ' Font size comes from My.Settings.ChatFontsize, so a changed setting affects only rows
        ' loaded after the change.
        Dim newFont As New System.Drawing.Font("굴림", My.Settings.ChatFontsize)
        Dim CommentFore As Color = Color.FromArgb(251, 146, 98)
        Dim senderName As String

        '스프레드 등록 마지막 auto(정렬)
        With SprChat.Sheets(0)
            ' Rows are always inserted at the top, so the first row with an Auto value holds the
            ' oldest message shown. Spacer, name and date rows have no Auto value and are skipped.
            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, .Columns("Auto").Index).Value IsNot Nothing Then
                    oldestAuto = .Cells(i, .Columns("Auto").Index).Value
                    Exit For
                End If
            Next
        End With

        ' Counts are over the message's chatread rows: readcount is rows with chr_userread '1',
        ' chongcount is all rows, and leavechat and notleave count the local user's rows with
        ' chr_leave '1' and '0'.
        sqlstr = " SELECT *, SUM(CASE WHEN chr_userread = '1' THEN 1 ELSE 0 END) readcount, "
        sqlstr &= vbLf & " COUNT(1) chongcount, "
        sqlstr &= vbLf & " SUM(CASE WHEN chr_userid = '" & MySqlHelper.EscapeString(lUsrRID & "") & "' AND chr_leave = '1' THEN 1 ELSE 0 END) leavechat, "
        sqlstr &= vbLf & " SUM(CASE WHEN chr_userid = '" & MySqlHelper.EscapeString(lUsrRID & "") & "' AND chr_leave = '0' THEN 1 ELSE 0 END) notleave "
        sqlstr &= vbLf & " FROM chatmessage "
        sqlstr &= vbLf & " INNER JOIN chatread "
        sqlstr &= vbLf & " ON ch_auto = chr_chauto "
        sqlstr &= vbLf & " WHERE ch_chlauto = " & Chlauto & " "

        ' The cursor keeps each page strictly older than the previous one. With an empty grid
        ' there is no bound, so the newest messages come first.
        If Not oldestAuto = "" Then
            sqlstr &= vbLf & " AND ch_auto < '" & oldestAuto & "' "
        End If
        sqlstr &= vbLf & " AND ch_gubun = '" & cGubun & "' "
        sqlstr &= vbLf & " AND ch_groupgubun = '" & lGubun & "' "
        sqlstr &= vbLf & " AND chr_groupgubun = '" & lGubun & "' "
        sqlstr &= vbLf & " AND ch_dc = '0' "
        ' Keeps only messages where the local user has exactly one chatread row, with chr_leave
        ' '0' and none with '1'.
        sqlstr &= vbLf & " GROUP BY ch_auto HAVING leavechat = '0' AND notleave = '1' "
        ' Descending order with LIMIT 25 returns the 25 newest messages below the cursor, and row
        ' 0 of dt is the newest.
        sqlstr &= vbLf & " ORDER BY ch_auto DESC "
        sqlstr &= vbLf & " LIMIT 25 "
        dt = My_SELECT(myCon, sqlstr, WSREC.DBDir)

        '이전채팅 있을때
        With SprChat.Sheets(0)
            If dt.Rows.Count <> 0 Then
                SprChat.SuspendLayout()
                PrechatReading = True
                Dim olderSenderId As String
                Dim iContent As String
                Dim iconTime As String
                Dim chkDate As String
                Dim chkDate2 As String
                Dim readcount As String
                Dim iYmd As String
                Dim iYmd2 As String
                Dim iAutoValue As Integer
                ' Row count before inserting; the viewport math after the loop uses it.
                Dim RowCountBefore As Integer = .RowCount
                Dim iReplyAuto As Integer
                Dim iReplyCheck As Boolean = False
                Dim senderId As String
                Dim rd As DataRow
                ' Reply messages get this rich-text cell instead of the default cell.
                Dim CellReply As New FarPoint.Win.Spread.CellType.RichTextCellType With {.Multiline = True, .WordWrap = True, .ReadOnly = True, .MaxLength = 9999999}
                For i As Integer = 0 To dt.Rows.Count - 1
                    rd = dt.Rows(i)
                    senderId = rd("ch_id")    '누군지 확인용
                    ' The next dt row is the message just before this one in time. For the last
                    ' row it is "", so a run of messages never crosses a page boundary.
                    olderSenderId = If(i = dt.Rows.Count - 1, "", dt.Rows(i + 1).Item("ch_id"))    '전자와 후자가 같은 사람인지 확인 
                    iContent = rd("ch_content")
                    ' The first 12 characters of ch_updatedate are compared to group messages with
                    ' the same stamp; the first 8 decide date separators.
                    iconTime = ChatDateFormat(Strings.Left(rd("ch_updatedate"), 12))
                    iAutoValue = rd("ch_auto")
                    Dim ch_etc1 As String = rd("ch_etc1")
                    ' Unread count is all chatread rows minus read ones, e.g. 5 and 3 give "2".
                    ' Zero is shown as blank.
                    readcount = rd("chongcount") - rd("readcount")
                    readcount = If(readcount = 0, "", readcount)

                    chkDate2 = If(i = dt.Rows.Count - 1, "", Strings.Left(dt.Rows(i + 1).Item("ch_updatedate"), 12))

                    chkDate = Strings.Left(rd("ch_updatedate"), 12)
                    iYmd = Strings.Left(rd("ch_updatedate"), 8)
                    iYmd2 = If(i = dt.Rows.Count - 1, "", Strings.Left(dt.Rows(i + 1).Item("ch_updatedate"), 8))
                    fileAuto = Trim(rd("ch_etc2") & "")

                    ' A message is a reply when ch_etc3 is non-empty or its numeric value is above
                    ' zero; its content is then rebuilt by ReplyContent from that number.
                    iReplyCheck = Not Trim(rd("ch_etc3") & "") = ""
                    If Not Trim(rd("ch_etc3") & "") = "" Then
                        iReplyAuto = Val(rd("ch_etc3"))
                    End If

                    If iReplyAuto > 0 Then
                        iReplyCheck = True
                    End If

                    If iReplyCheck Then
                        iContent = ReplyContent(iReplyAuto, iContent)
                    End If

                    ' A non-empty ch_etc2 marks a file row. Its value is stored in the row Tag,
                    ' and both bubble colors switch to the file color.
                    If Not fileAuto = "" Then
                        lcolor = Color.FromArgb(251, 146, 98)
                        rcolor = Color.FromArgb(251, 146, 98)
                    Else
                        lcolor = Color.FromArgb(210, 234, 240)
                        rcolor = Color.FromArgb(252, 230, 212)
                    End If

                    ' A non-empty ch_etc1 is drawn by GuideChatMessage in two rows. The jump goes on
                    ' to the date separator and the reset of the reply values at the end of the loop.
                    If Not ch_etc1 = "" Then
                        .AddRows(0, 2)
                        Call GuideChatMessage(1, .Columns("상대채팅").Index, iContent, iAutoValue)
                        GoTo Chk
                    End If

                    ' Messages from the local user go in the 내채팅 column with the time in 상대채팅.
                    ' Other users' messages go in 상대채팅 with the time in 상대입력시간.
                    If senderId = lUsrRID Then

                        If senderId = olderSenderId Then

                            ' Same sender and same stamp as the older message, or the oldest row
                            ' of the page: one row with no spacer, so consecutive messages stack
                            ' tightly.
                            If chkDate = chkDate2 Or chkDate2 = "" Then
                                .AddRows(0, 1)
                                .Cells(0, .Columns("내채팅").Index).ColumnSpan = 3
                                If iReplyCheck Then .Cells(0, .Columns("내채팅").Index).CellType = CellReply
                                .Cells(0, .Columns("내채팅").Index).Value = iContent
                                .Cells(0, .Columns("내채팅").Index).Font = newFont
                                .Cells(0, .Columns("내채팅").Index).BackColor = lcolor
                                ' Row height is fitted to the content before the time and count
                                ' cells are filled.
                                Call SetPreferHeight(SprChat, 0, 0)
                                .Cells(0, .Columns("상대채팅").Index).Value = iconTime                ' 시간을 대채팅 칼럼에 
                                .Cells(0, .Columns("상대채팅").Index).Tag = iconTime
                                ' The row below holds the newer message inserted just before. If
                                ' its time Tag matches, this time is blanked, so only the newest
                                ' of a same-stamp run shows it. The first message of a page skips
                                ' this check.
                                If i > 0 AndAlso .Cells(1, .Columns("상대채팅").Index).Tag = iconTime Then
                                    .Cells(0, .Columns("상대채팅").Index).Value = ""
                                End If
                                .Cells(0, .Columns("내채팅카운트").Index).Value = readcount        '카운트는 내채팅카운트 칼럼에
                                .Cells(0, .Columns("상대채팅").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                .Cells(0, .Columns("상대채팅").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                                ' This Auto value becomes the cursor for the next PreChatRead
                                ' call.
                                .Cells(0, .Columns("Auto").Index).Value = iAutoValue
                                If iReplyAuto > 0 Then .Cells(0, .Columns("ReplyAuto").Index).Value = iReplyAuto
                                .Rows(0).Tag = fileAuto
                            Else
                                ' A new stamp inserts two rows. Row 0 stays empty as a spacer, and
                                ' the message fills row 1.
                                .AddRows(0, 2)
                                .Cells(1, .Columns("내채팅").Index).ColumnSpan = 3
                                If iReplyCheck Then .Cells(1, .Columns("내채팅").Index).CellType = CellReply
                                .Cells(1, .Columns("내채팅").Index).Value = iContent
                                .Cells(1, .Columns("내채팅").Index).Font = newFont
                                .Cells(1, .Columns("내채팅").Index).BackColor = lcolor
                                Call SetPreferHeight(SprChat, 1, 0)
                                .Cells(1, .Columns("상대채팅").Index).Value = iconTime
                                If i > 0 AndAlso .Cells(2, .Columns("상대채팅").Index).Tag = iconTime Then
                                    .Cells(1, .Columns("상대채팅").Index).Value = ""
                                End If
                                .Cells(1, .Columns("내채팅카운트").Index).Value = readcount
                                .Cells(1, .Columns("상대채팅").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                .Cells(1, .Columns("상대채팅").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                                .Cells(1, .Columns("Auto").Index).Value = iAutoValue
                                If iReplyAuto > 0 Then .Cells(1, .Columns("ReplyAuto").Index).Value = iReplyAuto
                                .Rows(1).Tag = fileAuto
                            End If
                        Else
                            ' A change of sender also gets a blank spacer row above the message.
                            .AddRows(0, 2)
                            .Cells(1, .Columns("내채팅").Index).ColumnSpan = 3
                            If iReplyCheck Then .Cells(1, .Columns("내채팅").Index).CellType = CellReply
                            .Cells(1, .Columns("내채팅").Index).Value = iContent
                            .Cells(1, .Columns("내채팅").Index).Font = newFont
                            .Cells(1, .Columns("내채팅").Index).BackColor = lcolor
                            Call SetPreferHeight(SprChat, 1, 0)
                            .Cells(1, .Columns("상대채팅").Index).Value = iconTime
                            If i > 0 AndAlso .Cells(2, .Columns("상대채팅").Index).Tag = iconTime Then
                                .Cells(1, .Columns("상대채팅").Index).Value = ""
                            End If
                            .Cells(1, .Columns("내채팅카운트").Index).Value = readcount
                            .Cells(1, .Columns("상대채팅").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                            .Cells(1, .Columns("상대채팅").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                            .Cells(1, .Columns("Auto").Index).Value = iAutoValue
                            If iReplyAuto > 0 Then .Cells(1, .Columns("ReplyAuto").Index).Value = iReplyAuto
                            .Rows(1).Tag = fileAuto
                        End If
                    Else
                        ' Other users' messages show the sender's name above the first bubble of
                        ' each run.
                        senderName = rd("ch_username")

                        If senderId = olderSenderId Then

                            ' Unlike own messages, the oldest row of a page has chkDate2 empty, so
                            ' it falls to the else branch and gets a name header.
                            If chkDate = chkDate2 Then
                                .AddRows(0, 1)
                                .Cells(0, .Columns("상대채팅").Index).ColumnSpan = 3
                                If iReplyCheck Then .Cells(0, .Columns("상대채팅").Index).CellType = CellReply
                                .Cells(0, .Columns("상대채팅").Index).Value = iContent
                                .Cells(0, .Columns("상대채팅").Index).Font = newFont
                                .Cells(0, .Columns("상대채팅").Index).BackColor = rcolor
                                Call SetPreferHeight(SprChat, 0, 0)
                                .Cells(0, .Columns("상대입력시간").Index).Value = iconTime
                                .Cells(0, .Columns("상대입력시간").Index).Tag = iconTime
                                If i > 0 AndAlso .Cells(1, .Columns("상대입력시간").Index).Tag = iconTime Then
                                    .Cells(0, .Columns("상대입력시간").Index).Value = ""
                                End If
                                .Cells(0, .Columns("상대채팅카운트").Index).Value = readcount
                                .Cells(0, .Columns("상대입력시간").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                                .Cells(0, .Columns("상대입력시간").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                                .Cells(0, .Columns("Auto").Index).Value = iAutoValue
                                If iReplyAuto > 0 Then .Cells(0, .Columns("ReplyAuto").Index).Value = iReplyAuto
                                .Rows(0).Tag = fileAuto
                            Else
                                ' Three rows: spacer at 0, sender name at 1, message at 2. The
                                ' time check looks at row 3, the newer row just below.
                                .AddRows(0, 3)
                                .Cells(1, .Columns("상대채팅").Index).ColumnSpan = 3
                                .Cells(1, .Columns("상대채팅").Index).Value = senderName
                                .Cells(2, .Columns("상대채팅").Index).ColumnSpan = 3
                                If iReplyCheck Then .Cells(2, .Columns("상대채팅").Index).CellType = CellReply
                                .Cells(2, .Columns("상대채팅").Index).Value = iContent
                                .Cells(2, .Columns("상대채팅").Index).Font = newFont
                                .Cells(2, .Columns("상대채팅").Index).BackColor = rcolor
                                Call SetPreferHeight(SprChat, 2, 0)
                                .Cells(2, .Columns("상대입력시간").Index).Value = iconTime
                                If i > 0 AndAlso .Cells(3, .Columns("상대입력시간").Index).Tag = iconTime Then
                                    .Cells(2, .Columns("상대입력시간").Index).Value = ""
                                End If
                                .Cells(2, .Columns("상대채팅카운트").Index).Value = readcount
                                .Cells(2, .Columns("상대입력시간").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                                .Cells(2, .Columns("상대입력시간").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                                .Cells(2, .Columns("Auto").Index).Value = iAutoValue
                                If iReplyAuto > 0 Then .Cells(2, .Columns("ReplyAuto").Index).Value = iReplyAuto
                                .Rows(2).Tag = fileAuto
                            End If
                        Else
                            ' A change of sender always gets a spacer row and a name row above the
                            ' message.
                            .AddRows(0, 3)
                            .Cells(1, .Columns("상대채팅").Index).ColumnSpan = 3
                            .Cells(1, .Columns("상대채팅").Index).Value = senderName
                            .Cells(2, .Columns("상대채팅").Index).ColumnSpan = 3
                            If iReplyCheck Then .Cells(2, .Columns("상대채팅").Index).CellType = CellReply
                            .Cells(2, .Columns("상대채팅").Index).Value = iContent
                            .Cells(2, .Columns("상대채팅").Index).Font = newFont
                            .Cells(2, .Columns("상대채팅").Index).BackColor = rcolor
                            Call SetPreferHeight(SprChat, 2, 0)
                            .Cells(2, .Columns("상대입력시간").Index).Value = iconTime
                            If i > 0 AndAlso .Cells(3, .Columns("상대입력시간").Index).Tag = iconTime Then
                                .Cells(2, .Columns("상대입력시간").Index).Value = ""
                            End If
                            .Cells(2, .Columns("상대채팅카운트").Index).Value = readcount
                            .Cells(2, .Columns("상대입력시간").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            .Cells(2, .Columns("상대입력시간").Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
                            .Cells(2, .Columns("Auto").Index).Value = iAutoValue
                            If iReplyAuto > 0 Then .Cells(2, .Columns("ReplyAuto").Index).Value = iReplyAuto
                            .Rows(2).Tag = fileAuto

                        End If
                    End If
Chk:
                    ' When the older message falls on a different day, two rows are inserted above
                    ' this message and ChatYmdDate writes this message's date into row 1.
                    If Not iYmd2 = "" And Not iYmd = iYmd2 Then
                        .AddRows(0, 2)
                        Call ChatYmdDate(Strings.Left(rd("ch_updatedate"), 12), 1, .Columns("상대채팅").Index)
                    End If
                    ' Reply values are reset here because the jump from guide messages also lands
                    ' here, so no reply flag carries into the next row.
                    iReplyAuto = 0
                    iReplyCheck = False
                Next

                ' Fewer than 25 rows means the start of the room was reached, so the oldest
                ' message's date goes on a new top row.
                If dt.Rows.Count > 0 And dt.Rows.Count < 25 Then
                    .AddRows(0, 1)
                    Call ChatYmdDate(Strings.Left(dt.Rows(dt.Rows.Count - 1)("ch_updatedate"), 12), 0, .Columns("상대채팅").Index)
                End If

                ' On the first load (ScrollTopCount = 0) the view jumps to the last data row so
                ' the newest message shows. On later pages the rows added are RowCount -
                ' RowCountBefore, so the row that was on top stays on top; e.g. 40 rows before and 30
                ' added puts row 30 at the top.
                SprChat.SetViewportTopRow(0, If(ScrollTopCount = 0, .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data), .RowCount - RowCountBefore))
                ' PrechatReading goes back to False only after the layout resumes.
                SprChat.ResumeLayout()
                PrechatReading = False
            Else
                ' An empty page marks history as fully read and lowers ScrollTopCount.
                ScrollTopCount -= 1
                PrechatAllread = True
            End If
        End With

        ' ChatNameFind runs whether or not any rows were fetched, with the header text as it
        ' stands.
        Call ChatNameFind(Chlauto, lUsrRID, GroupChatting, ComChatGubun, lblUsername.Text)
        dt.Dispose()
        dt = Nothing
    End Sub
End Class
