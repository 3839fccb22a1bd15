Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat
Imports FarPoint.Win.Spread

''' <summary>
''' The messenger's chat lists: the list of rooms, opening and starting chats from the lists,
''' group chats and the invitation dialog, the list's menu and the all-chat alert switch.
''' This computer is My.Computer.Name; COM-B (department 01) and COM-C (02) are the others.
''' </summary>
Public Class ChatListTests

    ''' <summary>
    ''' This machine's name stands for the local computer in every room and table row.
    ''' </summary>
    Friend Shared ReadOnly Property Local As String
        Get
            Return My.Computer.Name
        End Get
    End Property

    Public Sub New()
        Reset()
    End Sub

    ''' <summary>Empties the tables and registers this computer, COM-B and COM-C.</summary>
    Friend Shared Sub Reset()
        TestDb.Reset()
        ' @p0 is Local. The third value is the department that the department lists group by: this
        ' computer and COM-B in 01, COM-C in 02.
        ChatExecute("INSERT INTO computer (computer_name, computer_uname, computer_bigo, computer_etc3) VALUES (@p0, '본인', '01', '1'), ('COM-B', '김', '01', '1'), ('COM-C', '이', '02', '1')", Local)
    End Sub

    Friend Shared Function OpenMessenger() As frmMessenger
        Dim f As New frmMessenger
        f.Show()
        ' Placing the messenger at the screen origin keeps its controls on screen for the real
        ' xdotool clicks.
        f.Location = New Point(0, 0)
        TestDb.Pump(300)
        Return f
    End Function

    ''' <summary>Closes every open form, the messenger last (it closes the connection).</summary>
    Friend Shared Sub CloseAll()
        ' ToList copies OpenForms first, because closing a form changes that collection while it
        ' is being walked.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) Not TypeOf x Is frmMessenger).ToList()
            f.Close()
            f.Dispose()
        Next
        ' The messenger closes last because, as the summary says, closing it closes the connection
        ' the other forms use.
        For Each f In Application.OpenForms.OfType(Of frmMessenger).ToList()
            f.Close()
        Next
        TestDb.Pump(100)
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time is up.</summary>
    Friend Shared Function WaitFor(condition As Func(Of Boolean), Optional milliseconds As Integer = 8000) As Boolean
        ' The check runs after each 100 ms pump and at least once, since Do...Loop While tests the
        ' time only at the end. A condition already true still costs one pump.
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do
            TestDb.Pump(100)
            If condition() Then Return True
        Loop While Date.Now < until
        Return False
    End Function

    Friend Shared Function ChatWindows() As List(Of frmChatting)
        Return Application.OpenForms.OfType(Of frmChatting).ToList()
    End Function

    ''' <summary>A real mouse click (xdotool in the X session) at a point of the control.</summary>
    Friend Shared Sub MouseAt(c As Control, p As Point, Optional clicks As Integer = 1, Optional button As MouseButtons = MouseButtons.Left)
        ' Activating the control's form first keeps another window from taking the click.
        c.FindForm().Activate()
        TestDb.Pump(100)
        Dim s = c.PointToScreen(p)
        ' xdotool numbers the left button 1 and the right button 3. Any other button is sent as
        ' left.
        Dim b = If(button = MouseButtons.Right, 3, 1)
        ' The pointer moves, waits 0.1 s, then clicks the given number of times 80 ms apart. Two
        ' clicks make a double click.
        Using pr = Process.Start(New ProcessStartInfo("xdotool", $"mousemove {s.X} {s.Y} sleep 0.1 click --repeat {clicks} --delay 80 {b}") With {.UseShellExecute = False})
            pr.WaitForExit()
        End Using
        TestDb.Pump(300)
    End Sub

    ''' <summary>A real key press (xdotool) in the control, after a click into it.</summary>
    Friend Shared Sub KeyPress(c As Control, key As String)
        ' The click near the right edge, halfway down, puts the focus and caret into the control
        ' before the key goes in.
        MouseAt(c, New Point(c.Width - 5, c.Height \ 2))
        Using pr = Process.Start(New ProcessStartInfo("xdotool", "key " & key) With {.UseShellExecute = False})
            pr.WaitForExit()
        End Using
        TestDb.Pump(300)
    End Sub

    ''' <summary>A point inside a grid cell as the grid lays it out (row -1: the column header above it).</summary>
    Friend Shared Function CellPoint(spr As FpSpread, row As Integer, col As Integer) As Point
        Dim dataRow = row
        ' For the header row, the column is found through the first visible data row. First throws
        ' if no row is visible.
        If row < 0 Then dataRow = Enumerable.Range(0, spr.ActiveSheet.RowCount).First(Function(r) spr.ActiveSheet.Rows(r).Visible)
        ' Samples every third pixel, top to bottom and then left to right, asking the grid which
        ' cell lies under each point.
        For y = 1 To spr.Height - 1 Step 3
            For x = 1 To spr.Width - 1 Step 3
                Dim hit = spr.GetCellFromPixel(0, 0, x, y)
                ' The first hit is the cell's upper-left sampled point, and +3 moves inside it.
                ' For a header, y 4 is near the control's top, where the column header sits.
                If hit.Row = dataRow AndAlso hit.Column = col Then Return New Point(x + 3, If(row < 0, 4, y + 3))
            Next
        Next
        ' Thrown when the cell is scrolled out of view or its row is hidden, so no pixel maps to
        ' it.
        Throw New InvalidOperationException($"cell {row},{col} of {spr.Name} is not shown")
    End Function

    Friend Shared Sub GridDoubleClick(spr As FpSpread, row As Integer, col As Integer)
        MouseAt(spr, CellPoint(spr, row, col), 2)
    End Sub

    ''' <summary>A click on a cell: CellClick, and ButtonClicked on a check box or button cell.</summary>
    Friend Shared Sub GridClick(spr As FpSpread, row As Integer, col As Integer, Optional button As MouseButtons = MouseButtons.Left)
        MouseAt(spr, CellPoint(spr, row, col), 1, button)
    End Sub

    ''' <summary>
    ''' Looks the column up by name on the first sheet, so tests do not depend on column order.
    ''' </summary>
    Friend Shared Function Cell(spr As FpSpread, row As Integer, column As String) As Object
        With spr.Sheets(0)
            Return .Cells(row, .Columns(column).Index).Value
        End With
    End Function

    ''' <summary>
    ''' Counts only rows with chu_dc '0'. A member whose row has '1', like this computer in room 7,
    ''' has left.
    ''' </summary>
    Private Shared Function Members(auto As Integer) As Integer
        Return TestDb.Rows("SELECT * FROM chatuserinfo WHERE chu_chlauto = " & auto & " AND chu_dc = '0'").Count
    End Function

    ''' <summary>Room 5: one to one, opened by COM-B, 2 unread for me and my alert off. Room 6: a group I renamed.</summary>
    Private Shared Sub TwoRooms()
        ' Room 5 has the later chl_updatedate, 202601011200 against 202501011200, so it lists
        ' first. A group's chl_otherid is empty.
        ChatExecute("INSERT INTO chatlist (chl_auto, chl_gubun, chl_groupgubun, chl_name, chl_createid, chl_otherid, chl_updatedate, chl_dc) VALUES " &
                    "(5, '1', '0', '', 'COM-B', @p0, '202601011200', '0'), (6, '1', '1', '본인, COM-B, COM-C', @p0, '', '202501011200', '0')", Local)
        ChatExecute("INSERT INTO chatuserinfo (chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_bangname, chu_unread, chu_alrim) VALUES " &
                    "(@p0, 5, '1', '0', '', 2, '1'), ('COM-B', 5, '1', '0', '', 0, '0'), " &
                    "(@p0, 6, '1', '1', '회의방', 0, '0'), ('COM-B', 6, '1', '1', '', 0, '0'), ('COM-C', 6, '1', '1', '', 0, '0')", Local)
        ' The later message contains a line break, CHAR(10), and the list shows only its first
        ' line.
        ChatExecute("INSERT INTO chatmessage (ch_chlauto, ch_gubun, ch_groupgubun, ch_id, ch_username, ch_content, ch_updatedate, ch_indate, ch_dc) VALUES " &
                    "(5, '1', '0', 'COM-B', 'COM-B', '예전 말', '202601011100', '202601011100', '0'), " &
                    "(5, '1', '0', 'COM-B', 'COM-B', CONCAT('첫 줄', CHAR(10), '둘째 줄'), '202601011200', '202601011200', '0')")
    End Sub

    <Fact>
    Public Sub ChatListShowsRoomsAndADoubleClickOpensTheRoom()
        TwoRooms()
        Dim f = OpenMessenger()
        Try
            Dim spr = f.SprComChatlist
            Assert.Equal(2, spr.Sheets(0).RowCount)
            ' The newest room first: the other side's name, its last message's first line, the unread count and the alert state.
            Assert.Equal("COM-B", Cell(spr, 0, "채팅방이름"))
            Assert.Equal("첫 줄", Cell(spr, 0, "채팅내용"))
            Assert.Equal(2, CInt(Cell(spr, 0, "Unread")))
            Assert.Equal(5, CInt(Cell(spr, 0, "Auto")))
            Assert.False(CBool(Cell(spr, 0, "Groupchat")))
            Assert.False(CBool(spr.Sheets(0).Cells(0, spr.Sheets(0).Columns("알림").Index).Tag))
            ' A group shows the name I gave it.
            Assert.Equal("회의방", Cell(spr, 1, "채팅방이름"))
            ' An unread count of 0 shows as an empty cell.
            Assert.Equal("", Cell(spr, 1, "Unread") & "")
            Assert.True(CBool(Cell(spr, 1, "Groupchat")))
            Assert.True(CBool(spr.Sheets(0).Cells(1, spr.Sheets(0).Columns("알림").Index).Tag))

            ' The chat list tab must be showing, or CellPoint finds no pixels for the real clicks.
            f.TabControlClass1.SelectedTab = f.TabPage6
            GridDoubleClick(spr, 1, 1)
            GridDoubleClick(spr, 0, 2)
            ' Double clicks on different columns both open their rooms. The tags are sorted
            ' because window order is not fixed.
            Assert.Equal({"5&False", "6&True"}, ChatWindows().Select(Function(w) CStr(w.Tag)).OrderBy(Function(t) t).ToArray())
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickOnAComputerReusesItsRoomAndItsOpenWindow()
        TwoRooms()
        ' Room 7 with COM-C, which I have left: not reused.
        ChatExecute("INSERT INTO chatlist (chl_auto, chl_gubun, chl_groupgubun, chl_createid, chl_otherid, chl_dc) VALUES (7, '1', '0', 'COM-C', @p0, '0')", Local)
        ChatExecute("INSERT INTO chatuserinfo (chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_dc) VALUES (@p0, 7, '1', '0', '1'), ('COM-C', 7, '1', '0', '0')", Local)
        Dim f = OpenMessenger()
        Try
            f.TabControlClass1.SelectedTab = f.TabPage5
            ' SprComList: COM-B, COM-C. A header double click starts nothing. Room 5 was opened by COM-B, and is reused from my side.
            GridDoubleClick(f.SprComList, -1, 0)
            Assert.Empty(ChatWindows())
            ' Two double clicks on COM-B's row leave one window. The second brings back the open
            ' window instead of starting another.
            GridDoubleClick(f.SprComList, 0, 3)
            GridDoubleClick(f.SprComList, 0, 2)
            ' Room 5 is reused although COM-B created it and this computer is only its other id.
            Assert.Equal({"5&False"}, ChatWindows().Select(Function(w) CStr(w.Tag)).ToArray())

            ' SprComBuseo: department 01, COM-B, department 02, COM-C. A department row starts nothing.
            f.TabControl1.SelectedTabIndex = 1
            ' Row 2 is department 02's row, so nothing opens.
            GridDoubleClick(f.SprComBuseo, 2, 4)
            Assert.Single(ChatWindows())
            ' A click in column 2 of the department row opens it, as the invitation dialog does,
            ' so COM-C's row 3 can be hit.
            GridClick(f.SprComBuseo, 2, 2)
            GridDoubleClick(f.SprComBuseo, 3, 3)
            Dim newRoom = ChatWindows().Single(Function(w) CStr(w.Tag) <> "5&False")
            ' This computer left room 7 (chu_dc '1'), so a new room was made instead of reusing
            ' it.
            Assert.NotEqual(7, newRoom.ChlAuto)
            Assert.Equal(2, Members(newRoom.ChlAuto))
            ' The list shows the new room.
            Assert.Contains(newRoom.ChlAuto, Enumerable.Range(0, f.SprComChatlist.Sheets(0).RowCount).Select(Function(r) CInt(Cell(f.SprComChatlist, r, "Auto"))))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CheckedComputersStartAGroupChat()
        Dim f = OpenMessenger()
        Try
            Dim sheet = f.SprComList.Sheets(0)
            ' TsmAllChoice ticks column 1 of every row.
            f.TsmAllChoice.PerformClick()
            Assert.True(Enumerable.Range(0, sheet.RowCount).All(Function(r) CBool(sheet.Cells(r, 1).Value)))
            f.TsmComChat.PerformClick()
            TestDb.Pump(200)
            Dim room = ChatWindows().Single()
            ' The tag ends in True for a group. Its three members are the two checked computers
            ' and this one.
            Assert.Equal(room.ChlAuto & "&True", room.Tag)
            Assert.Equal(3, Members(room.ChlAuto))

            ' TsmAllUnchioce clears every tick again.
            f.TsmAllUnchioce.PerformClick()
            Assert.True(Enumerable.Range(0, sheet.RowCount).All(Function(r) Not CBool(sheet.Cells(r, 1).Value)))
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Runs the action once on the dialog of type T when it is ready (inside its modal loop).</summary>
    Private Shared Sub OnDialog(Of T As Form)(ready As Func(Of T, Boolean), action As Action(Of T))
        ' ShowDialog blocks the test until the dialog closes, but a Forms timer still ticks inside
        ' the modal loop. That is where the action runs, so OnDialog must be called before the
        ' click that opens the dialog.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dlg = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(d) d.Visible AndAlso ready(d))
                If dlg Is Nothing Then Return
                ' The timer is stopped and disposed before the action, whose own message pumps
                ' would otherwise let it tick and run the action again.
                timer.Stop()
                timer.Dispose()
                action(dlg)
            End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub InvitationDialogSearchesAddsRemovesAndOpensTheGroup()
        Dim f = OpenMessenger()
        Try
            Dim seen As New List(Of String)
            ' The department list fills last in Load.
            Dim loaded = Function(d As frmChatInvitation) d.SprUserlistbuseo.Sheets(0).RowCount > 0
            OnDialog(loaded,
                Sub(dlg As frmChatInvitation)
                    ' Search: no match lists nobody, then one.
                    dlg.TxtUserSearch.Text = "zzz"
                    ' Return starts the search. "zzz" matches no one, giving none:0.
                    KeyPress(dlg.TxtUserSearch, "Return")
                    seen.Add("none:" & dlg.SprUserlist.Sheets(0).RowCount)
                    dlg.TxtUserSearch.Text = "COM-B"
                    KeyPress(dlg.TxtUserSearch, "Return")
                    seen.Add("search:" & dlg.SprUserlist.Sheets(0).RowCount & ":" & dlg.SprUserlist.Sheets(0).Cells(0, 1).Value)
                    ' Check COM-B, add it, remove it with its button: an empty list cannot be confirmed.
                    dlg.SprUserlist.Sheets(0).Cells(0, 0).Value = True
                    ' BtnAdd copies ticked rows into the invite list, and OK becomes enabled
                    ' (added:1:True).
                    dlg.BtnAdd.PerformClick()
                    seen.Add("added:" & dlg.SprInvitelist.Sheets(0).RowCount & ":" & dlg.BtnOk.Enabled)
                    ' Column 2 of an invite row is its remove button.
                    GridClick(dlg.SprInvitelist, 0, 2)
                    ' OK with an empty list does nothing: the dialog stays visible and no window
                    ' opens (removed:0:False:True:0).
                    dlg.BtnOk.PerformClick()
                    TestDb.Pump(100)
                    seen.Add("removed:" & dlg.SprInvitelist.Sheets(0).RowCount & ":" & dlg.BtnOk.Enabled & ":" & dlg.Visible & ":" & ChatWindows().Count)
                    ' Department list: expand 01, check all with the header, add both computers.
                    dlg.TabControlList.SelectedTabIndex = 1
                    Dim buseo = dlg.SprUserlistbuseo.Sheets(0)
                    ' A click in column 2 of department 01's row opens it. Row 1 under it shows,
                    ' while row 3 under the closed 02 stays hidden.
                    GridClick(dlg.SprUserlistbuseo, 0, 2)
                    seen.Add("expanded:" & buseo.Rows(1).Visible & ":" & buseo.Rows(3).Visible)
                    ' A click in column 1 of the header ticks every row, so BtnAdd adds both
                    ' computers.
                    GridClick(dlg.SprUserlistbuseo, -1, 1)
                    dlg.BtnAdd.PerformClick()
                    seen.Add("added:" & dlg.SprInvitelist.Sheets(0).RowCount)
                    dlg.BtnOk.PerformClick()
                End Sub)
            f.TabControlClass1.SelectedTab = f.TabPage6
            ' PerformClick returns only after the dialog closes, so seen is complete by the next
            ' assert.
            f.BtnComInviteChat.PerformClick()

            Assert.Equal({"none:0", "search:1:COM-B", "added:1:True", "removed:0:False:True:0", "expanded:True:False", "added:2"}, seen.ToArray())
            Dim room = ChatWindows().Single()
            Assert.Equal(room.ChlAuto & "&True", room.Tag)
            Assert.Equal(3, Members(room.ChlAuto))

            ' Cancel opens nothing.
            OnDialog(loaded, Sub(dlg As frmChatInvitation) dlg.BtnCancel.PerformClick())
            f.BtnComInviteChat.PerformClick()
            ' After Cancel there is still only the group window from before.
            Assert.Single(ChatWindows())
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ChatListMenuSwitchesTheAlertMarksReadAndLeaves()
        TwoRooms()
        Dim f = OpenMessenger()
        Try
            f.TabControlClass1.SelectedTab = f.TabPage6
            Dim spr = f.SprComChatlist
            ' The right click selects room 5 for the menu. The menu is closed because its items
            ' are run through PerformClick.
            GridClick(spr, 0, 1, MouseButtons.Right)
            f.CmsChatlist.Close()

            ' Switching the alert turns room 5's chu_alrim from '1' to '0', and the cell Tag turns
            ' True.
            f.TsmChatAlrim.PerformClick()
            Assert.Equal("0", TestDb.Rows("SELECT chu_alrim FROM chatuserinfo WHERE chu_chlauto = 5 AND chu_userid = '" & Local & "'")(0)(0))
            Assert.True(CBool(spr.Sheets(0).Cells(0, spr.Sheets(0).Columns("알림").Index).Tag))

            f.TsmChatRead.PerformClick()
            Assert.Equal(0, CInt(TestDb.Rows("SELECT chu_unread FROM chatuserinfo WHERE chu_chlauto = 5 AND chu_userid = '" & Local & "'")(0)(0)))
            Assert.Equal("", Cell(spr, 0, "Unread") & "")

            ' AnswerMessages answers the confirmation box with OK so leaving goes ahead.
            TestDb.AnswerMessages(Sub() f.TsmChatExit.PerformClick(), DialogResult.OK)
            ' No active membership row remains for this computer, and the list drops room 5,
            ' leaving only room 6.
            Assert.Equal(0, TestDb.Rows("SELECT * FROM chatuserinfo WHERE chu_chlauto = 5 AND chu_dc = '0' AND chu_userid = '" & Local & "'").Count)
            Assert.Equal(1, spr.Sheets(0).RowCount)
            Assert.Equal(6, CInt(Cell(spr, 0, "Auto")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub StartClearsMyExpiredAttachmentsOnly()
        Dim today = Format(Date.Today, "yyyyMMdd")
        Dim yesterday = Format(Date.Today.AddDays(-1), "yyyyMMdd")
        ' Row 1 is mine and ended yesterday, row 2 is mine and ends today, and row 3 is COM-B's
        ' and ended yesterday.
        ChatExecute("INSERT INTO chatfile (chf_auto, chf_eymd, chf_user, chf_filedata, chf_filename) VALUES " &
                    "(1, @p1, @p0, 'x', 'old'), (2, @p2, @p0, 'x', 'today'), (3, @p1, 'COM-B', 'x', 'theirs')", Local, yesterday, today)
        OpenMessenger()
        Try
            ' Only row 1's file data is cleared. The row stays, and rows ending today or belonging
            ' to others are kept.
            Assert.Equal({"1:True", "2:False", "3:False"}, TestDb.Rows("SELECT chf_auto, chf_filedata IS NULL FROM chatfile ORDER BY chf_auto").Cast(Of DataRow).Select(Function(r) r(0) & ":" & CBool(r(1))).ToArray())
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AllChatAlertButtonIsStoredAndReadBackAtStart()
        Dim f = OpenMessenger()
        Try
            ' The all-chat alert switch starts on.
            Assert.True(CBool(f.BtnComAllAlrim.Tag))
            f.TabControlClass1.SelectedTab = f.TabPage6
            f.BtnComAllAlrim.PerformClick()
            Assert.False(CBool(f.BtnComAllAlrim.Tag))
            ' Closing and reopening proves the value is read back from storage, not held in the
            ' form.
            CloseAll()

            f = OpenMessenger()
            Assert.False(CBool(f.BtnComAllAlrim.Tag))
            f.TabControlClass1.SelectedTab = f.TabPage6
            f.BtnComAllAlrim.PerformClick()
            CloseAll()

            f = OpenMessenger()
            ' A second click on the switch is read back as on again.
            Assert.True(CBool(f.BtnComAllAlrim.Tag))
        Finally
            CloseAll()
        End Try
    End Sub

End Class
