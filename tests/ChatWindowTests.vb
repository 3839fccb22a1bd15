Imports System.IO
Imports System.Reflection
Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat

''' <summary>
''' The chat window (frmChatting) between computers COM-A, COM-B, ...: each side is a window opened the way the
''' messenger opens it, in this one process, against the shared database.
''' </summary>
Public Class ChatWindowTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts from a reset
    ''' database holding the four computers COM-A to COM-D. The invitation test depends on COM-D
    ''' being a fourth computer that is not yet in any room.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        My_EXECUTE(myCon, "INSERT INTO computer (computer_name, computer_bigo) VALUES ('COM-A', '01'), ('COM-B', '01'), ('COM-C', '01'), ('COM-D', '01')", WSREC.DBDir)
    End Sub

    ' ---- the user's ways in ----

    ''' <summary>Opens a one-to-one computer chat as the computer list does (frmMessenger TsmComChat_Click).</summary>
    Private Shared Function OpenChat(localName As String, otherName As String) As frmChatting
        Dim frm As New frmChatting
        Dim auto As Integer
        ' ChatExistchk returns the room number through its ByRef argument. ChlAuto is set only
        ' when a chat between the two names already exists, so a first open leaves it at its
        ' default. A later OpenChat for the same pair then reopens that room, as the single
        ' chatlist row asserted in the first test shows.
        If ChatExistchk(localName, otherName, auto, True) Then frm.ChlAuto = auto
        frm.ActiveControl = frm.TxtChat
        frm.GroupChatting = False
        frm.ComChatGubun = True
        frm.LocalComputerRecord = New ComputerRecord With {.Name = localName}
        frm.OtherComputerRecord = New ComputerRecord With {.Name = otherName}
        frm.Show()
        ' Every opener waits through TestDb.Pump(200) after Show, so the grid is checked only
        ' after the form's start-up has had that time.
        TestDb.Pump(200)
        Return frm
    End Function

    ''' <summary>Opens a new group room of computers as frmChatInvitation's OK does.</summary>
    Private Shared Function OpenGroup(localName As String, ParamArray others() As String) As frmChatting
        ' The invited computers go in as both IDs and names, and InviteAddCheck gets one True for
        ' each of them. The three arrays therefore have the same length. For OpenGroup("COM-A",
        ' "COM-B", "COM-C") it is {True, True}.
        Dim frm As New frmChatting With {.GroupChatting = True, .GroupInviteChat = True, .ComChatGubun = True, .InviteAdd = True,
                                         .InviteID = others, .InviteName = others, .InviteAddCheck = others.Select(Function(o) True).ToArray(),
                                         .LocalComputerRecord = New ComputerRecord With {.Name = localName}}
        frm.Show()
        TestDb.Pump(200)
        Return frm
    End Function

    ''' <summary>Opens an existing group room as the chat list does (채팅방열기).</summary>
    Private Shared Function OpenRoom(localName As String, auto As Integer) As frmChatting
        ' This reopens a room by its chatlist number alone. Only the group flags, a fixed label
        ' and the local computer are given, so the members come from the database.
        Dim frm As New frmChatting With {.ChlAuto = auto, .GroupChatting = True, .ComChatGubun = True, .lblUsernames = "단체방",
                                         .LocalComputerRecord = New ComputerRecord With {.Name = localName}}
        frm.Show()
        TestDb.Pump(200)
        Return frm
    End Function

    ''' <summary>
    ''' The message goes through the input box and the send button, the same path a user takes. This
    ''' is why whitespace-only text reaches the same check a typed message would.
    ''' </summary>
    Private Shared Sub Send(frm As frmChatting, text As String)
        frm.TxtChat.Text = text
        frm.BtnSend.PerformClick()
    End Sub

    ''' <summary>Raises a control's own input event (OnKeyPress, OnMouseDown, a form's OnDeactivate ...) as the keyboard, mouse or window system does.</summary>
    Private Shared Sub Raise(ctl As Control, onEvent As String, e As EventArgs)
        ' GetMethod looks the On method up by name among the non-public instance methods of the
        ' control's runtime type. A name that type lacks gives Nothing, and Invoke then throws.
        ' The event args are passed as the one element of the argument array.
        ctl.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    ''' <summary>Presses a mouse button on a grid cell (scrolled into view first).</summary>
    Private Shared Sub ClickCell(frm As frmChatting, row As Integer, col As Integer, button As MouseButtons)
        Dim spr = frm.SprChat
        ' The helper only scrolls up, when the row lies above the viewport. Callers must pass a
        ' row that is already visible or above the top.
        If spr.GetViewportTopRow(0) > row Then spr.SetViewportTopRow(0, row)
        ' The grid is sampled every 4 pixels across and every 2 down. GetCellFromPixel names the
        ' cell under each point, and the mouse-down is raised at the first point that falls in the
        ' wanted cell. A cell smaller than that step can be passed over, and the loop then ends in
        ' the exception below.
        For y = 0 To spr.Height - 1 Step 2
            For x = 0 To spr.Width - 1 Step 4
                Dim cr = spr.GetCellFromPixel(0, 0, x, y)
                If cr.Row = row AndAlso cr.Column = col Then
                    Raise(spr, "OnMouseDown", New MouseEventArgs(button, 1, x, y, 0))
                    Return
                End If
            Next
        Next
        Throw New InvalidOperationException("cell " & row & "," & col & " is not shown")
    End Sub

    ''' <summary>The row and the chat column holding a text ("" column when missing).</summary>
    Private Shared Function Find(frm As frmChatting, text As String, ByRef col As Integer) As Integer
        With frm.SprChat.Sheets(0)
            For r = 0 To .RowCount - 1
                For Each c In {.Columns("내채팅").Index, .Columns("상대채팅").Index}
                    ' Rows are scanned from the top, and in each row the 내채팅 column is checked
                    ' before 상대채팅. The first cell containing the text wins. Appending "" turns an
                    ' empty cell's Nothing into "", so Contains never sees Nothing. On a miss, col
                    ' keeps whatever value the caller passed in.
                    If (.Cells(r, c).Value & "").Contains(text) Then col = c : Return r
                Next
            Next
        End With
        Return -1
    End Function

    ''' <summary>The one row of the chat grid that holds a reply (a ReplyAuto value).</summary>
    Private Shared Function ReplyRow(frm As frmChatting) As Integer
        With frm.SprChat.Sheets(0)
            ' Single throws when no row, or more than one row, has a ReplyAuto value. A reply that
            ' is missing from the grid or shown twice therefore fails the test here.
            Return Enumerable.Range(0, .RowCount).Single(Function(r) .Cells(r, .Columns("ReplyAuto").Index).Value & "" <> "")
        End With
    End Function

    ''' <summary>Every shown text of the chat grid, row by row (cells of a row joined by "|").</summary>
    Private Shared Function GridRows(frm As frmChatting) As List(Of String)
        Dim list As New List(Of String)
        With frm.SprChat.Sheets(0)
            For r = 0 To .RowCount - 1
                Dim parts As New List(Of String)
                For c = 0 To .ColumnCount - 1
                    Dim v = .Cells(r, c).Value
                    ' Empty cells and the Auto and ReplyAuto columns are left out, so each entry
                    ' holds only shown text. A message row reads like "오후 3:30|지난번 메시지", and rows
                    ' with nothing shown are dropped entirely.
                    If v IsNot Nothing AndAlso v.ToString() <> "" AndAlso c <> .Columns("Auto").Index AndAlso c <> .Columns("ReplyAuto").Index Then parts.Add(v.ToString())
                Next
                If parts.Count > 0 Then list.Add(String.Join("|", parts))
            Next
        End With
        Return list
    End Function

    Private Shared Function Value(sql As String) As String
        Dim rows = TestDb.Rows(sql)
        ' This returns the first column of the first row as a string, or Nothing when the query
        ' returns no rows. Numbers from the database are therefore compared as strings, e.g. "2"
        ' for an unread count.
        Return If(rows.Count = 0, Nothing, rows(0)(0).ToString())
    End Function

    ''' <summary>Runs an action that shows a file dialog and fills Mono's dialog with a path, then presses Open/Save.</summary>
    Private Shared Sub AnswerFileDialog(action As Action, path As String)
        ' The timer is started before the action because the action blocks inside the modal file
        ' dialog. Its Tick still runs on the UI thread while the dialog's loop is pumping.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim all = AllControls(f)
                    ' The dialog is recognised by an editable combo box (any style but
                    ' DropDownList) and a button whose caption, with its mnemonic "&" removed, is
                    ' Open or Save. It is used only once that form is visible.
                    Dim combo = all.OfType(Of ComboBox).FirstOrDefault(Function(cb) cb.DropDownStyle <> ComboBoxStyle.DropDownList)
                    Dim ok = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
                    If combo IsNot Nothing AndAlso ok IsNot Nothing AndAlso f.Visible Then
                        ' The timer is stopped before the path is typed. Otherwise another Tick
                        ' could run while the button click is still being handled.
                        timer.Stop()
                        combo.Text = path
                        ok.PerformClick()
                        Return
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The timer is stopped and disposed even when the action throws or no dialog ever
            ' appears. A stray Tick therefore cannot fill a dialog in a later test.
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>The member list of BtnList (LbList's entries).</summary>
    Private Shared Function Members(frm As frmChatting) As String()
        ' The member list is the first ListBox anywhere inside LbList, and its items are read as
        ' strings such as "COM-A(나)*".
        Return AllControls(frm.LbList).OfType(Of ListBox).First().Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    Private Shared Function AllControls(parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            ' The walk is depth-first, each control coming before its own children. It covers
            ' every level, so controls nested in panels are found.
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

    ' ---- open ----

    <Fact>
    Public Sub OneToOneChatIsCreatedThenReopenedWithDateLinesAndTimes()
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            Send(a, "지난번 메시지")
            ' The UPDATE has no WHERE clause, but at this point only the first message exists, so
            ' it alone is moved to 2024-03-15 15:30. The second message then falls on a different
            ' day, and the reopened grid must show a date line between the two.
            My_EXECUTE(myCon, "UPDATE chatmessage SET ch_updatedate = '20240315153000', ch_indate = '20240315153000'", WSREC.DBDir)
            Send(a, "오늘 메시지")
            Assert.Equal(1, TestDb.Rows("SELECT * FROM chatlist WHERE chl_gubun = '1' AND chl_groupgubun = '0' AND chl_createid = 'COM-A' AND chl_otherid = 'COM-B'").Count)
            ' One chatuserinfo row is stored for each side of a one-to-one chat.
            Assert.Equal({"COM-A", "COM-B"}, TestDb.Rows("SELECT chu_userid FROM chatuserinfo ORDER BY chu_userid").Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Finally
            a.Close()
        End Try

        Dim again = OpenChat("COM-A", "COM-B")
        Try
            Dim rows = GridRows(again)
            Dim today = Date.Today
            Assert.Equal(1, TestDb.Rows("SELECT * FROM chatlist").Count)
            ' The line for the rewritten day carries its weekday; 2024-03-15 is a Friday.
            Assert.Contains(" ㅡㅡㅡ 2024년 03월 15일 금요일 ㅡㅡㅡ ", rows)
            ' 153000 in the stored time is shown as 오후 3:30, the same 12-hour form ChatDateFormat
            ' gives in the last test.
            Assert.Contains(rows, Function(r) r.Contains("오후 3:30|지난번 메시지"))
            ' Today's message gets its own date line, matched here by today's date in the same
            ' pattern.
            Assert.Contains(rows, Function(r) r.Contains(Format(today, "yyyy년 MM월 dd일 ")))
            Assert.Contains(rows, Function(r) r.Contains("|오늘 메시지"))
            Assert.True(rows.FindIndex(Function(r) r.Contains("지난번")) < rows.FindIndex(Function(r) r.Contains("오늘 메시지")))
            ' The window title is the other computer's name followed by "-대화창".
            Assert.Equal("COM-B-대화창", again.Text)
        Finally
            again.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ScrollingToTheTopLoadsOlderMessages()
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            For i = 1 To 30
                Send(a, "메시지" & i & "번")
            Next
        Finally
            a.Close()
        End Try

        Dim again = OpenChat("COM-A", "COM-B")
        Try
            Dim col As Integer
            ' After 30 messages the reopened window holds 6 to 30, the 25 newest, and not 5. Each
            ' name ends in 번, so "메시지6번" cannot match inside "메시지16번" or "메시지26번" under Find's
            ' substring match.
            Assert.True(Find(again, "메시지6번", col) >= 0)
            Assert.Equal(-1, Find(again, "메시지5번", col))
            ' Scrolling the grid to its top row is what asks for the older page. The short pump
            ' gives the load time before messages 1 to 5 are looked for.
            again.SprChat.SetViewportTopRow(0, 0)
            TestDb.Pump(100)
            Assert.True(Find(again, "메시지1번", col) >= 0)
            Assert.True(Find(again, "메시지1번", col) < Find(again, "메시지30번", col))
        Finally
            again.Close()
        End Try
    End Sub

    ' ---- send ----

    <Fact>
    Public Sub SendingSavesTheMessageAndCountsItUnreadForTheOtherSide()
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            Send(a, "버튼으로")
            a.TxtChat.Text = "엔터로"
            ' ChrW(Keys.Enter) is character 13, so the key press goes through the same handler as
            ' pressing Enter in the box.
            Raise(a.TxtChat, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
            ' A message of only spaces and a line feed still clears the box, but the query below
            ' shows it is not stored: just the two real messages are.
            Send(a, "  " & vbLf & " ")

            Assert.Equal("", a.TxtChat.Text)
            Assert.Equal({"버튼으로", "엔터로"}, TestDb.Rows("SELECT ch_content FROM chatmessage ORDER BY ch_auto").Cast(Of DataRow).Select(Function(r) r(0).ToString()))
            ' Each message counts once toward the other side's unread total, so two sends give
            ' COM-B 2, while the sender stays at 0.
            Assert.Equal("2", Value("SELECT chu_unread FROM chatuserinfo WHERE chu_userid = 'COM-B'"))
            Assert.Equal("0", Value("SELECT chu_unread FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
            ' chatread has one row per message per member. The sender's row is read ("1") and the
            ' other's is not ("0"). Ordered by message and then user, this gives the A:1,B:0 pair
            ' twice.
            Assert.Equal("COM-A:1,COM-B:0,COM-A:1,COM-B:0", String.Join(",", TestDb.Rows("SELECT chr_userid, chr_userread FROM chatread ORDER BY chr_chauto, chr_userid").Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1))))
            Dim col As Integer
            Dim row = Find(a, "엔터로", col)
            Assert.Equal(a.SprChat.Sheets(0).Columns("내채팅").Index, col)
            ' The count beside a sent bubble is "1" while one member has not read it.
            Assert.Equal("1", a.SprChat.Sheets(0).Cells(row, a.SprChat.Sheets(0).Columns("내채팅카운트").Index).Value & "")
        Finally
            a.Close()
        End Try
    End Sub

    ' ---- receive ----

    <Fact>
    Public Sub NewMessagesShowAndAreReadWhileTheWindowHasTheFocus()
        Dim b = OpenChat("COM-B", "COM-A")
        Dim a As frmChatting = Nothing
        Try
            Send(b, "첫 인사")
            a = OpenChat("COM-A", "COM-B")
            Dim col As Integer
            Assert.True(Find(a, "첫 인사", col) >= 0)
            ' A message from the other side lands in the 상대채팅 column. Opening the window marks
            ' everything shown as read, so no unread chatread row is left.
            Assert.Equal(a.SprChat.Sheets(0).Columns("상대채팅").Index, col)
            Assert.Equal("0", Value("SELECT COUNT(*) FROM chatread WHERE chr_userread = '0'"))

            Send(b, "두번째")
            ' Waiting 2.5 seconds lets A's open, focused window pick up the new message and mark
            ' it read. The empty count cell in B's own grid follows from that.
            TestDb.Pump(2500)
            Assert.True(Find(a, "두번째", col) >= 0)
            Assert.Equal("1", Value("SELECT chr_userread FROM chatread JOIN chatmessage ON ch_auto = chr_chauto WHERE ch_content = '두번째' AND chr_userid = 'COM-A'"))
            Dim row = Find(b, "두번째", col)
            Assert.Equal("", b.SprChat.Sheets(0).Cells(row, b.SprChat.Sheets(0).Columns("내채팅카운트").Index).Value & "")

            ' Another window takes the focus: what comes now waits unread for A.
            Raise(a, "OnDeactivate", EventArgs.Empty)
            Send(b, "딴 창 보는 중")
            TestDb.Pump(1500)
            ' After the deactivate, the new message stays unread for A and adds one to A's unread
            ' count.
            Assert.Equal("0", Value("SELECT chr_userread FROM chatread JOIN chatmessage ON ch_auto = chr_chauto WHERE ch_content = '딴 창 보는 중' AND chr_userid = 'COM-A'"))
            Assert.Equal("1", Value("SELECT chu_unread FROM chatuserinfo WHERE chu_userid = 'COM-A'"))

            a.Close()
            Send(b, "창 닫은 뒤")
            Assert.Equal("0", Value("SELECT chr_userread FROM chatread JOIN chatmessage ON ch_auto = chr_chauto WHERE ch_content = '창 닫은 뒤' AND chr_userid = 'COM-A'"))
            ' With A's window closed, nothing marks messages read, so the unread count rises to 2.
            Assert.Equal("2", Value("SELECT chu_unread FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
            a = OpenChat("COM-A", "COM-B")
            Assert.Equal("0", Value("SELECT COUNT(*) FROM chatread WHERE chr_userread = '0'"))
            ' Reopening reads everything, and chr_allread becomes 1 on every row because both
            ' members have now read each message.
            Assert.Equal("1", Value("SELECT MIN(chr_allread) FROM chatread"))
            Assert.Equal("0", Value("SELECT chu_unread FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
        Finally
            If a IsNot Nothing Then a.Close()
            b.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AMessageIsAllReadOnlyWhenEveryMemberStillInTheRoomHasReadIt()
        Dim a = OpenGroup("COM-A", "COM-B", "COM-C")
        Try
            Send(a, "모두에게")
            Dim auto = CInt(Value("SELECT chl_auto FROM chatlist"))
            ' COM-B is marked as having read every message. COM-C has not, so the check below must
            ' leave chr_allread at 0 everywhere.
            My_EXECUTE(myCon, "UPDATE chatread SET chr_userread = '1' WHERE chr_userid = 'COM-B'", WSREC.DBDir)
            AllUserReadCheck(auto, True, True)
            Assert.Equal("0", Value("SELECT MAX(chr_allread) FROM chatread"))
            ' COM-C leaves the room. The second check then counts only A (the sender) and B, both
            ' of whom have read the message, so it turns to 1. LIMIT 1 is there because the
            ' message has a chatread row for each member.
            ChattingExit(auto, True, True, "COM-C", "COM-C")
            AllUserReadCheck(auto, True, True)
            Assert.Equal("1", Value("SELECT chr_allread FROM chatread JOIN chatmessage ON ch_auto = chr_chauto WHERE ch_content = '모두에게' LIMIT 1"))
        Finally
            a.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MessagesOfSeveralMembersInOnePollEachKeepTheirBubble()
        Dim a = OpenGroup("COM-A", "COM-B", "COM-C")
        Dim b = OpenRoom("COM-B", a.ChlAuto)
        Dim c = OpenRoom("COM-C", a.ChlAuto)
        Try
            ' A's TimerChat is stopped so that three messages from two senders pile up and reach A
            ' in one later pass. The order check shows each one still gets its own row, in sending
            ' order.
            a.TimerChat.Stop()
            Send(b, "B 첫째")
            Send(c, "C 둘째")
            Send(b, "B 셋째")
            a.TimerChat.Start()
            TestDb.Pump(1500)
            Dim col As Integer
            Dim rows = {"B 첫째", "C 둘째", "B 셋째"}.Select(Function(t) Find(a, t, col)).ToArray()
            Assert.DoesNotContain(-1, rows)
            Assert.True(rows(0) < rows(1) AndAlso rows(1) < rows(2))
        Finally
            a.Close()
            b.Close()
            c.Close()
        End Try
    End Sub

    ' ---- group room ----

    <Fact>
    Public Sub InvitingAddsTheMemberWithTheInvitedLine()
        Dim a = OpenGroup("COM-A", "COM-B", "COM-C")
        Dim auto = a.ChlAuto
        ' The invitation dialog opens modally inside the 대화초대 click, so a timer answers it from
        ' within that modal loop. It ticks until the dialog is visible and COM-D appears in its
        ' list.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                Dim dlg = Application.OpenForms.OfType(Of frmChatInvitation).FirstOrDefault()
                If dlg Is Nothing OrElse Not dlg.Visible Then Return
                ' The dialog pumps messages while its list loads: wait until COM-D is listed.
                Dim row = -1
                With dlg.SprUserlist.Sheets(0)
                    For r = 0 To .RowCount - 1
                        ' Column 1 of the dialog's user list holds the name, and column 0 the
                        ' check box set below.
                        If .Cells(r, 1).Value & "" = "COM-D" Then row = r
                    Next
                    If row < 0 Then Return
                    timer.Stop()
                    .Cells(row, 0).Value = True
                End With
                dlg.선택이동.PerformClick()
                dlg.BtnOk.PerformClick()
            End Sub
        timer.Start()
        Try
            a.대화초대.PerformClick()
        Finally
            timer.Stop()
        End Try
        TestDb.Pump(300)
        ' The invitation ends with a window for the same ChlAuto that is not the original one. The
        ' original is asserted to be closed or hidden.
        Dim room = Application.OpenForms.OfType(Of frmChatting).FirstOrDefault(Function(f) f IsNot a AndAlso f.ChlAuto = auto)
        Try
            Assert.True(a.IsDisposed OrElse Not a.Visible)
            Assert.NotNull(room)
            Assert.Equal("1", Value("SELECT COUNT(*) FROM chatuserinfo WHERE chu_userid = 'COM-D' AND chu_chlauto = " & auto & " AND chu_dc = '0'"))
            ' The invitation line is stored as a message with ch_etc1 "1". The leave line in the
            ' next test uses "2".
            Assert.Equal("1", Value("SELECT ch_etc1 FROM chatmessage WHERE ch_content = 'COM-D님이 초대되었습니다.'"))
            Dim col As Integer
            Assert.True(Find(room, "COM-D님이 초대되었습니다.", col) >= 0)
            room.BtnList.PerformClick()
            Assert.True(room.PnlList.Visible)
            ' The member list shows this computer first, marked "(나)*", and then the others
            ' including the new COM-D.
            Assert.Equal({"COM-A(나)*", "COM-B", "COM-C", "COM-D"}, Members(room))
        Finally
            If room IsNot Nothing Then room.Close()
            If Not a.IsDisposed Then a.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheRoomIsRenamedForThisMemberAndLeftWithTheLeftLine()
        Dim a = OpenGroup("COM-A", "COM-B", "COM-C")
        Dim b = OpenRoom("COM-B", a.ChlAuto)
        Try
            a.채팅방이름변경ToolStripMenuItem.PerformClick()
            Assert.True(a.PnlNameChange.Visible)
            ' With no name of its own, the room's name box starts with the member names joined by
            ' ", ".
            Assert.Equal("COM-A, COM-B, COM-C", a.TxtBangName.Text)
            a.TxtBangName.Text = "점심 모임"
            Raise(a.TxtBangName, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.False(a.PnlNameChange.Visible)
            Assert.Equal("점심 모임-대화창", a.Text)
            Assert.Equal("점심 모임", Value("SELECT chu_bangname FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
            ' Renaming only changes this member's chu_bangname; COM-B's stays empty.
            Assert.Equal("", Value("SELECT chu_bangname FROM chatuserinfo WHERE chu_userid = 'COM-B'"))

            a.채팅방이름변경ToolStripMenuItem.PerformClick()
            a.TxtBangName.Text = "바꾸지 않음"
            ' Escape and the cancel button both close the panel without saving, so the name stays
            ' "점심 모임".
            Raise(a.TxtBangName, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.False(a.PnlNameChange.Visible)
            a.채팅방이름변경ToolStripMenuItem.PerformClick()
            a.BtnCancel.PerformClick()
            Assert.Equal("점심 모임", Value("SELECT chu_bangname FROM chatuserinfo WHERE chu_userid = 'COM-A'"))

            ' The confirmation box is answered with OK, and the texts of every message box shown
            ' during the click are returned.
            Dim texts = TestDb.AnswerMessages(Sub() a.채팅방나가기ToolStripMenuItem.PerformClick(), DialogResult.OK)
            Assert.Equal({"채팅방에서 나가시겠습니까?"}, texts)
            Assert.True(a.IsDisposed OrElse Not a.Visible)
            Assert.Equal("1", Value("SELECT chu_dc FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
            Assert.Equal("2", Value("SELECT ch_etc1 FROM chatmessage WHERE ch_content = 'COM-A님이 나갔습니다.'"))
            ' B's window needs time to pick up the leave line, after which COM-A is gone from B's
            ' member list.
            TestDb.Pump(2500)
            Dim col As Integer
            Assert.True(Find(b, "COM-A님이 나갔습니다.", col) >= 0)
            b.BtnList.PerformClick()
            Assert.Equal({"COM-B(나)*", "COM-C"}, Members(b))
        Finally
            If Not a.IsDisposed Then a.Close()
            b.Close()
        End Try
    End Sub

    ' ---- alert ----

    <Fact>
    Public Sub TheRoomAlertIsSwitchedForThisMember()
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            a.BtnAlrim.PerformClick()
            ' Alert is switched for this member only. The button and the menu item both flip the
            ' same value, so two presses bring it back to "0".
            Assert.Equal("1", Value("SELECT chu_alrim FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
            Assert.Equal("0", Value("SELECT chu_alrim FROM chatuserinfo WHERE chu_userid = 'COM-B'"))
            a.알림ToolStripMenuItem.PerformClick()
            Assert.Equal("0", Value("SELECT chu_alrim FROM chatuserinfo WHERE chu_userid = 'COM-A'"))
        Finally
            a.Close()
        End Try
    End Sub

    ' ---- font size ----

    <Fact>
    Public Sub TheFontSizeIsKeptInTheSettings()
        Dim settings = renmeNo.My.MySettings.Default
        ' The saved font size is restored and saved in the final Finally, so the value this test
        ' sets does not stay in the settings.
        Dim saved = settings.ChatFontsize
        settings.ChatFontsize = 9
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            a.채팅방글자크기ToolStripMenuItem.PerformClick()
            Assert.True(a.PnlSizeChange.Visible)
            ' A stored size of 9 shows as RbtnFont1 checked. Cancel closes the panel without
            ' changing it.
            Assert.True(a.RbtnFont1.Checked)
            a.BtnCancel2.PerformClick()
            Assert.False(a.PnlSizeChange.Visible)

            a.채팅방글자크기ToolStripMenuItem.PerformClick()
            a.RbtnFont3.Checked = True
            Dim texts = TestDb.AnswerMessages(Sub() a.BtnOK2.PerformClick())
            Assert.Equal({"채팅창의 글씨크기값이 변경되었습니다. 채팅창을 다시 실행하면 적용됩니다."}, texts)
            ' RbtnFont3 stores 14. As the message says, only a window opened later uses the new
            ' size, which is why a second window is opened to check the input font.
            Assert.Equal(14, settings.ChatFontsize)
            Assert.False(a.PnlSizeChange.Visible)
        Finally
            a.Close()
        End Try
        Dim again = OpenChat("COM-A", "COM-B")
        Try
            Assert.Equal(14.0F, again.TxtChat.Font.Size)
        Finally
            again.Close()
            settings.ChatFontsize = saved
            settings.Save()
        End Try
    End Sub

    ' ---- copy, reply, paste ----

    <Fact>
    Public Sub AMessageIsCopiedAndRepliedToAndTheInputCopiedAndPasted()
        Dim b = OpenChat("COM-B", "COM-A")
        Send(b, "원본 메시지")
        ' B sends and closes first, so A's window opens on a grid that already holds the message
        ' on the other side.
        b.Close()
        Dim a = OpenChat("COM-A", "COM-B")
        Try
            Dim col As Integer
            Dim row = Find(a, "원본 메시지", col)
            ClickCell(a, row, col, MouseButtons.Right)
            Assert.True(a.tsmChatCopy.Visible)
            a.tsmChatCopy.PerformClick()
            ' The context menu is closed after each item so the next right-click opens it afresh.
            a.CmsChatCopy.Close()
            Assert.Equal("원본 메시지", Clipboard.GetText())

            ClickCell(a, row, col, MouseButtons.Right)
            a.tsmChatReply.PerformClick()
            a.CmsChatCopy.Close()
            Assert.True(a.txtReply.Visible)
            Assert.StartsWith("COM-B 에게 답장", a.txtReply.Text)
            Send(a, "답장입니다")
            ' After sending, the reply box is hidden. The new message's ch_etc3 holds the ch_auto
            ' of the message it answers.
            Assert.False(a.txtReply.Visible)
            ' The reply bubble (RTF) is as tall as its four lines of text, not its RTF source.
            With a.SprChat.Sheets(0)
                Dim reply = ReplyRow(a)
                Assert.StartsWith("{\rtf", .Cells(reply, .Columns("내채팅").Index).Text)
                ' The cell holds RTF source, yet the row is sized to the text's four lines:
                ' between 40 and 150 pixels.
                Assert.InRange(.Rows(reply).Height, 40, 150)
            End With
            Assert.Equal(Value("SELECT ch_auto FROM chatmessage WHERE ch_content = '원본 메시지'"), Value("SELECT ch_etc3 FROM chatmessage WHERE ch_content = '답장입니다'"))

            a.TxtChat.Text = "복사할 글"
            ' Mono's own TextBox menu runs a modal loop: Escape ends it should it come up instead of CmsSo.
            Dim guard As New Timer With {.Interval = 1000, .Enabled = True}
            AddHandler guard.Tick, Sub()
                                       guard.Stop()
                                       If Not a.CmsSo.Visible Then Process.Start("xdotool", "key Escape")
                                   End Sub
            ChatListTests.MouseAt(a.TxtChat, New Point(5, 5), 1, MouseButtons.Right)
            ' Disposing the guard right after the click keeps it from firing later in the test.
            guard.Dispose()
            Assert.True(a.CmsSo.Visible)
            a.TsmCopy.PerformClick()
            a.CmsSo.Close()
            a.TxtChat.Text = "앞: "
            a.TsmPaste.PerformClick()
            Assert.Equal("앞: 복사할 글", a.TxtChat.Text)

            ' A reply whose original is gone: the click stops once no older page is left.
            a.Close()
            ' The original is flagged with ch_dc '1' while the window is closed. The reopened grid
            ' then holds a reply whose original it cannot load.
            My_EXECUTE(myCon, "UPDATE chatmessage SET ch_dc = '1' WHERE ch_content = '원본 메시지'", WSREC.DBDir)
            a = OpenChat("COM-A", "COM-B")
            With a.SprChat.Sheets(0)
                Dim reply = ReplyRow(a)
                ' This thread-pool timer runs off the UI thread. If the click has not returned
                ' within 20 seconds, it ends the process with code 3, so a click that never ends
                ' fails the run instead of blocking it.
                Dim hung As New Threading.Timer(Sub(state)
                                                    Console.Error.WriteLine("the click on a reply never returned")
                                                    Environment.Exit(3)
                                                End Sub, Nothing, 20000, Threading.Timeout.Infinite)
                ClickCell(a, reply, .Columns("내채팅").Index, MouseButtons.Left)
                hung.Dispose()
            End With
        Finally
            a.Close()
        End Try
    End Sub

    ' ---- files ----

    <Fact>
    Public Sub AFileIsSentSavedByTheOtherSideAndDeletedByTheSender()
        Dim dir = Path.Combine(Path.GetTempPath(), "chatfile-test")
        Directory.CreateDirectory(dir)
        Dim source = Path.Combine(dir, "보고서.txt")
        Dim target = Path.Combine(dir, "받은 보고서.txt")
        File.WriteAllText(source, "파일 내용 1234")
        ' Any target left from an earlier run is removed, so the content check reads the file
        ' saved by this run.
        If File.Exists(target) Then File.Delete(target)
        Dim a = OpenChat("COM-A", "COM-B")
        Dim b As frmChatting = Nothing
        Try
            AnswerFileDialog(Sub() a.파일전송ToolStripMenuItem.PerformClick(), source)
            Assert.Equal("보고서.txt", Value("SELECT chf_filename FROM chatfile WHERE chf_user = 'COM-A'"))
            ' The file message points at its chatfile row, storing chf_auto in ch_etc2.
            Assert.Equal(Value("SELECT chf_auto FROM chatfile"), Value("SELECT ch_etc2 FROM chatmessage"))

            b = OpenChat("COM-B", "COM-A")
            Dim col As Integer
            Dim row = Find(b, "보고서.txt", col)
            Dim texts As List(Of String) = Nothing
            ' The click on the file opens a save dialog and then a message box. The dialog
            ' answerer wraps the message answerer, which wraps the click.
            AnswerFileDialog(Sub() texts = TestDb.AnswerMessages(Sub() ClickCell(b, row, col, MouseButtons.Left)), target)
            Assert.Equal({"파일이 저장되었습니다."}, texts)
            Assert.Equal("파일 내용 1234", File.ReadAllText(target))

            row = Find(a, "보고서.txt", col)
            ClickCell(a, row, col, MouseButtons.Right)
            Assert.True(a.tsmFileDelete.Visible)
            TestDb.AnswerMessages(Sub() a.tsmFileDelete.PerformClick(), DialogResult.Yes)
            a.CmsChatCopy.Close()
            ' After the sender deletes the file, the bubble text is replaced and chf_gubun becomes
            ' "1".
            Assert.Equal("파일이 삭제되었습니다.", a.SprChat.Sheets(0).Cells(row, col).Value)
            Assert.Equal("1", Value("SELECT chf_gubun FROM chatfile"))

            row = Find(b, "보고서.txt", col)
            ClickCell(b, row, col, MouseButtons.Right)
            ' The receiver's menu has no delete item. Downloading a deleted file gives the
            ' expired-or-deleted message.
            Assert.False(b.tsmFileDelete.Visible)
            texts = TestDb.AnswerMessages(Sub() b.tsmFileDownload.PerformClick())
            b.CmsChatCopy.Close()
            Assert.Equal({"해당 파일이 만료되었거나 삭제되었습니다."}, texts)

            ' A file that can't be read is reported and stores no file row.
            Using lock As New FileStream(source, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                AnswerFileDialog(Sub() texts = TestDb.AnswerMessages(Sub() a.파일전송ToolStripMenuItem.PerformClick()), source)
            End Using
            Assert.StartsWith("파일을 읽을 수 없어 전송하지 못했습니다.", Assert.Single(texts))
            Assert.Equal("1", Value("SELECT COUNT(*) FROM chatfile"))
        Finally
            a.Close()
            If b IsNot Nothing Then b.Close()
        End Try
    End Sub

    ' ---- helpers the jobs rest on ----

    <Fact>
    Public Sub TheTimeBesideABubbleIsMorningOrAfternoon()
        ' ChatDateFormat takes yyyyMMddHHmm. Hour 00 becomes 오전 12 and 12 becomes 오후 12, and 23
        ' becomes 오후 11. The hour has no leading zero, while minutes keep two digits, as 오전 9:30
        ' shows.
        Assert.Equal("오전 12:05", ChatDateFormat("202403150005"))
        Assert.Equal("오전 9:30", ChatDateFormat("202403150930"))
        Assert.Equal("오후 12:00", ChatDateFormat("202403151200"))
        Assert.Equal("오후 11:59", ChatDateFormat("202403152359"))
    End Sub

End Class
