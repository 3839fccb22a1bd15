' Appends to the chat grid every message of one chat room that is newer than what the grid already
' shows. The messages are read from chatmessage joined with chatread, grouped per message so that
' read and unread counts come along with each row. The start id comes from the Auto cell of the
' last filled row or, on an empty grid, from the table's AUTO_INCREMENT value, which is cached in
' EmptyStartAuto. Each fetched row gets a target grid row built from its batch index, the date
' separators and the name rows written so far. The bubble goes to the 내채팅 column when ch_id is the
' current user, or to 상대채팅 with a sender name row otherwise. Afterwards the spare rows are trimmed
' and the view scrolls to the last filled row.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Holds 0 until the first call that finds the grid empty, which reads it from the database.
    ''' Nothing in this method resets it, so later empty-grid calls reuse the same starting id.
    ''' </summary>
    Private EmptyStartAuto As Integer             '빈 화면에서 받기 시작할 메시지 번호

    ''' <summary>
    ''' Chlauto picks the room. GroupChatting and ComChatGubun become the '1'/'0' flags compared
    ''' with ch_groupgubun, chr_groupgubun and ch_gubun. lUsrRID is compared with ch_id to decide
    ''' which side of the grid a message is drawn on.
    ''' </summary>
    Private Sub ChatUpdate(ByVal Chlauto As Integer, ByVal GroupChatting As Boolean, ByVal lUsrRID As String, ByVal ComChatGubun As Boolean, Optional ByVal FileSend As Boolean = False)
        ' These two colours are only initial values, because each loop pass sets both of them
        ' again from the file marker in ch_etc2.
        Dim MyBackColor As Color = Color.FromArgb(210, 234, 240)
        Dim OtherBackColor As Color = Color.FromArgb(252, 230, 212)
        Dim pCodeC As Color = Color.LightGray
        Dim lStartAuto As Integer
        Dim lLastRow As Integer
        Dim lRow As Integer
        Dim lRowChk As Integer
        Dim lSQL As String
        Dim lDb As DataTable
        Dim lGB As String = If(GroupChatting, "1", "0")
        Dim lChatGB As String = If(ComChatGubun, "1", "0")
        ' A single Font instance is assigned to every bubble cell written in this call. It is
        ' disposed further down only when the query returns no rows, since otherwise the cells
        ' hold it.
        Dim lChtFont As Font = New Font("굴림", My.Settings.ChatFontsize)
        Dim lChtColor As Color = Color.FromArgb(251, 146, 98)
        Dim lFileAuto As String = ""
        Dim lSpr As SheetView
        lSpr = SprChat.Sheets(0)
        lLastRow = lSpr.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        ' GetLastNonEmptyRow returns -1 when the sheet has no data, meaning nothing is shown
        ' yet.
        If lLastRow = -1 Then
            ' On an empty grid the starting id is the table's AUTO_INCREMENT value, read once, so
            ' every message that arrives after the window first looked is fetched.
            If EmptyStartAuto = 0 Then
                ' On MySQL, INFORMATION_SCHEMA.TABLES.AUTO_INCREMENT is the id the next inserted
                ' row will get, in this case for chatmessage in schema cs2002.
                Dim lAutoSQL As String = " SELECT AUTO_INCREMENT AS lastauto FROM INFORMATION_SCHEMA.TABLES "
                lAutoSQL = lAutoSQL & " WHERE TABLE_NAME = 'chatmessage' AND TABLE_SCHEMA = 'cs2002' "
                Dim lAutoDb As DataTable
                lAutoDb = My_SELECT(myCon, lAutoSQL, WSREC.DBDir)
                ' Assumes the schema query returns one row. The value is converted implicitly to
                ' Integer.
                EmptyStartAuto = lAutoDb.Rows(0)("lastauto")
                lAutoDb.Dispose()
            End If
            lStartAuto = EmptyStartAuto
        Else
            ' The Auto cell on the last row with data is where incremental loading resumes.
            ' Every written bubble stores its ch_auto there. If that cell is empty, the value
            ' converts to 0 and nothing is fetched.
            lStartAuto = lSpr.Cells(lLastRow, lSpr.Columns("Auto").Index).Value
        End If
        ' A start id of 0 skips the whole update, so the grid stays as it is.
        If lStartAuto <> 0 Then
            ' After GROUP BY ch_auto, readcount counts the chatread rows of a message marked read
            ' and chongcount counts all of its joined chatread rows. Their difference is the
            ' unread count shown beside the bubble.
            lSQL = " SELECT *, SUM(CASE WHEN chr_userread = '1' THEN 1 ELSE 0 END) readcount, COUNT(1) chongcount FROM chatmessage "
            lSQL = lSQL & vbLf & " INNER JOIN chatread "
            lSQL = lSQL & vbLf & " ON ch_auto = chr_chauto "
            lSQL = lSQL & vbLf & " WHERE ch_chlauto = " & Chlauto
            ' Recipients flagged with chr_leave = '1' are left out of both counts.
            lSQL = lSQL & vbLf & " AND chr_leave <> '1' "
            ' On an empty grid the messages from lStartAuto on are fetched. Otherwise every message with
            ' a larger id than the last one shown is fetched.
            lSQL = lSQL & vbLf & If(lLastRow = -1, " AND ch_auto >= ", " AND ch_auto > ") & lStartAuto
            lSQL = lSQL & vbLf & " AND ch_groupgubun = '" & lGB & "' "
            lSQL = lSQL & vbLf & " AND chr_groupgubun = '" & lGB & "' "
            lSQL = lSQL & vbLf & " AND ch_gubun = '" & lChatGB & "' "
            ' Only rows with ch_dc = '0' are shown.
            lSQL = lSQL & vbLf & " AND ch_dc = '0' "
            lSQL = lSQL & vbLf & " GROUP BY ch_auto "
            ' Ascending id order matters, because the loop compares each row with the one before
            ' it to detect a change of sender, minute or day.
            lSQL = lSQL & vbLf & " ORDER BY ch_auto ASC "
            lDb = My_SELECT(myCon, lSQL, WSREC.DBDir)
            If lDb.Rows.Count <> 0 Then
                ' Layout stays suspended while the fetched rows are written.
                SprChat.SuspendLayout()
                Dim MainMessage As String
                Dim lTimeText As String
                Dim MainAuto As Integer
                Dim MainAtCnt As String
                Dim YmdInputCnt As Integer = 0
                ' The first row after the existing data, where this batch starts.
                Dim lStartRow As Integer = lSpr.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                Dim NameRowCount As Integer = 0
                Dim lReply As Integer = 0
                Dim lIsReply As Boolean = False
                Dim ReadOnlyCell As RichTextCellType = New RichTextCellType
                ReadOnlyCell.Multiline = True
                ReadOnlyCell.WordWrap = True
                ReadOnlyCell.ReadOnly = True
                ReadOnlyCell.MaxLength = 9999999
                ' Reserves four rows per fetched message, enough for a date separator, a name row
                ' and the bubble. For example, 3 messages add 12 rows, and any unused ones are
                ' trimmed after the loop.
                lSpr.RowCount = lSpr.RowCount + (lDb.Rows.Count * 4)
                For wcrow As Integer = 0 To lDb.Rows.Count - 1
                    Dim wcrecord As DataRow = lDb.Rows(wcrow)
                    MainMessage = wcrecord("ch_content")
                    ' The first 12 characters of ch_updatedate go to ChatDateFormat for the time
                    ' label and are also compared to group bubbles sent in the same minute. The
                    ' first 8 characters are compared to detect a change of day.
                    lTimeText = ChatDateFormat(Strings.Left(wcrecord("ch_updatedate"), 12))
                    MainAuto = wcrecord("ch_auto")
                    ' Example: chongcount 5 and readcount 3 give "2". A result of 0 is turned into
                    ' an empty string, so fully read messages show no count.
                    MainAtCnt = wcrecord("chongcount") - wcrecord("readcount")
                    MainAtCnt = If((MainAtCnt = 0), "", MainAtCnt)
                    ' A non-empty ch_etc2 marks a file message. It switches both bubble colours to
                    ' orange and is stored in the row's Tag.
                    lFileAuto = Trim(wcrecord("ch_etc2") & "")
                    lIsReply = (Trim(wcrecord("ch_etc3") & "") <> "")

                    If Trim(wcrecord("ch_etc3") & "") <> "" Then
                        ' Val reads the leading number of ch_etc3. For example, "12" gives reply
                        ' id 12 and "abc" gives 0.
                        lReply = Val(wcrecord("ch_etc3"))
                    Else
                        lReply = 0
                    End If

                    If lReply > 0 Then
                        lIsReply = True
                    End If

                    ' A non-empty but non-numeric ch_etc3 still sets lIsReply, so ReplyContent is
                    ' called with 0. Only lReply > 0 switches the cell to the read-only rich-text
                    ' type and stores ReplyAuto.
                    If lIsReply Then
                        MainMessage = ReplyContent(lReply, MainMessage)
                    End If

                    If lFileAuto <> "" Then
                        MyBackColor = Color.FromArgb(251, 146, 98)
                        OtherBackColor = Color.FromArgb(251, 146, 98)
                    Else
                        MyBackColor = Color.FromArgb(210, 234, 240)
                        OtherBackColor = Color.FromArgb(252, 230, 212)
                    End If
                    ' A message's base row moves down by one once any date separator has been
                    ' written, and by NameRowCount for each extra name row of another sender.
                    ' Example: lStartRow 10, wcrow 2, YmdInputCnt nonzero and NameRowCount 1 give lRow
                    ' 14 and lRowChk 15.
                    lRow = lStartRow + wcrow + (If(YmdInputCnt <> 0, 1, 0)) + NameRowCount
                    ' lRowChk is the row just below lRow. The exception is row 0, where it stays
                    ' 0.
                    If lRow <> 0 Then
                        lRowChk = lRow + 1
                    Else
                        lRowChk = 0
                    End If
                    ' A separator is written only between two fetched messages whose day differs.
                    ' The first message of the batch gets no separator here.
                    If wcrow > 0 AndAlso Strings.Left(wcrecord("ch_updatedate"), 8) <> Strings.Left(lDb.Rows(wcrow - 1)("ch_updatedate"), 8) Then
                        ChatYmdDateInput(Strings.Left(wcrecord("ch_updatedate"), 12), lRow, lSpr.Columns("상대채팅").Index, lRowChk, lRow, YmdInputCnt)
                    End If
                    ' Own messages are right-aligned in the 내채팅 column. Every other sender goes to
                    ' 상대채팅.
                    If wcrecord("ch_id") = lUsrRID Then
                        If wcrow > 0 Then
                            If wcrecord("ch_id") = lDb.Rows(wcrow - 1)("ch_id") Then
                                ' Same sender, same minute, and the previous message's ch_etc1 is
                                ' not "1": the bubble joins the previous one at lRow - 1, and the
                                ' previous row's time is cleared, so only the last bubble of the
                                ' run shows the time.
                                If Val(Strings.Left(wcrecord("ch_updatedate"), 12)) = Val(Strings.Left(lDb.Rows(wcrow - 1)("ch_updatedate"), 12)) And lDb.Rows(wcrow - 1)("ch_etc1") <> "1" Then
                                    ' When GuideChatmessageCheck returns True, none of the normal
                                    ' bubble cells are written for this message.
                                    If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRow - 1, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                        ' The second message of a batch is pushed down one extra
                                        ' row.
                                        If wcrow = 1 Then
                                            lRow = lRow + 1
                                        End If
                                        ' The bubble spans three columns starting at 내채팅.
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            ' Reply bubbles switch to the multi-line, read-only
                                            ' rich-text cell type, and ReplyAuto keeps the id of
                                            ' the message being replied to.
                                            lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRow - 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅").Index).BackColor = MyBackColor
                                        SetPreferHeight(SprChat, lRow - 1, 0)
                                        ' For own messages the time label sits in the 상대채팅 cell of
                                        ' the same row, aligned right and to the bottom, next to
                                        ' the bubble.
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).Value = lTimeText
                                        lSpr.Cells(lRow - 2, lSpr.Columns("상대채팅").Index).Value = ""
                                        lSpr.Cells(lRow - 1, lSpr.Columns("내채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                        ' This Auto value is what the next call reads back as the
                                        ' point to resume from.
                                        lSpr.Cells(lRow - 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRow - 1).Tag = lFileAuto
                                    End If
                                Else
                                    ' Same sender, but a new minute or a previous ch_etc1 of "1":
                                    ' the bubble takes its own row at lRow, and the row above
                                    ' still has its time cleared.
                                    If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRow, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRow, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).BackColor = MyBackColor
                                        SetPreferHeight(SprChat, lRow, 0)
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).Value = lTimeText
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).Value = ""
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                        lSpr.Cells(lRow, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRow).Tag = lFileAuto
                                    End If
                                End If
                            Else
                                ' The sender differs from the previous row, so the bubble goes at
                                ' lRow and no earlier time label is touched.
                                If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRow, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).ColumnSpan = 3
                                    If lReply > 0 Then
                                        lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).CellType = ReadOnlyCell
                                        lSpr.Cells(lRow, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                    End If
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).Value = MainMessage
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).Font = lChtFont
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅").Index).BackColor = MyBackColor
                                    SetPreferHeight(SprChat, lRow, 0)
                                    lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).Value = lTimeText
                                    lSpr.Cells(lRow, lSpr.Columns("내채팅카운트").Index).Value = MainAtCnt
                                    lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                    lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                    lSpr.Cells(lRow, lSpr.Columns("Auto").Index).Value = MainAuto
                                    lSpr.Rows(lRow).Tag = lFileAuto
                                End If
                            End If
                        Else
                            ' The first own message of a batch passes lRowChk to ChatYmdDateInput
                            ' both as its row and as its fourth argument. The bubble then lands at
                            ' lRowChk + 1, so on an empty grid it goes to row 1, below row 0.
                            ChatYmdDateInput(Strings.Left(wcrecord("ch_updatedate"), 12), lRowChk, lSpr.Columns("상대채팅").Index, lRowChk, lRow, YmdInputCnt)
                            If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRowChk + 1, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).ColumnSpan = 3
                                If lReply > 0 Then
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).CellType = ReadOnlyCell
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                End If
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).Value = MainMessage
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).Font = lChtFont
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).VerticalAlignment = CellVerticalAlignment.Center
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅").Index).BackColor = MyBackColor
                                SetPreferHeight(SprChat, lRowChk + 1, 0)
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Value = lTimeText
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("내채팅카운트").Index).Value = MainAtCnt
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).HorizontalAlignment = CellHorizontalAlignment.Right
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                lSpr.Cells(lRowChk + 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                lSpr.Rows(lRowChk + 1).Tag = lFileAuto
                            End If
                        End If
                    Else
                        ' senderName is written on the name row above each new block of another
                        ' user's messages.
                        Dim senderName As String = wcrecord("ch_username")
                        If wcrow > 0 Then
                            If wcrecord("ch_id") = lDb.Rows(wcrow - 1)("ch_id") Then
                                '이전 값과 Id 같음.
                                If Val(Strings.Left(wcrecord("ch_updatedate"), 12)) = Val(Strings.Left(lDb.Rows(wcrow - 1)("ch_updatedate"), 12)) And lDb.Rows(wcrow - 1)("ch_etc1") <> "1" Then
                                    If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRow - 1, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                        ' Inside this branch wcrow is at least 1, so lRow always
                                        ' moves down one row here.
                                        If wcrow > 0 Then
                                            lRow = lRow + 1
                                            ' This adds one row once a message of the batch opened
                                            ' a new name block.
                                            If NameRowCount > 0 Then
                                                lRow = lRow + 1
                                            End If
                                        End If
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRow - 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                        SetPreferHeight(SprChat, lRow - 1, 0)
                                        ' Other users' time labels go to 상대입력시간, aligned left and
                                        ' to the bottom. The label on the row above is cleared, so
                                        ' a same-minute run shows one time.
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대입력시간").Index).Value = lTimeText
                                        lSpr.Cells(lRow - 2, lSpr.Columns("상대입력시간").Index).Value = ""
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대입력시간").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대입력시간").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                        lSpr.Cells(lRow - 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRow - 1).Tag = lFileAuto
                                    End If
                                Else
                                    ' The same sender starts a new block here, with the name row
                                    ' at lRowChk and the bubble at lRowChk + 1.
                                    If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRowChk + 1, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                        ' When the previous record's ch_etc1 is non-empty, the
                                        ' name row and the bubble both move down one row.
                                        If lDb.Rows(wcrow - 1)("ch_etc1") <> "" Then
                                            lRowChk = lRowChk + 1
                                        End If
                                        lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).Value = senderName
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRowChk + 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                        SetPreferHeight(SprChat, lRowChk + 1, 0)
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).Value = lTimeText

                                        lSpr.Cells(lRowChk, lSpr.Columns("상대입력시간").Index).Value = ""
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRowChk + 1).Tag = lFileAuto
                                        ' Counting this name row pushes every later message of the
                                        ' batch one row further down.
                                        NameRowCount = NameRowCount + 1
                                    End If
                                End If
                            Else
                                ' A different sender from the previous row always opens a new
                                ' block with a name row above the bubble.
                                If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRowChk + 1, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                    lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                    lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).Value = senderName
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                    If lReply > 0 Then
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                    End If
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                    SetPreferHeight(SprChat, lRowChk + 1, 0)
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).Value = lTimeText
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).VerticalAlignment = CellVerticalAlignment.Bottom
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                    lSpr.Rows(lRowChk + 1).Tag = lFileAuto
                                    NameRowCount = NameRowCount + 1
                                End If
                            End If
                        Else
                            ' For the first message of a batch, OtherPreChatTimeCompare and the
                            ' lPreChk value it sets decide whether a name row is written.
                            Dim lPreChk As Integer = 0
                            If OtherPreChatTimeCompare(MainAuto, GroupChatting, senderName, ComChatGubun, senderName, lPreChk) Then
                                If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRow, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                    ' With lPreChk = 1, lRow moves down one, the name goes on that
                                    ' row and the bubble goes on the row below. In this path
                                    ' NameRowCount is not changed.
                                    If lPreChk = 1 Then
                                        lRow = lRow + 1
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).Value = senderName
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRow + 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                        SetPreferHeight(SprChat, lRow + 1, 0)
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대입력시간").Index).Value = lTimeText
                                        lSpr.Cells(lRow, lSpr.Columns("상대입력시간").Index).Value = ""
                                        lSpr.Cells(lRow + 1, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRow + 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRow + 1).Tag = lFileAuto
                                    Else
                                        ' Otherwise the bubble is written directly at lRow with no
                                        ' name row, and the time label of the row above is
                                        ' cleared.
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                        If lReply > 0 Then
                                            lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                            lSpr.Cells(lRow, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                        End If
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                        SetPreferHeight(SprChat, lRow, 0)
                                        lSpr.Cells(lRow, lSpr.Columns("상대입력시간").Index).Value = lTimeText
                                        lSpr.Cells(lRow - 1, lSpr.Columns("상대입력시간").Index).Value = ""
                                        lSpr.Cells(lRow, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                        lSpr.Cells(lRow, lSpr.Columns("Auto").Index).Value = MainAuto
                                        lSpr.Rows(lRow).Tag = lFileAuto
                                    End If
                                End If
                            Else
                                ' When OtherPreChatTimeCompare returns False, the name row goes at
                                ' lRowChk and the bubble at lRowChk + 1.
                                If Not GuideChatmessageCheck(wcrecord("ch_etc1"), lRowChk, lSpr.Columns("상대채팅").Index, MainMessage, MainAuto, 0) Then
                                    lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                    lSpr.Cells(lRowChk, lSpr.Columns("상대채팅").Index).Value = senderName
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).ColumnSpan = 3
                                    If lReply > 0 Then
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).CellType = ReadOnlyCell
                                        lSpr.Cells(lRowChk + 1, lSpr.Columns("ReplyAuto").Index).Value = lReply
                                    End If
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Value = MainMessage
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).Font = lChtFont
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅").Index).BackColor = OtherBackColor
                                    SetPreferHeight(SprChat, lRowChk + 1, 0)
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대입력시간").Index).Value = lTimeText
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("상대채팅카운트").Index).Value = MainAtCnt
                                    lSpr.Cells(lRowChk + 1, lSpr.Columns("Auto").Index).Value = MainAuto
                                    lSpr.Rows(lRowChk + 1).Tag = lFileAuto
                                    ' This message took a name row plus a bubble row.
                                    NameRowCount = NameRowCount + 1
                                End If
                            End If
                        End If
                    End If
                Next
                ' Pairs with the SuspendLayout call made before the rows were written.
                SprChat.ResumeLayout()
                ' Cuts RowCount back to the last row with data, which drops the unused rows
                ' reserved earlier.
                lSpr.RowCount = lSpr.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                ' Makes the last filled row the top row of viewport 0, so the newest message is in
                ' view.
                SprChat.SetViewportTopRow(0, lSpr.GetLastNonEmptyRow(NonEmptyItemFlag.Data))
                ' Lets pending window messages run, including the grid's repaint, before the
                ' method returns.
                Application.DoEvents()
            Else
                ' No rows were written, so no cell holds the font and it can be released.
                lChtFont.Dispose()
            End If
            lSpr = Nothing
            lDb.Dispose()
            lDb = Nothing
        End If
    End Sub
End Class
