Imports renmeNo.modChat
Imports FarPoint.Win.Spread

''' <summary>
''' The notice boards: the shared and department memo lists, frmMemoWrite for writing,
''' reading and editing, deleting, the memo alert switches and the alerts a new memo registers.
''' This computer and COM-B are in department 01 (원무과), COM-C in 02, COM-D in 01 with its
''' department memo alerts off.
''' </summary>
Public Class MemoTests

    ''' <summary>
    ''' Reuses the name ChatListTests gives this computer, so memo 2 inserted with it as writer, and
    ''' the bd_userid a new memo gets, both match the messenger's own computer.
    ''' </summary>
    Private Shared ReadOnly Property Local As String
        Get
            Return ChatListTests.Local
        End Get
    End Property

    Public Sub New()
        ' Each test starts from ChatListTests.Reset's data and then adds COM-D in department 01,
        ' plus one CLICKTALK baselist row per other computer, so alerts can be read back per
        ' computer.
        ChatListTests.Reset()
        ChatExecute("INSERT INTO computer (computer_name, computer_uname, computer_bigo) VALUES ('COM-D', '박', '01')")
        ' bl_etc1 and bl_etc2 start empty so a test can see which computers a new memo writes its
        ' number into; bl_etc4 and bl_etc5 are the shared and department alert switches, as the
        ' switch test reads them back, and COM-D's bl_etc5 'N' turns its department alert off.
        ChatExecute("INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5) VALUES " &
                    "('CLICKTALK', 'COM-B', '', '', '', 'Y', 'Y', 'Y'), ('CLICKTALK', 'COM-C', '', '', '', 'Y', 'Y', 'Y'), ('CLICKTALK', 'COM-D', '', '', '', 'Y', 'Y', 'N')")
    End Sub

    ''' <summary>Memo 1 (shared, COM-B, two lines), 2 (shared, mine), 3 (shared, deleted), 4 (department 01, COM-B), 5 (department 02).</summary>
    Private Shared Sub Memos()
        ' Memo 1's first line is the ten-character run four times, 40 characters, so the board's
        ' cut shows; memo 2 is written by @p0 (Local) with @p1 as its bold RTF; bd_dc '1' marks
        ' memo 3 deleted; bd_gubun '1' with bd_bu makes 4 and 5 department memos.
        ChatExecute("INSERT INTO board (bd_auto, bd_gubun, bd_bu, bd_content, bd_rtf, bd_userid, bd_username, bd_ymd, bd_indate, bd_dc) VALUES " &
                    "(1, '0', '00', CONCAT(REPEAT('가나다라마바사아자차', 4), CHAR(10), '둘째 줄'), '{\rtf1 B}', 'COM-B', '김', '20260102', '20260102093000', '0'), " &
                    "(2, '0', '00', '내 공지', @p1, @p0, '본인', '20260103', '20260103100000', '0'), " &
                    "(3, '0', '00', '지운 공지', '{\rtf1 x}', 'COM-B', '김', '20260104', '20260104100000', '1'), " &
                    "(4, '1', '01', '부서 공지', '{\rtf1 부서 공지}', 'COM-B', '김', '20260105', '20260105100000', '0'), " &
                    "(5, '1', '02', '다른 부서', '{\rtf1 y}', 'COM-C', '이', '20260106', '20260106100000', '0')", Local, "{\rtf1\ansi{\fonttbl{\f0 Gulim;}}\f0\b \u-20300?\b0  \u-21259?\u-13888?}")
    End Sub

    Private Shared Function Board(auto As Integer, column As String) As String
        ' Reads one board column of one memo as text; (0)(0) needs the memo to exist, and the & ""
        ' makes the cell a string so asserts compare text.
        Return TestDb.Rows("SELECT " & column & " FROM board WHERE bd_auto = " & auto)(0)(0) & ""
    End Function

    Private Shared Function Flag(computer As String, column As String) As String
        ' The computer name goes straight into the SQL text; every caller passes one of the fixed
        ' computer names.
        Return TestDb.Rows("SELECT " & column & " FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & computer & "'")(0)(0) & ""
    End Function

    Private Shared Function MemoWindows() As List(Of frmMemoWrite)
        ' Every open frmMemoWrite, shown or not; tests use it to check that saving or canceling
        ' closed the window (Empty) or that a second open made no new one (Single).
        Return Application.OpenForms.OfType(Of frmMemoWrite).ToList()
    End Function

    ''' <summary>Presses the write button of a board and runs the action on the modal frmMemoWrite it opens.</summary>
    Private Shared Sub Write(button As DevComponents.DotNetBar.ButtonX, action As Action(Of frmMemoWrite))
        ' frmMemoWrite is modal, so PerformClick below does not return until it closes; this timer
        ' keeps ticking inside the modal loop, finds the visible window and drives it from there.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dlg = MemoWindows().FirstOrDefault(Function(d) d.Visible)
                If dlg Is Nothing Then Return
                ' Stopped before the action runs, so a later tick while the action clicks buttons
                ' cannot run it a second time.
                timer.Stop()
                action(dlg)
            End Sub
        timer.Start()
        Try
            button.PerformClick()
        Finally
            ' Disposed even when the click throws, so no timer is left to act on a memo window of
            ' a later test.
            timer.Dispose()
        End Try
        ' Lets the board reload and any other queued messages finish after the dialog has closed,
        ' before the caller asserts.
        TestDb.Pump(100)
    End Sub

    ''' <summary>A right click on the row, then the item of the memo menu.</summary>
    Private Shared Sub MenuOn(f As frmMessenger, spr As FpSpread, row As Integer, item As ToolStripMenuItem)
        ' The right click selects the row and opens CmsMemo; the menu is closed at once and its
        ' item clicked directly, so the item acts on the row this click selected.
        ChatListTests.GridClick(spr, row, 1, MouseButtons.Right)
        f.CmsMemo.Close()
        item.PerformClick()
        ' Gives the window opened or the list reloaded by the item time to appear before
        ' asserting.
        TestDb.Pump(200)
    End Sub

    <Fact>
    Public Sub BoardsListLiveMemosOfTheirOwnAtStart()
        Memos()
        Dim f = ChatListTests.OpenMessenger()
        Try
            Dim sharedBoard = f.SprGongtongMemo
            ' Of the five memos only 1 and 2 are live shared memos: 3 has bd_dc '1', and 4 and 5
            ' are department memos.
            Assert.Equal(2, sharedBoard.Sheets(0).RowCount)
            ' Newest first; the first line cut to 35 characters, the date from bd_indate, the writer.
            Assert.Equal(2, CInt(ChatListTests.Cell(sharedBoard, 0, "Auto")))
            Assert.Equal("내 공지", ChatListTests.Cell(sharedBoard, 0, "작성내용"))
            ' Worked case: memo 1's first line has 40 characters, so 35 of them are shown followed
            ' by "...", and nothing after CHAR(10) appears.
            Assert.Equal("가나다라마바사아자차가나다라마바사아자차가나다라마바사아자차가나다라마...", ChatListTests.Cell(sharedBoard, 1, "작성내용"))
            ' The first eight digits of bd_indate, shown as year, month and day separated by dots
            ' with a trailing dot.
            Assert.Equal("2026.01.02.", ChatListTests.Cell(sharedBoard, 1, "작성일자"))
            Assert.Equal("COM-B", ChatListTests.Cell(sharedBoard, 1, "ID"))
            Assert.Equal("김", ChatListTests.Cell(sharedBoard, 1, "User"))
            ' Shared memos carry department code 00.
            Assert.Equal("00", ChatListTests.Cell(sharedBoard, 1, "Bu"))

            Dim dept = f.SprBuseoMemo
            ' Only memo 4: memo 5 belongs to department 02, and this computer is in 01.
            Assert.Equal(1, dept.Sheets(0).RowCount)
            Assert.Equal("부서 공지", ChatListTests.Cell(dept, 0, "작성내용"))
            ' The label shows the name of this computer's department code 01.
            Assert.Equal("원무과", f.LblBuseoMyung.Text)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub WritingAMemoSavesItFormattedReloadsTheBoardAndAlertsTheOthers()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' The shared memo tab is selected before writing; the department memo below switches
            ' to TabPage4 first.
            f.TabControlClass1.SelectedTab = f.TabPage3
            Write(f.btnGongtongWrite,
                  Sub(w)
                      Assert.False(w.RtbMemo.ReadOnly)
                      w.RtbMemo.Text = "점심 메뉴 공지" & vbLf & "둘째 줄"
                      ' Bolds the first two characters, so the saved RTF must carry a bold marker
                      ' while bd_content stays plain text.
                      w.RtbMemo.Select(0, 2)
                      w.TsbBold.PerformClick()
                      w.BtnSave.PerformClick()
                  End Sub)
            Assert.Empty(MemoWindows())
            ' Memos is not called in this test, so the board's only row is the memo just saved.
            Dim auto = CInt(TestDb.Rows("SELECT bd_auto FROM board")(0)(0))
            Assert.Equal("0", Board(auto, "bd_gubun"))
            Assert.Equal("00", Board(auto, "bd_bu"))
            Assert.Equal("점심 메뉴 공지" & vbLf & "둘째 줄", Board(auto, "bd_content"))
            Assert.Contains("\b", Board(auto, "bd_rtf"))
            ' Loading the stored RTF back into a RichTextBox must give the same text, line break
            ' included, as bd_content.
            Assert.Equal("점심 메뉴 공지" & vbLf & "둘째 줄", New RichTextBox With {.Rtf = Board(auto, "bd_rtf")}.Text)
            Assert.Equal(Local, Board(auto, "bd_userid"))
            Assert.Equal("본인", Board(auto, "bd_username"))
            ' bd_ymd is the day of writing as yyyyMMdd.
            Assert.Equal(Format(Date.Today, "yyyyMMdd"), Board(auto, "bd_ymd"))
            Assert.Equal("점심 메뉴 공지", ChatListTests.Cell(f.SprGongtongMemo, 0, "작성내용"))
            ' Every other computer whose shared memo alert is on gets the memo's number.
            Assert.Equal({CStr(auto), CStr(auto), CStr(auto), ""}, {Flag("COM-B", "bl_etc1"), Flag("COM-C", "bl_etc1"), Flag("COM-D", "bl_etc1"), Flag(Local, "bl_etc1")})

            ' A department memo alerts only the department's computers whose department memo alert is on.
            f.TabControlClass1.SelectedTab = f.TabPage4
            Write(f.btnBuseoWrite, Sub(w)
                                       w.RtbMemo.Text = "부서 회의"
                                       w.BtnSave.PerformClick()
                                   End Sub)
            ' MAX(bd_auto) picks the department memo, the second row saved in this test.
            Dim auto2 = CInt(TestDb.Rows("SELECT MAX(bd_auto) FROM board")(0)(0))
            Assert.Equal("1", Board(auto2, "bd_gubun"))
            Assert.Equal("01", Board(auto2, "bd_bu"))
            Assert.Equal("부서 회의", ChatListTests.Cell(f.SprBuseoMemo, 0, "작성내용"))
            ' Worked case: COM-B gets it (department 01, alert on); COM-C is in 02; COM-D is in 01
            ' but its bl_etc5 is 'N'; the writer itself gets nothing.
            Assert.Equal({CStr(auto2), "", "", ""}, {Flag("COM-B", "bl_etc2"), Flag("COM-C", "bl_etc2"), Flag("COM-D", "bl_etc2"), Flag(Local, "bl_etc2")})

            ' 취소 saves nothing.
            Write(f.btnBuseoWrite, Sub(w)
                                       w.RtbMemo.Text = "버림"
                                       w.BtnCancel.PerformClick()
                                   End Sub)
            ' Two rows, the shared and the department memo saved above, and none from the canceled
            ' window.
            Assert.Equal(2, TestDb.Rows("SELECT * FROM board").Count)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OnlyTheWriterEditsAMemoAndEachMemoOpensOnce()
        Memos()
        Dim f = ChatListTests.OpenMessenger()
        Try
            f.TabControlClass1.SelectedTab = f.TabPage3
            Dim spr = f.SprGongtongMemo
            ' Row 0 is my memo 2: a double click opens it for editing, a second one opens no other window.
            ChatListTests.GridDoubleClick(spr, 0, 1)
            ChatListTests.GridDoubleClick(spr, 0, 1)
            ' Single fails if the second double click opened a second window for the same memo.
            Dim w = MemoWindows().Single()
            ' The memo window carries its memo number in Tag.
            Assert.Equal(2, CInt(w.Tag))
            Assert.Equal("내 공지", w.RtbMemo.Text)
            w.RtbMemo.Select(0, 1)
            ' Bold comes from memo 2's stored RTF, so the window loads bd_rtf rather than the
            ' plain bd_content.
            Assert.True(w.RtbMemo.SelectionFont.Bold)
            Assert.False(w.RtbMemo.ReadOnly)
            w.RtbMemo.Text = "고친 공지"
            w.BtnSave.PerformClick()
            ' Saving closes the window and reloads the board; the pump lets both finish.
            TestDb.Pump(200)
            Assert.Empty(MemoWindows())
            Assert.Equal("고친 공지", Board(2, "bd_content"))
            Assert.Equal("고친 공지", ChatListTests.Cell(spr, 0, "작성내용"))

            ' Row 1 is COM-B's memo 1: the 수정 menu opens it to read only, once.
            MenuOn(f, spr, 1, f.TsmMemoModify)
            MenuOn(f, spr, 1, f.TsmMemoModify)
            ' Again Single proves the second menu click added no window.
            w = MemoWindows().Single()
            Assert.Equal(1, CInt(w.Tag))
            Assert.True(w.RtbMemo.ReadOnly)
            ' Another writer's memo opens read-only with no save button.
            Assert.False(w.BtnSave.Visible)
            w.BtnCancel.PerformClick()
            TestDb.Pump(100)
            ' Cancel closes the read-only window.
            Assert.Empty(MemoWindows())
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteMarksOnlyTheWritersOwnMemoAfterConfirmation()
        Memos()
        Dim f = ChatListTests.OpenMessenger()
        Try
            f.TabControlClass1.SelectedTab = f.TabPage3
            Dim spr = f.SprGongtongMemo
            ' Someone else's memo is refused.
            Dim texts = TestDb.AnswerMessages(Sub() MenuOn(f, spr, 1, f.TsmMemoDelete))
            ' Only the refusal message appears, with no confirmation question, and memo 1 keeps
            ' bd_dc '0'.
            Assert.Equal({"본인이 작성한 글만 삭제할 수 있습니다."}, texts)
            Assert.Equal("0", Board(1, "bd_dc"))

            ' My own: Cancel keeps it, OK marks it deleted and the board drops it.
            TestDb.AnswerMessages(Sub() MenuOn(f, spr, 0, f.TsmMemoDelete), DialogResult.Cancel)
            ' Cancel on the confirmation leaves memo 2 live.
            Assert.Equal("0", Board(2, "bd_dc"))
            ' With no result given, the question is answered so that the deletion goes ahead, as
            ' the asserts below show.
            texts = TestDb.AnswerMessages(Sub() MenuOn(f, spr, 0, f.TsmMemoDelete))
            Assert.Equal({"게시한 메모글을 삭제하시겠습니까?"}, texts)
            Assert.Equal("1", Board(2, "bd_dc"))
            ' bd_dcuser records which computer deleted the memo.
            Assert.Equal(Local, Board(2, "bd_dcuser"))
            Assert.Equal(1, spr.Sheets(0).RowCount)
            ' The reload drops memo 2, leaving memo 1; memo 3 was deleted from the start.
            Assert.Equal(1, CInt(ChatListTests.Cell(spr, 0, "Auto")))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub MemoAlertSwitchesAreStoredAndReadBackAtStart()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' Each switch keeps its state in Tag as a Boolean; both are on at first start.
            Assert.True(CBool(f.BtnMemoGongtongAlrim.Tag))
            Assert.True(CBool(f.BtnMemoBuseoAlrim.Tag))
            f.TabControlClass1.SelectedTab = f.TabPage4
            ' Only the department switch is clicked, and its new state is stored at once.
            f.BtnMemoBuseoAlrim.PerformClick()
            ' bl_etc4 (shared) stays Y and bl_etc5 (department) becomes N.
            Assert.Equal({"Y", "N"}, {Flag(Local, "bl_etc4"), Flag(Local, "bl_etc5")})
        Finally
            ChatListTests.CloseAll()
        End Try

        ' A new messenger reads the stored switches back, so the department switch starts off.
        f = ChatListTests.OpenMessenger()
        Try
            Assert.True(CBool(f.BtnMemoGongtongAlrim.Tag))
            Assert.False(CBool(f.BtnMemoBuseoAlrim.Tag))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

End Class
