Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.modFileTransfer
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup.clsVarSetup
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modUser

Partial Public Class frmMessenger
    Inherits OfficeForm

    ''' <summary>
    ''' The exit menu item hands over to Shutdown.
    ''' </summary>
    Private Sub 종료ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmExit.Click
        Shutdown()
    End Sub

    ''' <summary>
    ''' Enter in the password box runs the unlock button handler, with the button as sender.
    ''' </summary>
    Private Sub TxtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnUnLock_Click(BtnUnLock, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A correct password shows the main tabs again and calls ChatFormLock(False); a wrong one
    ''' shows a message. The box is emptied either way so the typed password does not stay on
    ''' screen.
    ''' </summary>
    Private Sub BtnUnLock_Click(sender As Object, e As EventArgs) Handles BtnUnLock.Click

        If Passwd_Confirm(CurrentUserRecord.ID, TxtPassword.Text) Then

            TabControlClass1.Visible = True
            ChatFormLock(False)

        Else
            Msg("비밀번호가 일치하지 않습니다. 다시 입력해주세요.", MessageBoxButtons.OK, 1, "")
        End If
        TxtPassword.Text = ""

    End Sub

    '비밀번호 확인
    Friend Function Passwd_Confirm(User As String, Passwd As String) As Boolean

        '사용자 비밀번호 확인
        If userPasswordCheck("SHA256", User, Passwd) Then Return True
        ' Each stored password format is tried in turn: SHA256 first, then MD5, then
        ' passwordEncryption with an empty type name; the first match returns True and the rest
        ' are not queried.
        If userPasswordCheck("MD5", User, Passwd) Then Return True
        If userPasswordCheck("", User, Passwd) Then Return True

        Return False

    End Function

    ''' <summary>
    ''' True when a member row has this user ID and a user_pass equal to the password encoded by
    ''' encType; both values go through SqlText before being quoted.
    ''' </summary>
    Private Function userPasswordCheck(encType As String, User As String, Passwd As String) As Boolean

        Dim SQL As String = " SELECT user_pass FROM member "
        SQL &= " WHERE user_ID = '" & SqlText(User) & "' "
        SQL &= " AND user_pass = '" & SqlText(passwordEncryption(encType, Passwd)) & "' "
        If My_SELECT(myCon, SQL, WSREC.DBDir).Rows.Count = 0 Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Nothing becomes an empty string before MySqlHelper.EscapeString escapes quotes and
    ''' backslashes for use inside a MySQL string literal.
    ''' </summary>
    Private Function SqlText(Value As String) As String
        Return MySqlHelper.EscapeString(If(Value, ""))
    End Function


    ''' <summary>
    ''' Timers are disposed first so no tick runs during shutdown. While the connection still
    ''' exists, chat focus is turned off for the logged-in identity (computer name for a computer
    ''' login, user ID otherwise) and the computer is logged off; only then is the connection closed
    ''' and disposed.
    ''' </summary>
    Private Sub frmMessenger_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        'Timer Disposed
        TimerMessenger.Dispose()
        TimerOnline.Dispose()
        Timer1minute.Dispose()
        ' Mono: a tray icon left to its finalizer fails or holds the process after exit.
        NotifyIcon.Dispose()

        'DB 접속 접속종료
        If myCon IsNot Nothing Then
            ChatFormFocusOff(If(ComLogin, LocalComputerRecord.Name, CurrentUserRecord.ID))
            ComLogOff()
            ' Close is attempted only when Ping reports the server reachable; Dispose runs in
            ' either case.
            If myCon.Ping Then myCon.Close()
            myCon.Dispose()
        End If
        myCon = Nothing

    End Sub

    ''' <summary>
    ''' Only a computer login is recorded in the computer table, so only then is computer_etc3 reset
    ''' to '0'.
    ''' </summary>
    Private Sub ComLogOff() '프로그램 종료시 로그오프

        If ComLogin Then
            '로그온 사용자 로그오프
            Dim SQL As String = " UPDATE computer SET computer_etc3 = '0' WHERE computer_name = '" & SqlText(LocalComputerRecord.Name) & "' "
            My_EXECUTE(myCon, SQL, WSREC.DBDir)
        End If

    End Sub


    ''' <summary>
    ''' Puts the on or off arrow image into the "표시" cell of the active row, but only when that cell
    ''' already holds a value. The image is copied twice through Bitmap so the cell gets its own
    ''' bitmap, independent of preBmp, which is disposed at the end of the Using block.
    ''' </summary>
    Private Sub SelectCellImage(Spr As FpSpread, FocusOnOff As Boolean)

        Dim sheet As SheetView = Spr.Sheets(0)
        Dim MyImageCellType As New FarPoint.Win.Spread.CellType.ImageCellType With {.Style = FarPoint.Win.RenderStyle.Normal}
        Dim arrowImage As Image = IIf(FocusOnOff, My.Resources.ar_On_re, My.Resources.ar_Off)
        Dim arrowBitmap As Bitmap
        Using preBmp As New Bitmap(arrowImage)
            arrowBitmap = New Bitmap(preBmp)
        End Using

        With sheet
            If .Cells(.ActiveRowIndex, .Columns("표시").Index).Value Is Nothing = False Then
                .Cells(.ActiveRowIndex, .Columns("표시").Index).CellType = MyImageCellType
                .Cells(.ActiveRowIndex, .Columns("표시").Index).Value = arrowBitmap
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shared by the user and computer room lists. Right click selects the row and opens the room
    ''' menu; left click on the "알림" column flips that room's alert setting and reloads the lists so
    ''' the icon follows the database.
    ''' </summary>
    Private Sub SprChatlist_CellClick(sender As Object, e As CellClickEventArgs) Handles SprChatlist.CellClick, SprComChatlist.CellClick '그리드 클릭 이벤트

        Dim Spr As FpSpread = sender
        ' Header rows arrive with a negative Row and are ignored.
        If e.Row < 0 Then Return

        If e.Button = MouseButtons.Right Then
            Spr.Sheets(0).ActiveRowIndex = e.Row
            CmsChatlist.Show(Cursor.Position)
        End If

        If e.Button = MouseButtons.Left Then
            With Spr.Sheets(0)
                '알림
                If e.Column = .Columns("알림").Index Then
                    ' The user room list belongs to the logged-in user and the computer room list
                    ' to this computer, so the owner id and ComCheck follow the grid that raised
                    ' the event.
                    Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                    Dim AlrimYN As Boolean
                    Dim ComCheck As Boolean = If(Spr.Name = SprChatlist.Name, False, True)
                    ' ChatListLoad stores True in this Tag when alerts are on, so True here turns
                    ' them off.
                    If .Cells(e.Row, .Columns("알림").Index).Tag = True Then
                        AlrimYN = False
                    Else : AlrimYN = True
                    End If


                    ChatAlrimOnOff(UserID, .Cells(e.Row, .Columns("Auto").Index).Value, .Cells(e.Row, .Columns("Groupchat").Index).Value, AlrimYN, ComCheck)
                    ChatHistoryLoad()
                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' Left click on a header sorts the user list through SprSort.
    ''' </summary>
    Private Sub sprUserList1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprUserList1.CellClick
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Left Then
                SprSort(sprUserList1, e)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Header clicks on SprComList sort columns 2 to 4, while column 1 inverts every row's check
    ''' box rather than setting them all. On SprComBuseo, column 1 inverts only rows whose column 2
    ''' text is empty. Right click on a cell selects the row and opens the computer menu.
    ''' </summary>
    Private Sub SprComList_CellClick(sender As Object, e As CellClickEventArgs) Handles SprComList.CellClick, SprComBuseo.CellClick
        Dim Spr As FpSpread = sender
        If e.ColumnHeader Then
            '그리드 클릭시 정렬
            If Spr.Name = SprComList.Name Then
                If e.Button = MouseButtons.Left And (e.Column = 2 Or e.Column = 3 Or e.Column = 4) Then
                    SpreadSort(SprComList, e)
                    Return
                ElseIf e.Button = MouseButtons.Left And e.Column = 1 Then 'Check box 전체선택
                    With SprComList.Sheets(0)
                        For I = 0 To .RowCount - 1
                            If .Cells(I, 1).Value = True Then
                                .Cells(I, 1).Value = False
                            Else
                                .Cells(I, 1).Value = True
                            End If
                        Next
                    End With

                End If
            ElseIf Spr.Name = SprComBuseo.Name Then
                If e.Button = MouseButtons.Left And e.Column = 1 Then 'Check box 전체선택
                    With SprComBuseo.Sheets(0)
                        For I = 0 To .RowCount - 1
                            If .Cells(I, 2).Text = "" Then
                                If .Cells(I, 1).Value = True Then
                                    .Cells(I, 1).Value = False
                                Else
                                    .Cells(I, 1).Value = True
                                End If
                            End If
                        Next
                    End With

                End If
            End If
        Else
            If e.Button = MouseButtons.Right Then
                Spr.Sheets(0).ActiveRowIndex = e.Row
                CmsComlist.Show(Cursor.Position)
            End If

        End If

    End Sub

    ''' <summary>
    ''' "Select all" sets column 1 of every row in the computer grid of the current inner tab; the
    ''' handler below clears it the same way.
    ''' </summary>
    Private Sub TsmAllChoice_Click(sender As Object, e As EventArgs) Handles TsmAllChoice.Click

        SpreadCheckBoxSelect(True)

    End Sub
    Private Sub TsmAllUnchioce_Click(sender As Object, e As EventArgs) Handles TsmAllUnchioce.Click

        SpreadCheckBoxSelect(False)

    End Sub

    ''' <summary>
    ''' Opens a computer chat with the checked computers. With no checks the active row is used,
    ''' except on SprComBuseo when its "부서" cell has a value, which stops with a message. One
    ''' invitee gives a one-to-one window reusing an existing room; two or more give a new group
    ''' window carrying the invite list.
    ''' </summary>
    Private Sub TsmComChat_Click(sender As Object, e As EventArgs) Handles TsmComChat.Click
        '컴퓨터 탭 '확성' 메뉴 클릭
        '채팅방 생성
        Dim Spr As FpSpread = If(TabControl1.SelectedTabIndex = 0, SprComList, SprComBuseo)
        With Spr.Sheets(0)
            Dim CheckedCount As Integer
            Dim frmchat As New frmChatting
            ' Sized for one entry so the fallback below can write index 0 without a ReDim.
            Dim InviteID() As String = New String(0) {}

            ' Computer names sit in column 2 on SprComList and column 3 on SprComBuseo.
            Dim nameCol As Integer = If(Spr.Name = SprComList.Name, 2, 3)
            For I = 0 To .RowCount - 1
                ' Checked rows with an empty name are skipped.
                If .Cells(I, 1).Value = True And .Cells(I, nameCol).Value <> "" Then
                    CheckedCount += 1
                    ReDim Preserve InviteID(CheckedCount - 1)
                    InviteID(CheckedCount - 1) = .Cells(I, nameCol).Value
                End If

            Next

            If CheckedCount = 0 Then
                If Spr.Name = SprComBuseo.Name AndAlso .Cells(.ActiveRowIndex, .Columns("부서").Index).Value IsNot Nothing Then
                    Msg("초대한 상대가 없습니다.", MessageBoxButtons.OK, 1, "")
                    Return
                Else
                    CheckedCount += 1
                    InviteID(0) = .Cells(.ActiveRowIndex, nameCol).Value
                End If
            End If

            Dim OtherCom As ComputerRecord : Dim Auto As Integer
            If CheckedCount = 1 Then
                With frmchat
                    OtherCom = New ComputerRecord
                    .GroupChatting = False
                    OtherCom.Name = InviteID(0)
                    ' ChatExistchk writes the found room number into Auto; ChlAuto is set only
                    ' when a room exists.
                    If ChatExistchk(LocalComputerRecord.Name, OtherCom.Name, Auto, True) Then .ChlAuto = Auto

                    ' FormFind looks for an open frmChatting under the key "room&False"; a new
                    ' window is shown only when none is found.
                    If Not (FormFind(frmchat.ChlAuto & "&" & False, "frmChatting", True)) Then
                        .ActiveControl = .TxtChat
                        .GroupChatting = False
                        .ComChatGubun = True
                        .LocalComputerRecord = LocalComputerRecord
                        .OtherComputerRecord = OtherCom
                        .Show()
                    End If

                End With
            ElseIf CheckedCount > 1 Then
                If Not (FormFind(frmchat.ChlAuto & "&" & True, "frmChatting", True)) Then
                    With frmchat
                        .ActiveControl = .TxtChat
                        .GroupChatting = True
                        .GroupInviteChat = True
                        .ComChatGubun = True
                        .InviteID = InviteID
                        ' The computer names double as display names.
                        .InviteName = InviteID
                        .LocalComputerRecord = LocalComputerRecord
                        .Show()
                    End With
                End If
            End If
        End With
        ' The room lists are reloaded whether or not a window was opened.
        ChatHistoryLoad()
    End Sub



    ''' <summary>
    ''' Targets SprComList on inner tab 0 and SprComBuseo otherwise.
    ''' </summary>
    Private Sub SpreadCheckBoxSelect(CheckValue As Boolean)
        Dim Spr As FpSpread = If(TabControl1.SelectedTabIndex = 0, SprComList, SprComBuseo)

        With Spr.Sheets(0)
            For I = 0 To .RowCount - 1
                .Cells(I, 1).Value = CheckValue
            Next
        End With

    End Sub

    ''' <summary>
    ''' Maps the main tab to its room grid. With a user login tab 1 is the user room list and tab 3
    ''' the computer room list; with a computer login tab 1 is the computer room list. Any other tab
    ''' leaves Spr as the caller passed it.
    ''' </summary>
    Private Sub SelectedSpreadChk(ByRef Spr As FpSpread)
        '컨텍스 메뉴 선택한 그리드 확인

        If Not ComLogin Then
            Select Case TabControlClass1.SelectedIndex
                Case 1
                    Spr = SprChatlist
                Case 3
                    Spr = SprComChatlist
            End Select
        Else '사용자 로그온
            Select Case TabControlClass1.SelectedIndex
                Case 1
                    Spr = SprComChatlist
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Opens the room of the active row. User one-to-one rooms go through UserChattingLoad; group
    ''' rooms open a frmChatting with room number, group flag and label unless one with the same
    ''' "room&amp;group" key is already open. Computer rooms follow the same split.
    ''' </summary>
    Private Sub 채팅방열기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmOpenChat.Click

        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            Select Case Spr.Name
                Case SprChatlist.Name
                    Dim OtherUser As New userRecord
                    With Spr.Sheets(0)
                        ' Rows without a room name are ignored.
                        If .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value = "" Then Return

                        If .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value = False Then
                            ' ChatListLoad puts the other party's ID in this Tag and the display
                            ' name in the value.
                            OtherUser.ID = .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Tag
                            OtherUser.Name = .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value

                            UserChattingLoad(False, CurrentUserRecord, OtherUser)

                        Else
                            Dim frmchat As New frmChatting
                            frmchat.ChlAuto = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
                            frmchat.GroupChatting = .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value
                            frmchat.LocalUserRecord = CurrentUserRecord
                            frmchat.lblUsernames = .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value
                            frmchat.ComChatGubun = False

                            If Not FormFind(frmchat.ChlAuto & "&" & frmchat.GroupChatting, "frmChatting", True) Then
                                frmchat.ActiveControl = frmchat.TxtChat
                                frmchat.Show()
                            End If

                        End If
                    End With
                Case SprComChatlist.Name
                    Dim OtherCom As New ComputerRecord
                    With Spr.Sheets(0)


                        If .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value = False Then
                            ' For computer rooms ChatListLoad shows the other computer's ID itself
                            ' as the room name, so the value serves as the computer name.
                            OtherCom.Name = .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value

                            ComChattingLoad(False, LocalComputerRecord, OtherCom)
                        Else '그룹채팅
                            Dim frmchat As New frmChatting
                            frmchat.ChlAuto = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
                            frmchat.GroupChatting = .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value
                            frmchat.LocalComputerRecord = LocalComputerRecord
                            frmchat.lblUsernames = .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value
                            frmchat.ComChatGubun = True

                            If Not FormFind(frmchat.ChlAuto & "&" & frmchat.GroupChatting, "frmChatting", True) Then
                                frmchat.ActiveControl = frmchat.TxtChat
                                frmchat.Show()
                            End If

                        End If
                    End With
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Same toggle as a left click on the "알림" column, applied to the active row from the context
    ''' menu.
    ''' </summary>
    Private Sub 알림켜기끄기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmChatAlrim.Click
        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            With Spr.Sheets(0)
                Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                Dim AlrimYN As Boolean
                Dim ComCheck As Boolean = If(Spr.Name = SprChatlist.Name, False, True)
                If .Cells(.ActiveRowIndex, .Columns("알림").Index).Tag = True Then
                    AlrimYN = False
                Else : AlrimYN = True
                End If

                ChatAlrimOnOff(UserID, .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value, .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value, AlrimYN, ComCheck)
                ChatHistoryLoad()

            End With
        End If

    End Sub

    ''' <summary>
    ''' Marks every message of the active room as read for the grid's owner: the unread count goes
    ''' to 0 and all that user's chatread rows in the room get chr_userread '1'. AllUserReadCheck
    ''' then runs for the room, and the badge cell is cleared locally without a reload.
    ''' </summary>
    Private Sub 읽음처리ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmChatRead.Click

        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            With Spr.Sheets(0)
                ' A row with no room number, or "0", is ignored.
                If .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value = "0" Or .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value Is Nothing Then Return

                Dim Auto As Integer = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
                Dim GroupGubun As Boolean = .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value
                Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                ' Kind "1" stands for computer rooms and "0" for user rooms, the same coding the
                ' chat window uses for chu_gubun and chr_gubun.
                Dim Gubun As String = If(Spr.Name = SprComChatlist.Name, "1", "0")
                Dim GroupCode As String = If(GroupGubun, "1", "0")

                Dim SQL As String = " UPDATE chatuserinfo SET chu_unread = '0' WHERE chu_userid = '" & SqlText(UserID) & "' AND chu_chlauto = " & Auto & " "
                SQL &= vbLf & " AND chu_gubun = '" & Gubun & "' AND chu_groupgubun = '" & GroupCode & "' AND chu_dc = '0'; "
                SQL &= vbLf & " UPDATE chatread SET chr_userread = '1' WHERE chr_userid = '" & SqlText(UserID) & "' AND chr_chlauto = " & Auto & " "
                SQL &= vbLf & " AND chr_gubun = '" & Gubun & "' AND chr_groupgubun = '" & GroupCode & "' AND chr_dc = '0' "

                My_EXECUTE(myCon, SQL, WSREC.DBDir)

                AllUserReadCheck(Auto, GroupGubun, If(Spr.Name = SprComChatlist.Name, True, False))

                .Cells(.ActiveRowIndex, .Columns("Unread").Index).CellType = Nothing
                .Cells(.ActiveRowIndex, .Columns("Unread").Index).Value = ""
            End With

        End If

    End Sub

    ''' <summary>
    ''' Leaves the active room after confirmation, closes its chat window if one is open and reloads
    ''' the lists.
    ''' </summary>
    Private Sub 채팅방나가기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmChatExit.Click
        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            With Spr.Sheets(0)
                If Msg("채팅방에서 나가시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.Cancel Then Return
                If .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value = "0" Or .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value Is Nothing Then Return

                Dim Auto As Integer = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
                Dim GroupGubun As Boolean = .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value
                Dim ComchatYn As Boolean = If(Spr.Name = SprComChatlist.Name, True, False)

                Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                Dim UserName As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.Name, LocalComputerRecord.Name)

                ChattingExit(Auto, GroupGubun, ComchatYn, UserID, UserName)

                ' Chat windows carry "room&group" in Tag, e.g. 12&True; only the first open
                ' frmChatting with this Tag is closed.
                Dim param As String = Auto & "&" & GroupGubun
                Dim Frmname As String = "frmChatting"

                For Each fm As Form In Application.OpenForms
                    If fm.Name = Frmname And fm.Tag = param Then
                        fm.Close()
                        Exit For
                    End If
                Next
                ChatHistoryLoad()
            End With

        End If

    End Sub

    ''' <summary>
    ''' Enter runs the user search with the typed text; Escape only empties the box, without
    ''' reloading the list.
    ''' </summary>
    Private Sub TxtUserSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUserSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            UserlistLoad(TxtUserSearch.Text)
        ElseIf e.KeyCode = Keys.Escape Then
            TxtUserSearch.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter reloads the computer list through ComputerListLoad(False); Escape only empties the
    ''' box.
    ''' </summary>
    Private Sub TxtComSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtComSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComputerListLoad(False)
        ElseIf e.KeyCode = Keys.Escape Then
            TxtComSearch.Text = ""
        End If

    End Sub



    ''' <summary>
    ''' Every tab icon is reset to its plain image, then the selected tab gets the image one index
    ''' higher, e.g. 8 becomes 9 for the computer list. The tab order depends on the login: a user
    ''' login has the friend and room lists in front, so the same tab sits two places later than
    ''' with a computer login.
    ''' </summary>
    Private Sub TabControlClass1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlClass1.SelectedIndexChanged
        '탭 아이콘 변환

        TabPage3.ImageIndex = 0
        TabPage4.ImageIndex = 2
        TabPage5.ImageIndex = 8
        TabPage6.ImageIndex = 10

        If Not ComLogin Then
            Select Case TabControlClass1.SelectedIndex
                Case 0 '친구 리스트
                Case 1 '채팅방 리스트
                Case 2 '컴퓨터 리스트
                    TabPage5.ImageIndex = 9
                Case 3 '컴투컴 리스트
                    TabPage6.ImageIndex = 11
                Case 4 '주소록
                    TabPage3.ImageIndex = 1
                Case 5 '설정
                    TabPage4.ImageIndex = 3
            End Select
        Else

            Select Case TabControlClass1.SelectedIndex
                Case 0 '컴퓨터 리스트
                    TabPage5.ImageIndex = 9
                Case 1 '컴투컴 리스트
                    TabPage6.ImageIndex = 11
                Case 2 '주소록
                    TabPage3.ImageIndex = 1
                Case 3 '설정
                    TabPage4.ImageIndex = 3
            End Select
        End If


    End Sub

    '채팅방 목록: 이 컴퓨터의 채팅방, 사용자 로그인이면 사용자의 채팅방도
    Private Sub ChatHistoryLoad()
        ' The computer's own rooms are always listed; the user's rooms only when a user, not a
        ' computer, is logged in.
        ChatListLoad(SprComChatlist, LocalComputerRecord.Name, True)
        If Not ComLogin Then ChatListLoad(SprChatlist, CurrentUserRecord.ID, False)
    End Sub

    ''' <summary>
    ''' Fills a room grid with one row per non-deleted membership of UserID in rooms of the given
    ''' kind, newest room activity first. RowCount is set to the result size, so rows left from a
    ''' longer earlier list disappear.
    ''' </summary>
    Private Sub ChatListLoad(Spr As FpSpread, UserID As String, ComChatGubun As Boolean)

        Dim SQL As String = " SELECT chu_chlauto, chu_groupgubun, chu_bangname, chu_unread, chu_alrim, chl_name, chl_createid, chl_otherid, "
        ' The two subqueries fetch the content and ch_updatedate of the room's newest non-deleted
        ' message; a room without messages gets NULL, shown as empty text.
        SQL &= vbLf & " (SELECT ch_content FROM chatmessage WHERE ch_chlauto = chu_chlauto AND ch_gubun = chu_gubun AND ch_groupgubun = chu_groupgubun AND ch_dc = '0' ORDER BY ch_auto DESC LIMIT 1) lastchat, "
        SQL &= vbLf & " (SELECT ch_updatedate FROM chatmessage WHERE ch_chlauto = chu_chlauto AND ch_gubun = chu_gubun AND ch_groupgubun = chu_groupgubun AND ch_dc = '0' ORDER BY ch_auto DESC LIMIT 1) lastdate "
        SQL &= vbLf & " FROM chatuserinfo INNER JOIN chatlist ON chl_auto = chu_chlauto AND chl_gubun = chu_gubun AND chl_groupgubun = chu_groupgubun AND chl_dc = '0' "
        SQL &= vbLf & " WHERE chu_userid = @p0 AND chu_gubun = @p1 AND chu_dc = '0' ORDER BY chl_updatedate DESC, chl_auto DESC "
        ' Appending "" turns a Nothing UserID into an empty string before it is bound to @p0.
        Dim dt As DataTable = ChatSelect(SQL, UserID & "", If(ComChatGubun, "1", "0"))

        Spr.SuspendLayout()
        With Spr.Sheets(0)
            .RowCount = dt.Rows.Count
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(i)
                Dim GroupChat As Boolean = row("chu_groupgubun") = "1"
                ' Val on the text form makes a NULL or empty count 0.
                Dim Unread As Integer = Val(row("chu_unread") & "")

                If GroupChat Then '단체방: 내가 바꾼 이름, 없으면 방 이름
                    ' A name the member set in chu_bangname wins over the room's chl_name when it
                    ' is not blank.
                    .Cells(i, .Columns("채팅방이름").Index).Value = If(Trim(row("chu_bangname") & "") <> "", Trim(row("chu_bangname") & ""), Trim(row("chl_name") & ""))
                    .Cells(i, .Columns("채팅방이름").Index).Tag = Nothing
                Else '1:1: 상대방 (사용자 채팅은 Tag에 상대 ID)
                    ' The other party is whichever of creator and other id is not UserID; e.g.
                    ' creator "A", other "B" and UserID "B" gives "A".
                    Dim OtherID As String = If(row("chl_createid") & "" = UserID, row("chl_otherid") & "", row("chl_createid") & "")
                    ' Computer rooms show that ID as is, user rooms the name returned by
                    ' userNameSeek.
                    .Cells(i, .Columns("채팅방이름").Index).Value = If(ComChatGubun, OtherID, userNameSeek(OtherID))
                    .Cells(i, .Columns("채팅방이름").Index).Tag = OtherID
                End If
                ' Only the first line of the last message is shown.
                .Cells(i, .Columns("채팅내용").Index).Value = Split(Trim(row("lastchat") & ""), vbLf)(0)
                .Cells(i, .Columns("입력시간").Index).Value = row("lastdate") & ""

                ' A positive unread count gets a badge background; zero or an unreadable value
                ' clears the cell type and text.
                If Unread > 0 Then
                    .Cells(i, .Columns("Unread").Index).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType With {
                        .BackgroundImage = New FarPoint.Win.Picture(My.Resources.chatnum_bg, FarPoint.Win.RenderStyle.Normal, Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)}
                    .Cells(i, .Columns("Unread").Index).Value = Unread
                Else
                    .Cells(i, .Columns("Unread").Index).CellType = Nothing
                    .Cells(i, .Columns("Unread").Index).Value = ""
                End If

                .Cells(i, .Columns("Auto").Index).Value = row("chu_chlauto")
                .Cells(i, .Columns("Groupchat").Index).Value = GroupChat
                '알림: chu_alrim '0' 이 켜짐
                .Cells(i, .Columns("알림").Index).Tag = row("chu_alrim") & "" = "0"
                .Cells(i, .Columns("알림").Index).Value = If(row("chu_alrim") & "" = "0", My.Resources.AlrimOn, My.Resources.AlrimOff)

                .Rows(i).Height = 39
            Next
        End With
        Spr.ResumeLayout()
        dt.Dispose()

    End Sub

    Private Sub SprChatlist_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles SprChatlist.CellDoubleClick, SprComChatlist.CellDoubleClick
        '더블클릭한 채팅방 열기 (헤더 제외)
        If e.ColumnHeader Or e.Row < 0 Then Return
        ' The active row is set to the clicked row first, because the open handler works from the
        ' active row.
        CType(sender, FpSpread).Sheets(0).ActiveRowIndex = e.Row
        채팅방열기ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub SprComList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles SprComList.CellDoubleClick, SprComBuseo.CellDoubleClick
        '컴퓨터 1:1 채팅 (헤더, 부서 행 제외)
        Dim Spr As FpSpread = sender
        If e.ColumnHeader Or e.Row < 0 Then Return
        Dim OtherCom As New ComputerRecord
        ' The name is read from column 2 on SprComList and column 3 on SprComBuseo.
        OtherCom.Name = Spr.Sheets(0).Cells(e.Row, If(Spr.Name = SprComList.Name, 2, 3)).Value & ""
        ' Rows without a computer name open nothing.
        If OtherCom.Name = "" Then Return
        ComChattingLoad(False, LocalComputerRecord, OtherCom)
    End Sub

    Private Sub sprUserList1_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprUserList1.CellDoubleClick, sprUserList2.CellDoubleClick
        '사용자 1:1 채팅 (헤더, 부서 행 제외)
        Dim Spr As FpSpread = sender
        If e.ColumnHeader Or e.Row < 0 Then Return
        Dim OtherUser As New userRecord
        With Spr.Sheets(0)
            OtherUser.ID = Trim(.Cells(e.Row, .Columns("사용자ID").Index).Value & "")
            OtherUser.Name = Trim(.Cells(e.Row, .Columns("사용자이름").Index).Value & "")
        End With
        ' Rows without a user ID open nothing.
        If OtherUser.ID = "" Then Return
        UserChattingLoad(False, CurrentUserRecord, OtherUser)
    End Sub

    '컴퓨터 1:1 채팅창 열기: 있던 방은 다시 쓰고, 열려 있는 창은 앞으로
    Private Sub ComChattingLoad(GroupChatting As Boolean, LocalCom As ComputerRecord, OtherCom As ComputerRecord)
        ' ChlAuto is filled only when ChatExistchk finds an existing room for the pair of
        ' computers.
        Dim frmchat As New frmChatting
        Dim Auto As Integer
        If ChatExistchk(LocalCom.Name, OtherCom.Name, Auto, True) Then frmchat.ChlAuto = Auto

        ' When FormFind finds an open window with the same "room&group" key, the new form is never
        ' shown and the lists are not reloaded.
        If Not FormFind(frmchat.ChlAuto & "&" & GroupChatting, "frmChatting", True) Then
            frmchat.ActiveControl = frmchat.TxtChat
            frmchat.GroupChatting = GroupChatting
            frmchat.ComChatGubun = True
            frmchat.LocalComputerRecord = LocalCom
            frmchat.OtherComputerRecord = OtherCom
            frmchat.Show()
            ChatHistoryLoad()
        End If
    End Sub

    '사용자 1:1 채팅창 열기
    Private Sub UserChattingLoad(GroupChatting As Boolean, LocalUser As userRecord, OtherUser As userRecord)
        ' Same flow as ComChattingLoad for users, with ChatExistchk in user mode.
        Dim frmchat As New frmChatting
        Dim Auto As Integer
        If ChatExistchk(LocalUser.ID, OtherUser.ID, Auto, False) Then frmchat.ChlAuto = Auto

        If Not FormFind(frmchat.ChlAuto & "&" & GroupChatting, "frmChatting", True) Then
            frmchat.ActiveControl = frmchat.TxtChat
            frmchat.GroupChatting = GroupChatting
            frmchat.ComChatGubun = False
            frmchat.LocalUserRecord = LocalUser
            frmchat.OtherUserRecord = OtherUser
            frmchat.Show()
            ChatHistoryLoad()
        End If
    End Sub

    ''' <summary>
    ''' The invitation dialog starts as one-to-one with no existing room (ExistAuto 0), its kind
    ''' following the button pressed. The lists are reloaded after the modal dialog closes.
    ''' </summary>
    Private Sub BtnInviteChat_Click(sender As Object, e As EventArgs) Handles BtnInviteChat.Click, BtnComInviteChat.Click
        '새로운 채팅: 대화상대 초대
        Dim dlg As New frmChatInvitation
        dlg.ComChatGubun = If(sender Is BtnComInviteChat, True, False)
        dlg.GroupChatting = False
        dlg.ExistAuto = 0
        dlg.CurrentUser = CurrentUserRecord
        dlg.CurrentComputer = LocalComputerRecord
        dlg.ShowDialog()
        dlg = Nothing
        ChatHistoryLoad()
    End Sub

    '첨부파일 보관기간(chf_eymd)이 지난 파일 내용 삭제
    Private Sub ChatFileDelete(UserID As String)
        ' Only the file content is set to NULL; the chatfile row stays. chf_eymd is compared as
        ' text with today in yyyyMMdd form, which orders like dates only when chf_eymd uses the
        ' same 8-digit form.
        ChatExecute(" UPDATE chatfile SET chf_filedata = NULL WHERE chf_user = @p0 AND chf_eymd < @p1 AND chf_filedata IS NOT NULL ", UserID & "", Format(Date.Today, "yyyyMMdd"))
    End Sub

    ''' <summary>
    ''' Main poll of the messenger window. It does nothing until the form has loaded and stops when
    ''' ConnectionCheck reports no usable connection. Each pass then refreshes the room lists when
    ''' needed, shows pop-ups for rooms flagged by ChatSave, and handles memo notices.
    ''' </summary>
    Private Sub TimerMessenger_Tick(sender As Object, e As EventArgs) Handles TimerMessenger.Tick

        If _formLoadChk = False Then Exit Sub
        '끊긴 연결은 다시 연다
        If Not ConnectionCheck(TimerMessenger) Then Exit Sub

        ' The logged-in identity and its kind pick the alert flags below: computer name with kind
        ' "1" for a computer login, user ID with kind "0" otherwise.
        Dim UserID As String = If(ComLogin, LocalComputerRecord.Name, CurrentUserRecord.ID)
        Dim Gubun As String = If(ComLogin, "1", "0")

        '채팅 목록: 안읽은 수가 바뀌면, 아니어도 10번(30초)마다 새로 읽는다
        Dim dt As DataTable = ChatSelect(" SELECT IFNULL(SUM(chu_unread), 0) FROM chatuserinfo WHERE chu_dc = '0' AND ((chu_userid = @p0 AND chu_gubun = '1') OR (chu_userid = @p1 AND chu_gubun = '0')) ",
                                         LocalComputerRecord.Name & "", If(ComLogin, "", CurrentUserRecord.ID & ""))
        ' The total covers this computer's computer rooms plus, for a user login, the user's user
        ' rooms; with a computer login @p1 is an empty string.
        Dim UnreadCount As Integer = Val(dt.Rows(0)(0) & "")
        _unreadTime += 1
        ' Example: the total goes from 3 to 4, so the lists reload at once and the tick count
        ' restarts; with no change they still reload on every 10th tick.
        If UnreadCount <> _preUnreadCount Or _unreadTime >= 10 Then
            _preUnreadCount = UnreadCount
            _unreadTime = 0
            ChatHistoryLoad()
        End If

        '채팅 알림: ChatSave 가 chu_alrimform = '1' 로 표시한 방
        dt = ChatSelect(" SELECT chu_chlauto, chu_groupgubun FROM chatuserinfo WHERE chu_userid = @p0 AND chu_gubun = @p1 AND chu_alrimform = '1' AND chu_dc = '0' ORDER BY chu_chlauto ", UserID & "", Gubun)
        ' The all-alerts button's Tag, read as Boolean; when it is False flags are still cleared
        ' below but no pop-up appears.
        Dim AlrimOn As Boolean = If(ComLogin, BtnComAllAlrim.Tag, BtnAllAlrim.Tag)
        Dim MySet As New My.MySettings
        For Each row As DataRow In dt.Rows
            If AlrimOn Then
                '한 번에 하나 (여러 알림 설정이면 위로 쌓는다)
                If Not MySet.AlertMultiple AndAlso m_AlertOnLoad IsNot Nothing AndAlso Not m_AlertOnLoad.IsDisposed Then m_AlertOnLoad.Close()
                ' With AlertMultiple off any earlier alert was just closed and Shown is 0; with it
                ' on, Shown counts the visible AlertChat windows so the new one stacks above them.
                Dim Shown As Integer = If(MySet.AlertMultiple, Application.OpenForms.OfType(Of AlertChat)().Count(Function(f) f.Visible), 0)
                m_AlertOnLoad = New AlertChat(Me)
                Dim lScreen As Rectangle = Screen.GetWorkingArea(Me)
                With m_AlertOnLoad
                    ' Bottom right of the working area, raised by one alert height per shown
                    ' alert; e.g. height 100 and Shown 2 puts the top 300 above the bottom.
                    .Location = New Point(lScreen.Right - .Width, lScreen.Bottom - .Height * (Shown + 1))
                    .AutoClose = True
                    .AutoCloseTimeOut = 5
                    .AlertAnimation = DevComponents.DotNetBar.eAlertAnimation.BottomToTop
                    .AlertAnimationDuration = 300
                    ' AlertChat 과 frmChatting 이 읽는 형식: 방번호&단체여부 (예: 12&False)
                    .Tag = row("chu_chlauto") & "&" & (row("chu_groupgubun") = "1")
                    .Show(False)
                End With
            End If
            ' The flag is reset for every returned room, pop-up or not, so each flagging produces
            ' at most one alert.
            ChatExecute(" UPDATE chatuserinfo SET chu_alrimform = '0' WHERE chu_userid = @p0 AND chu_gubun = @p1 AND chu_chlauto = @p2 AND chu_groupgubun = @p3 AND chu_dc = '0' ",
                        UserID & "", Gubun, row("chu_chlauto"), row("chu_groupgubun"))
        Next
        dt.Dispose()

        '메모 알림
        Dim MemoGubun As Boolean
        Dim MemoAuto As Integer
        ' When MemoAlrimChk reports a new memo, the board of its kind is reloaded (the common
        ' board with code "0", otherwise the department code held in LblBuseoMyung.Tag) before the
        ' memo alert is shown.
        If MemoAlrimChk(LocalComputerRecord.Name, MemoGubun, MemoAuto) Then
            ' Another copy's new notice is listed on this board too.
            MemoLoad(IIf(MemoGubun, SprGongtongMemo, SprBuseoMemo), MemoGubun, IIf(MemoGubun, "0", LblBuseoMyung.Tag))
            ShowLoadMemoAlert(MemoGubun, MemoAuto)
        End If

    End Sub

End Class
