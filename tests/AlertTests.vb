Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat
Imports MySql.Data.MySqlClient

''' <summary>
''' The messenger's 3-second poll (TimerMessenger): chat and memo alerts, the unread counts in the
''' chat list and a lost connection. COM-B and COM-C are played through their own chat
''' windows.
''' </summary>
Public Class AlertTests
    Implements IDisposable

    ''' <summary>
    ''' Created before the constructor saves new values. Dispose writes this instance's AlertChat
    ''' and AlertMultiple back through Settings.
    ''' </summary>
    Private ReadOnly _saved As New Global.renmeNo.My.MySettings

    ''' <summary>
    ''' Each test starts from emptied tables with this computer, COM-B and COM-C registered. Chat
    ''' alerts are on and multiple alerts off, so at most one chat balloon shows at a time until a
    ''' test says otherwise.
    ''' </summary>
    Public Sub New()
        ChatListTests.Reset()
        Settings(True, False)
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so the alert settings
    ''' are written back after every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Settings(_saved.AlertChat, _saved.AlertMultiple)
    End Sub

    ''' <summary>
    ''' Writes through a fresh MySettings instance and calls Save, so the values are stored rather
    ''' than held only in this one object.
    ''' </summary>
    Private Shared Sub Settings(alertChat As Boolean, alertMultiple As Boolean)
        Dim s As New Global.renmeNo.My.MySettings
        s.AlertChat = alertChat
        s.AlertMultiple = alertMultiple
        s.Save()
    End Sub

    ''' <summary>The computer From sends Text to To through its own chat window, then closes it.</summary>
    Private Shared Sub Send(from As String, [to] As String, text As String)
        Dim chat As New frmChatting
        Dim auto As Integer
        ' ChatExistchk fills auto when the two computers already share a room. The window is then
        ' pointed at that room. Otherwise ChlAuto is left unset.
        If ChatExistchk(from, [to], auto, True) Then chat.ChlAuto = auto
        chat.ComChatGubun = True
        ' From is the local side of the window, so the message goes out as From and not as this
        ' computer.
        chat.LocalComputerRecord = New ComputerRecord With {.Name = from}
        chat.OtherComputerRecord = New ComputerRecord With {.Name = [to]}
        chat.Show()
        ' Lets the window's Load run before the text is typed and sent.
        TestDb.Pump(100)
        chat.TxtChat.Text = text
        chat.BtnSend.PerformClick()
        chat.Close()
        chat.Dispose()
        ' Lets messages raised by closing and disposing the window run before the caller checks
        ' anything.
        TestDb.Pump(100)
    End Sub

    ''' <summary>
    ''' A balloon hidden by its close button stays in OpenForms. Filtering on Visible keeps it out
    ''' of the count.
    ''' </summary>
    Private Shared Function Balloons() As List(Of AlertChat)
        Return Application.OpenForms.OfType(Of AlertChat).Where(Function(b) b.Visible).ToList()
    End Function

    <Fact>
    Public Sub AMessageBringsUpAChatAlertThatOpensTheRoom()
        Dim f = ChatListTests.OpenMessenger()
        Try
            Send("COM-B", ChatListTests.Local, "오늘 오후 세시에 회의실에서 만나요")
            ' WaitFor allows 8 seconds, which covers more than two rounds of the 3-second poll.
            Assert.True(ChatListTests.WaitFor(Function() Balloons().Count = 1))
            Dim alert = Balloons().Single()
            ' After Reset and one send there is exactly one chatlist row, so row 0 holds the room
            ' number.
            Dim room = CInt(TestDb.Rows("SELECT chl_auto FROM chatlist")(0)(0))
            ' The tag is the room number and False for a one-to-one room. A group room carries
            ' True, as in "6&True".
            Assert.Equal(room & "&False", alert.Tag)
            Assert.Contains("COM-B", alert.LblText.Text)
            ' The 19-character message is cut: the balloon shows its first 15 characters, ending
            ' at "회의실에서", followed by two dots.
            Assert.Contains("오늘 오후 세시에 회의실에서..", alert.LblText.Text)
            ' A chu_alrimform of '1' marks an alert still to be shown. Once the balloon is up,
            ' this computer's flag is back to '0'.
            Assert.Equal("0", TestDb.Rows("SELECT chu_alrimform FROM chatuserinfo WHERE chu_userid = '" & ChatListTests.Local & "'")(0)(0))

            ' A real click inside the label opens the room whose number is in the balloon's tag.
            ChatListTests.MouseAt(alert.LblText, New Point(90, 40))
            Dim window = ChatListTests.ChatWindows().Single()
            Assert.Equal(room & "&False", window.Tag)
            window.Close()

            ' The close button (top right) hides the next alert.
            Send("COM-B", ChatListTests.Local, "하나 더")
            Assert.True(ChatListTests.WaitFor(Function() Balloons().Count = 1))
            alert = Balloons().Single()
            ' 11 pixels in from the top-right corner is where the close button sits.
            ChatListTests.MouseAt(alert, New Point(alert.ClientSize.Width - 11, 11))
            Assert.False(alert.Visible)
            ' Closing the balloon hides it without opening the room.
            Assert.Empty(ChatListTests.ChatWindows())
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AlertsComeOneAtATimeUnlessMultipleAndNoneWhenSwitchedOff()
        Dim f = ChatListTests.OpenMessenger()
        Try
            Send("COM-B", ChatListTests.Local, "비")
            Send("COM-C", ChatListTests.Local, "씨")
            ' Both messages have been handled once no row still carries flag '1'. With
            ' AlertMultiple off, only one balloon came up for the two of them.
            Assert.True(ChatListTests.WaitFor(Function() TestDb.Rows("SELECT * FROM chatuserinfo WHERE chu_alrimform = '1'").Count = 0))
            Assert.Single(Balloons())

            ' With multiple alerts on, each sender gets its own balloon. ">= 2" allows the balloon
            ' from the first round to still be showing.
            Settings(True, True)
            Send("COM-B", ChatListTests.Local, "비")
            Send("COM-C", ChatListTests.Local, "씨")
            Assert.True(ChatListTests.WaitFor(Function() Balloons().Count >= 2))

            ' The messenger is reopened, and its all-chat alert button switches chat alerts off.
            ChatListTests.CloseAll()
            f = ChatListTests.OpenMessenger()
            f.TabControlClass1.SelectedTab = f.TabPage6
            f.BtnComAllAlrim.PerformClick()
            Send("COM-B", ChatListTests.Local, "비")
            ' The poll still clears the flag with alerts switched off, but no balloon appears.
            Assert.True(ChatListTests.WaitFor(Function() TestDb.Rows("SELECT * FROM chatuserinfo WHERE chu_alrimform = '1'").Count = 0))
            Assert.Empty(Balloons())
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AMemoBringsUpAMemoAlertThatOpensTheMemo()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' COM-B writes a shared memo; the board flags every other computer with its number.
            ChatExecute("INSERT INTO board (bd_gubun, bd_bu, bd_content, bd_rtf, bd_userid, bd_username, bd_ymd, bd_indate, bd_dc) VALUES ('0', '00', '공지', '{\rtf1 공지}', 'COM-B', '김', '20260101', '20260101120000', '0')")
            Dim memo = CInt(TestDb.Rows("SELECT bd_auto FROM board")(0)(0))
            ' The memo number goes into bl_etc1 of this computer's CLICKTALK row. That field is
            ' where the poll looks for a new shared memo.
            ChatExecute("UPDATE baselist SET bl_etc1 = @p0 WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p1", memo, ChatListTests.Local)

            Assert.True(ChatListTests.WaitFor(Function() Application.OpenForms.OfType(Of AlertMemo).Any(Function(a) a.Visible)))
            Dim alert = Application.OpenForms.OfType(Of AlertMemo).Single()
            Assert.Equal(memo, CInt(alert.Tag))
            ' The poll empties bl_etc1 after raising the alert, so the same memo is not announced
            ' twice.
            Assert.Equal("", TestDb.Rows("SELECT bl_etc1 FROM baselist WHERE bl_code = '" & ChatListTests.Local & "'")(0)(0))

            ' Clicking the balloon opens the memo window with the memo's number in its Tag.
            ChatListTests.MouseAt(alert.LblText, New Point(90, 40))
            Assert.Equal(memo, CInt(Application.OpenForms.OfType(Of frmMemoWrite).Single().Tag))
            ' The board lists it without a restart; a department memo reloads the department board.
            Assert.Equal("공지", ChatListTests.Cell(f.SprGongtongMemo, 0, "작성내용"))
            ChatExecute("INSERT INTO board (bd_gubun, bd_bu, bd_content, bd_rtf, bd_userid, bd_username, bd_ymd, bd_indate, bd_dc) VALUES ('1', '01', '부서 공지', '{\rtf1 x}', 'COM-B', '김', '20260101', '20260101130000', '0')")
            ' bl_etc2 carries department memos. memo + 1 counts on the second insert's bd_auto
            ' following the first.
            ChatExecute("UPDATE baselist SET bl_etc2 = @p0 WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p1", memo + 1, ChatListTests.Local)
            ' The department grid reloading to one row shows the poll refreshed it without
            ' reopening the messenger.
            Assert.True(ChatListTests.WaitFor(Function() f.SprBuseoMemo.Sheets(0).RowCount = 1))
            Assert.Equal("부서 공지", ChatListTests.Cell(f.SprBuseoMemo, 0, "작성내용"))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub UnreadCountRisesAsMessagesArriveAndFallsWhenRead()
        Dim f = ChatListTests.OpenMessenger()
        Try
            Dim sheet = f.SprComChatlist.Sheets(0)
            ' Reads the Unread cell of the first row. It gives "" when the list is empty, and the
            ' & "" turns an empty cell into "" too.
            Dim unread = Function() If(sheet.RowCount = 0, "", sheet.Cells(0, sheet.Columns("Unread").Index).Value & "")
            Send("COM-B", ChatListTests.Local, "하나")
            Assert.True(ChatListTests.WaitFor(Function() unread() = "1"))
            Send("COM-B", ChatListTests.Local, "둘")
            Assert.True(ChatListTests.WaitFor(Function() unread() = "2"))

            ' Read in the chat window that the alert opens.
            Dim chat As New frmChatting
            ' The only room is row 0, so its Auto column gives the room number.
            chat.ChlAuto = CInt(sheet.Cells(0, sheet.Columns("Auto").Index).Value)
            chat.ComChatGubun = True
            ' The messenger's own local record makes this window the reading side, this computer.
            chat.LocalComputerRecord = f.LocalComputerRecord
            chat.OtherComputerRecord = New ComputerRecord With {.Name = "COM-B"}
            chat.Show()
            ' Showing the window marks the room read, and the Unread cell goes blank rather than
            ' showing 0.
            Assert.True(ChatListTests.WaitFor(Function() unread() = ""))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ADroppedConnectionIsReopenedByThePoll()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' ServerThread is the server-side id of the messenger's shared connection, used below
            ' to kill that exact session.
            Dim id = myCon.ServerThread
            Dim cfg = Configuration.ConfigurationManager.AppSettings
            ' A second connection built from the same app settings, with no database named, is
            ' enough to issue KILL.
            Dim csb As New MySqlConnectionStringBuilder With {.Server = cfg("DbServer"), .Port = CUInt(Val(cfg("DbPort") & "")), .UserID = cfg("DbUser"), .Password = cfg("DbPassword")}
            Using other As New MySqlConnection(csb.ConnectionString)
                other.Open()
                ' KILL CONNECTION ends the session on the server. The client object is not told
                ' and only finds out on its next use.
                Using cmd As New MySqlCommand("KILL CONNECTION " & id, other)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            ' Requiring a different thread id proves a new session was opened, not just that State
            ' still reads Open.
            Assert.True(ChatListTests.WaitFor(Function() myCon.State = ConnectionState.Open AndAlso myCon.ServerThread <> id))
            Assert.Equal(1, CInt(TestDb.Rows("SELECT 1")(0)(0)))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

End Class
