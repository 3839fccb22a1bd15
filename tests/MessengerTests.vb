Imports System.Configuration
Imports System.Reflection
Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat
Imports FarPoint.Win.Spread

''' <summary>
''' The messenger window itself: start, computer and user lists, registering this computer,
''' and the tray, lock, settings, layout and exit.
''' This computer is My.Computer.Name (department 01); COM-B (01), COM-C (06, doctor 01) and
''' COM-D (02) are the others.
''' </summary>
Public Class MessengerTests

    ''' <summary>
    ''' The name the messenger sees as this computer; the constructor inserts it in department 01.
    ''' </summary>
    Private Shared ReadOnly Local As String = My.Computer.Name

    Public Sub New()
        TestDb.Reset()
        ' Each test starts from TestDb.Reset; computer_bigo holds the department code followed by
        ' an optional second code, so COM-C's '0601' is department 06 with code 01, and
        ' computer_etc3 '1' marks a computer logged on, COM-D being logged off.
        ChatExecute("INSERT INTO computer (computer_name, computer_uname, computer_bigo, computer_etc3) VALUES " &
                    "(@p0, '본인', '01', '1'), ('COM-B', '김', '01', '1'), ('COM-C', '이', '0601', '1'), ('COM-D', '박', '02', '')", Local)
    End Sub

    Private Shared Function Cell(spr As FpSpread, row As Integer, col As Integer) As Object
        ' Raw value by column index; the tests read column 0 for the online image, 2 for the name
        ' and 4 for the department text.
        Return spr.ActiveSheet.Cells(row, col).Value
    End Function

    ''' <summary>True when the computer's heartbeat (baselist bl_myung) is less than a minute old.</summary>
    Private Shared Function Fresh(name As String) As Boolean
        ' bl_myung holds the heartbeat as a yyyyMMddHHmmss number, and adding 100 adds one to its
        ' minutes; worked case: a heartbeat at 09:30:00 becomes 09:31:00, so it counts as fresh
        ' until the clock passes that.
        Return CInt(ChatSelect("SELECT IF(bl_myung + 100 > DATE_FORMAT(now(),'%Y%m%d%H%i%s'), 1, 0) FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p0", name).Rows(0)(0)) = 1
    End Function

    Private Shared Sub Heartbeat(name As String, minutesAgo As Integer)
        ' Stamps the heartbeat the given minutes in the past, inserting the CLICKTALK row or
        ' replacing bl_myung when a row with that key exists; 0 minutes is fresh for Fresh, 5 is
        ' stale.
        ChatExecute("INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('CLICKTALK', @p0, DATE_FORMAT(now() - INTERVAL @p1 MINUTE, '%Y%m%d%H%i%s')) " &
                    "ON DUPLICATE KEY UPDATE bl_myung = VALUES(bl_myung)", name, minutesAgo)
    End Sub

    Private Shared Sub TypeEnter(box As Control, text As String)
        ' The text is set directly and only the Return key is sent as a real key press through the
        ' xdotool program, after MouseAt points at the box, so the box's Enter handling runs as on
        ' real input.
        ChatListTests.MouseAt(box, New Point(box.Width \ 2, box.Height \ 2))
        box.Text = text
        ' WaitForExit makes sure the key has been sent before pumping, and the pump lets the
        ' handler's reload finish.
        Process.Start(New ProcessStartInfo("xdotool", "key Return") With {.UseShellExecute = False}).WaitForExit()
        TestDb.Pump(300)
    End Sub

    ''' <summary>
    ''' Changes the database port that DbConLoad2 reads (in the configuration Mono keeps loaded,
    ''' since its RefreshSection reloads nothing).
    ''' </summary>
    Private Shared Sub SetPort(port As String)
        ' Reaches ConfigurationManager's private configSystem field and its private cfg
        ' Configuration, the object AppSettings reads from, and edits DbPort in memory only;
        ' nothing is written to the configuration file.
        Dim system = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim cfg = DirectCast(system.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(system), Configuration)
        cfg.AppSettings.Settings("DbPort").Value = port
    End Sub

    <Fact>
    Public Sub StartWaitsForTheDatabaseThenShowsItsTitle()
        ' The database is down for this copy: its configured port answers nothing.
        Dim port = ConfigurationManager.AppSettings("DbPort")
        ' Port 1 makes every connection attempt fail; closing myCon forces Load to connect anew.
        SetPort("1")
        myCon.Close()
        Dim upAt As Date
        ' After 2 seconds the timer restores the real port and records when; it can only fire
        ' while f.Show is still running if Load's waiting lets messages through, which the asserts
        ' below check.
        Dim dbUp As New Timer With {.Interval = 2000}
        AddHandler dbUp.Tick, Sub()
                                  dbUp.Stop()
                                  SetPort(port)
                                  upAt = Date.Now
                              End Sub
        dbUp.Start()
        Dim f As New frmMessenger
        Try
            Dim started = Date.Now
            f.Show()
            ' Load returned only after the database came back and the 10-second retry connected.
            Assert.NotEqual(Date.MinValue, upAt)
            ' At least the 10-second retry wait, with half a second of slack for timer precision.
            Assert.True((Date.Now - started).TotalSeconds >= 9.5)
            Assert.Equal(ConnectionState.Open, myCon.State)
            ' The title holds the computer name, COMIP and department code 01 with its name.
            Assert.Equal("CLICKTALK  【 컴퓨터이름-" & Local & "(" & COMIP & ") 】 부서 - 01 원무과", f.Text)
            ' Three rows: the other computers, without this one.
            Assert.Equal(3, f.SprComList.Sheets(0).RowCount)
        Finally
            SetPort(port)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ComputerListsShowTheOthersByNameAndByDepartment()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' Every other computer with its department text (sub-unit for department 06).
            Assert.Equal({"COM-B", "COM-C", "COM-D"}, Enumerable.Range(0, 3).Select(Function(r) CStr(Cell(f.SprComList, r, 2))).ToArray())
            ' COM-C's department 06 text also shows a name taken from its second code 01.
            Assert.Equal({"원무과", "진료과 ( 김민수) ", "간호부"}, Enumerable.Range(0, 3).Select(Function(r) CStr(Cell(f.SprComList, r, 4))).ToArray())

            ' By department: header 01, COM-B, header 02, COM-D, header 06, COM-C; departments start collapsed.
            Dim buseo = f.SprComBuseo.Sheets(0)
            ' Even rows are department headers, read from column 7; odd rows are computers, read
            ' from column 3; each department here has one computer.
            Assert.Equal({"01", "COM-B", "02", "COM-D", "06", "COM-C"}, Enumerable.Range(0, 6).Select(Function(r) CStr(If(r Mod 2 = 0, buseo.Cells(r, 7).Value, buseo.Cells(r, 3).Value))).ToArray())
            ' The header's check box caption is the department code and name.
            Assert.Equal("01 원무과", DirectCast(buseo.Cells(0, 2).CellType, CellType.CheckBoxCellType).Caption)
            ' COM-C's row keeps that name in column 5.
            Assert.Equal("김민수", Cell(f.SprComBuseo, 5, 5))
            ' Row 1, COM-B, is hidden while department 01 is collapsed.
            Assert.False(buseo.Rows(1).Visible)

            ' Enter in the search box filters by name.
            TypeEnter(f.TxtComSearch, "COM-C")
            ' Enter filters the list to the matching name.
            Assert.Equal(1, f.SprComList.Sheets(0).RowCount)
            Assert.Equal("COM-C", Cell(f.SprComList, 0, 2))
            ' The next search's only row, a computer with no department, shows none (not COM-C's).
            ChatExecute("INSERT INTO computer (computer_name, computer_uname, computer_bigo) VALUES ('SPARE', '', '')")
            TypeEnter(f.TxtComSearch, "SPARE")
            Assert.Equal("SPARE", Cell(f.SprComList, 0, 2))
            ' Null proves the department cell was emptied, not carried over from the previous
            ' search's row.
            Assert.Null(Cell(f.SprComList, 0, 4))

            ' The department tab has no search box.
            f.TabControl1.SelectedTabIndex = 1
            ' Switching tabs hides the search box and its image; switching back shows them again.
            TestDb.Pump(200)
            Assert.False(f.TxtComSearch.Visible)
            Assert.False(f.LblSearchimage.Visible)

            ' A department header expands and collapses its rows; its check inverts theirs.
            ChatListTests.GridClick(f.SprComBuseo, 0, 2)
            ' Clicking column 2 of the header shows department 01's rows (row 1) and leaves
            ' department 02 (row 3) collapsed.
            Assert.True(buseo.Rows(1).Visible)
            Assert.False(buseo.Rows(3).Visible)
            ' Column 1 is the header's check: it checks department 01's computers only.
            ChatListTests.GridClick(f.SprComBuseo, 0, 1)
            Assert.True(CBool(buseo.Cells(1, 1).Value))
            Assert.False(CBool(buseo.Cells(3, 1).Value))
            ChatListTests.GridClick(f.SprComBuseo, 0, 2)
            ' A second click on column 2 collapses the department again.
            Assert.False(buseo.Rows(1).Visible)

            f.TabControl1.SelectedTabIndex = 0
            TestDb.Pump(200)
            Assert.True(f.TxtComSearch.Visible)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OnlineStateFollowsTheHeartbeats()
        ' This computer and COM-C start 5 minutes stale, COM-B fresh.
        Heartbeat(Local, 5)
        Heartbeat("COM-B", 0)
        Heartbeat("COM-C", 5)
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' At start this computer writes its heartbeat, and COM-B (fresh, logged on) shows the log-on image.
            Assert.True(Fresh(Local))
            Assert.Equal("1", TestDb.Rows("SELECT computer_etc3 FROM computer WHERE computer_name = '" & Local & "'")(0)(0))
            ' Row 0 is COM-B with the log-on image, row 1 COM-C with none.
            Assert.NotNull(Cell(f.SprComList, 0, 0))
            Assert.Null(Cell(f.SprComList, 1, 0))
            ' In the department list COM-B is row 1, under header 01.
            Assert.NotNull(Cell(f.SprComBuseo, 1, 0))

            ' COM-C comes online: the one-minute timer shows it.
            Heartbeat("COM-C", 0)
            ' Shortened to 100 ms so the one-minute refresh runs within WaitFor's wait.
            f.Timer1minute.Interval = 100
            Assert.True(ChatListTests.WaitFor(Function() Cell(f.SprComList, 1, 0) IsNot Nothing))

            ' The 10-second timer keeps this computer's heartbeat fresh.
            Heartbeat(Local, 5)
            ' The same for the 10-second heartbeat timer.
            f.TimerOnline.Interval = 100
            Assert.True(ChatListTests.WaitFor(Function() Fresh(Local)))
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub RegisteringThisComputerSavesItForTheOthersLists()
        ' Starts without this computer's record, so registering creates it.
        ChatExecute("DELETE FROM computer WHERE computer_name = @p0", Local)
        Dim f = ChatListTests.OpenMessenger()
        ' COMNAME is shared state; it is changed below and put back in Finally.
        Dim savedName = COMNAME
        Try
            ' frmComputer is modal, so a timer fills it while BtnComputer's click waits: the only
            ' editable TextBox takes the user name, the two combos the department and the second
            ' code, then 저장 saves.
            Dim dialogTimer As New Timer With {.Interval = 200}
            AddHandler dialogTimer.Tick,
                Sub()
                    Dim dlg = Application.OpenForms.OfType(Of pelnodexClickDemon.frmComputer).FirstOrDefault(Function(d) d.Visible)
                    If dlg Is Nothing Then Return
                    dialogTimer.Stop()
                    dlg.Controls.OfType(Of TextBox).Single(Function(t) Not t.ReadOnly).Text = "홍길동"
                    Dim combos = dlg.Controls.OfType(Of ComboBox).ToList()
                    combos(0).SelectedItem = "02 간호부"
                    combos(1).SelectedItem = "03 보험심사"
                    dlg.Controls.OfType(Of Button).Single(Function(b) b.Text = "저장").PerformClick()
                End Sub
            dialogTimer.Start()
            f.BtnComputer.PerformClick()
            dialogTimer.Dispose()

            Dim row = TestDb.Rows("SELECT computer_uname, computer_bigo FROM computer WHERE computer_name = '" & Local & "'")(0)
            ' computer_bigo joins the codes of both combo items: 02 and 03 give 0203.
            Assert.Equal({"홍길동", "0203"}, {row(0), row(1)})
            ' The next heartbeat reads the new record and logs this computer on.
            f.TimerOnline.Interval = 100
            Assert.True(ChatListTests.WaitFor(Function() TestDb.Rows("SELECT computer_etc3 FROM computer WHERE computer_name = '" & Local & "'")(0)(0) = "1"))

            ' COM-B's list (played through the same code) shows it with its department.
            COMNAME = "COM-B"
            ' With COMNAME set to COM-B the list is built as COM-B would see it, so this computer
            ' is among the others.
            TypeEnter(f.TxtComSearch, Local)
            Assert.Equal(Local, Cell(f.SprComList, 0, 2))
            ' Department 02 shows its name.
            Assert.Equal("간호부", Cell(f.SprComList, 0, 4))
        Finally
            COMNAME = savedName
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub UserListsSearchByNameAndExpandByDepartment()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' User mode: the friends tab is there.
            f.ComLogin = False
            ' TabPage1 is put back and the selection moved away and back, so the handlers for tab
            ' 0 run and load the user list.
            f.TabControlClass1.TabPages.Insert(0, f.TabPage1)
            f.TabControlClass1.SelectedIndex = 1
            f.TabControlClass1.SelectedIndex = 0
            TestDb.Pump(200)

            TypeEnter(f.TxtUserSearch, "김")
            ' The search matches the user name; the department is shown as code, three spaces,
            ' then name.
            With f.sprUserList1.Sheets(0)
                Assert.Equal(1, .RowCount)
                Assert.Equal("kim", .Cells(0, .Columns("사용자ID").Index).Value)
                Assert.Equal("02   간호부", .Cells(0, .Columns("부서").Index).Value)
            End With

            ' A double-click on a user starts a one-to-one user chat.
            f.CurrentUserRecord.ID = "admin"
            ' The logged-on user is set to admin, another user than the row's kim, so the chat is
            ' one-to-one.
            ChatListTests.MouseAt(f.sprUserList1, ChatListTests.CellPoint(f.sprUserList1, 0, 2), 2)
            Dim chat = ChatListTests.ChatWindows().Single()
            ' ComChatGubun False marks a user chat; the lock test below opens a computer chat with
            ' True.
            Assert.False(chat.ComChatGubun)
            Assert.Equal("kim", chat.OtherUserRecord.ID)
            chat.Close()

            ' The department tab: no search box; departments 01, 02, 03, 06, 11 with their active users (jung has stopped).
            f.sTabUser2.SelectedTabIndex = 1
            TestDb.Pump(200)
            Assert.False(f.TxtUserSearch.Visible)
            Assert.False(f.LabelX4.Visible)
            Dim sheet = f.sprUserList2.ActiveSheet
            ' Header rows have empty text in column 2, user rows their ID; each department here
            ' lists one active user.
            Assert.Equal({"", "admin", "", "kim", "", "choi", "", "lee", "", "park"}, Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, 2).Text).ToArray())
            Assert.False(sheet.Rows(1).Visible)
            ' Unlike the computer list, column 1 of a header expands and collapses its department
            ' here.
            ChatListTests.GridClick(f.sprUserList2, 0, 1)
            Assert.True(sheet.Rows(1).Visible)
            Assert.False(sheet.Rows(3).Visible)
            ChatListTests.GridClick(f.sprUserList2, 0, 1)
            Assert.False(sheet.Rows(1).Visible)

            f.sTabUser2.SelectedTabIndex = 0
            TestDb.Pump(200)
            Assert.True(f.TxtUserSearch.Visible)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TrayOpenBringsBackTheHiddenWindow()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' As the hidden start ("A") leaves it, then sent to the tray.
            f.ShowInTaskbar = False
            ' All four states that the tray open must undo are set before hiding.
            f.WindowState = FormWindowState.Minimized
            f.Opacity = 0
            f.Hide()
            TestDb.Pump(200)

            f.TsmTrayOpen.PerformClick()
            TestDb.Pump(200)
            Assert.True(f.Visible)
            Assert.True(f.ShowInTaskbar)
            Assert.Equal(1.0, f.Opacity)
            Assert.Equal(FormWindowState.Normal, f.WindowState)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub LockHidesTabsAndChatsUntilTheMembersPasswordIsGiven()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' kim is the logged-on user, so only kim's password unlocks.
            f.CurrentUserRecord.ID = "kim"
            ' A computer chat window is opened to show that the lock hides other windows as well.
            Dim chat As New frmChatting With {.ComChatGubun = True}
            chat.LocalComputerRecord = New ComputerRecord With {.Name = Local}
            chat.OtherComputerRecord = New ComputerRecord With {.Name = "COM-B"}
            chat.Show()
            TestDb.Pump(200)

            f.TsmLock.PerformClick()
            TestDb.Pump(100)
            Assert.False(f.TabControlClass1.Visible)
            Assert.False(chat.Visible)

            f.TxtPassword.Text = "kim124"
            ' A wrong password gives one message, keeps the lock and empties the box.
            Assert.Equal({"비밀번호가 일치하지 않습니다. 다시 입력해주세요."}, TestDb.AnswerMessages(Sub() f.BtnUnLock.PerformClick()))
            Assert.False(f.TabControlClass1.Visible)
            Assert.Equal("", f.TxtPassword.Text)

            ' Enter in the password box unlocks as the button does, and the hidden chat comes
            ' back.
            TypeEnter(f.TxtPassword, "kim123")
            Assert.True(f.TabControlClass1.Visible)
            Assert.True(chat.Visible)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub PasswordMatchesAsSha256Md5OrPlainText()
        ' No Load is needed: the check is called directly on a new form that is never shown.
        Dim f As New frmMessenger
        Try
            ' Each of the three users' correct password is accepted, whichever stored form it has.
            Assert.True(f.Passwd_Confirm("admin", "admin123"))
            Assert.True(f.Passwd_Confirm("kim", "kim123"))
            Assert.True(f.Passwd_Confirm("lee", "lee123"))
            Assert.False(f.Passwd_Confirm("lee", "admin123"))
            ' An unknown user is refused even with an empty password.
            Assert.False(f.Passwd_Confirm("nobody", ""))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAtOnceAndReadBack()
        ' A new MySettings reads the stored values; they are kept and restored in Finally, since
        ' the test saves over them.
        Dim saved As New renmeNo.My.MySettings
        Dim keep = {saved.AlertSoundChat, saved.AlertSoundMemo, saved.AlertChat, saved.AlertMultiple}
        Dim f = ChatListTests.OpenMessenger()
        Try
            Dim s As New renmeNo.My.MySettings With {.AlertSoundChat = False, .AlertSoundMemo = False, .AlertChat = False, .AlertMultiple = False}
            ' All four alerts are stored off before the dialog opens.
            s.Save()

            f.CmsTrayIcon.Items("tsmSetting").PerformClick()
            TestDb.Pump(200)
            Dim dlg = Application.OpenForms.OfType(Of frmSetting).Single()
            Assert.False(dlg.ChkChatAlert.Checked Or dlg.ChkMemoAlert.Checked Or dlg.ChkAlertChatMsg.Checked Or dlg.ChkMultipleAlert.Checked)
            dlg.ChkChatAlert.Checked = True
            dlg.ChkAlertChatMsg.Checked = True
            ' A fresh MySettings reads the stored values while the dialog is still open, proving
            ' each check is saved at once.
            s = New renmeNo.My.MySettings
            Assert.Equal({True, False, True, False}, {s.AlertSoundChat, s.AlertSoundMemo, s.AlertChat, s.AlertMultiple})
            dlg.btnClose.PerformClick()

            f.CmsTrayIcon.Items("tsmSetting").PerformClick()
            TestDb.Pump(200)
            dlg = Application.OpenForms.OfType(Of frmSetting).Single()
            ' Reopening the dialog shows the stored values.
            Assert.Equal({True, False, True, False}, {dlg.ChkChatAlert.Checked, dlg.ChkMemoAlert.Checked, dlg.ChkAlertChatMsg.Checked, dlg.ChkMultipleAlert.Checked})
        Finally
            ChatListTests.CloseAll()
            Dim s As New renmeNo.My.MySettings With {.AlertSoundChat = keep(0), .AlertSoundMemo = keep(1), .AlertChat = keep(2), .AlertMultiple = keep(3)}
            s.Save()
        End Try
    End Sub

    <Fact>
    Public Sub WindowLayoutIsSavedAppliedAtTheNextStartAndCleared()
        Dim f = ChatListTests.OpenMessenger()
        Try
            ' 화면저장 / 화면초기화 under the exit button.
            Dim save = DirectCast(f.BtnExit.SubItems(0), DevComponents.DotNetBar.ButtonItem)
            ' The second sub-item clears the saved layout; RaiseClick below runs each item's
            ' click.
            Dim clear = DirectCast(f.BtnExit.SubItems(1), DevComponents.DotNetBar.ButtonItem)
            Dim defaultSize = f.Size
            f.Size = New Size(700, 900)
            ' Saves the changed 700 by 900 size, then the window is closed.
            save.RaiseClick()
            ChatListTests.CloseAll()

            f = ChatListTests.OpenMessenger()
            ' The next start applies the saved size.
            Assert.Equal(New Size(700, 900), f.Size)
            clear.RaiseClick()
            ' Clearing stores Nothing for SizeSetting.
            Assert.Null(New renmeNo.My.MySettings().SizeSetting)
            ChatListTests.CloseAll()

            f = ChatListTests.OpenMessenger()
            Assert.Equal(defaultSize, f.Size)
        Finally
            ChatListTests.CloseAll()
            ' Removes any saved layout so later tests start at the default size.
            Dim s As New renmeNo.My.MySettings With {.SizeSetting = Nothing}
            s.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ExitLogsOffClearsTheFocusAndClosesTheConnection()
        ' Both computers have focus '1' on chat 1 before exit; only this computer's should be
        ' reset.
        ChatExecute("INSERT INTO chatuserinfo (chu_userid, chu_chlauto, chu_gubun, chu_focus) VALUES (@p0, 1, '1', '1'), ('COM-B', 1, '1', '1')", Local)
        Dim f = ChatListTests.OpenMessenger()
        ' The tray icon goes with the window: under Mono one left to its finalizer fails or holds the process.
        Dim iconDisposed = False, iconDisposedAtClose = False
        ' Records whether the tray icon was already disposed when FormClosed ran.
        AddHandler f.NotifyIcon.Disposed, Sub() iconDisposed = True
        AddHandler f.FormClosed, Sub() iconDisposedAtClose = iconDisposed
        Try
            Assert.Equal({"클릭톡을 종료하시겠습니까?"}, TestDb.AnswerMessages(Sub() f.BtnExit.PerformClick(), DialogResult.Cancel))
            ' Cancel on the question keeps the window.
            Assert.False(f.IsDisposed)

            TestDb.AnswerMessages(Sub() f.BtnExit.PerformClick(), DialogResult.OK)
            Assert.True(f.IsDisposed)
            Assert.True(iconDisposedAtClose)
            ' Exit sets myCon to Nothing; DbConLoad2(True) reconnects so the checks below can
            ' query.
            Assert.Null(myCon)
            Assert.True(DbConLoad2(True))
            ' computer_etc3 '0' marks this computer logged off.
            Assert.Equal("0", TestDb.Rows("SELECT computer_etc3 FROM computer WHERE computer_name = '" & Local & "'")(0)(0))
            ' Ordering by the Boolean chu_userid = 'COM-B' puts this computer's row first, reset
            ' to '0', and COM-B's last, still '1'.
            Assert.Equal({"0", "1"}, TestDb.Rows("SELECT chu_focus FROM chatuserinfo ORDER BY chu_userid = 'COM-B'").Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TrayExitAndTheEndOfTheSessionCloseTheProgram()
        Dim f = ChatListTests.OpenMessenger()
        Try
            f.TsmExit.PerformClick()
            TestDb.Pump(100)
            ' The tray's exit closes the window without a question.
            Assert.True(f.IsDisposed)

            ' Fresh data, since the exit above logged this computer off.
            TestDb.Reset()
            f = ChatListTests.OpenMessenger()
            ' WM_QUERYENDSESSION, as Windows sends it at logoff or shutdown.
            Dim m = Message.Create(f.Handle, 17, IntPtr.Zero, IntPtr.Zero)
            ' WndProc is protected, so it is invoked by reflection with the message, as if the
            ' system had sent it.
            GetType(Form).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {m})
            TestDb.Pump(100)
            Assert.True(f.IsDisposed)
        Finally
            ChatListTests.CloseAll()
        End Try
    End Sub

End Class
