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

    Private Sub 종료ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmExit.Click
        Shutdown()
    End Sub

    Private Sub TxtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnUnLock_Click(BtnUnLock, Nothing)
        End If
    End Sub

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
        If userPasswordCheck("MD5", User, Passwd) Then Return True
        If userPasswordCheck("", User, Passwd) Then Return True

        Return False

    End Function

    Private Function userPasswordCheck(encType As String, User As String, Passwd As String) As Boolean

        Dim SQL As String = " SELECT user_pass FROM member "
        SQL &= " WHERE user_ID = '" & SqlText(User) & "' "
        SQL &= " AND user_pass = '" & SqlText(passwordEncryption(encType, Passwd)) & "' "
        If My_SELECT(myCon, SQL, WSREC.DBDir).Rows.Count = 0 Then Return False
        Return True

    End Function

    Private Function SqlText(Value As String) As String
        Return MySqlHelper.EscapeString(If(Value, ""))
    End Function


    Private Sub frmMessengerTest4_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        'Timer Disposed
        TimerMessenger.Dispose()
        TimerOnline.Dispose()
        Timer1minute.Dispose()

        'DB 접속 접속종료
        If myCon IsNot Nothing Then
            ChatFormFocusOff(If(ComLogin, LocalComputerRecord.Name, CurrentUserRecord.ID))
            ComLogOff()
            If myCon.Ping Then myCon.Close()
            myCon.Dispose()
        End If
        myCon = Nothing

    End Sub

    Private Sub ComLogOff() '프로그램 종료시 로그오프

        If ComLogin Then
            '로그온 사용자 로그오프
            Dim SQL As String = " UPDATE computer SET computer_etc3 = '0' WHERE computer_name = '" & SqlText(LocalComputerRecord.Name) & "' "
            My_EXECUTE(myCon, SQL, WSREC.DBDir)
        End If

    End Sub


    Private Sub SelectCellImage(Spr As FpSpread, FocusOnOff As Boolean)

        Dim Sheet_1 As SheetView = Spr.Sheets(0)
        Dim MyImageCellType As New FarPoint.Win.Spread.CellType.ImageCellType With {.Style = FarPoint.Win.RenderStyle.Normal}
        Dim imgchkbox As Image = IIf(FocusOnOff, My.Resources.ar_On_re, My.Resources.ar_Off)
        Dim objChk2 As Bitmap
        Using preBmp As New Bitmap(imgchkbox)
            objChk2 = New Bitmap(preBmp)
        End Using

        With Sheet_1
            If .Cells(.ActiveRowIndex, .Columns("표시").Index).Value Is Nothing = False Then
                .Cells(.ActiveRowIndex, .Columns("표시").Index).CellType = MyImageCellType
                .Cells(.ActiveRowIndex, .Columns("표시").Index).Value = objChk2
            End If
        End With

    End Sub

    Private Sub SprChatlist_CellClick(sender As Object, e As CellClickEventArgs) Handles SprChatlist.CellClick, SprComChatlist.CellClick '그리드 클릭 이벤트

        Dim Spr As FpSpread = sender
        If e.Row < 0 Then Return

        If e.Button = MouseButtons.Right Then
            Spr.Sheets(0).ActiveRowIndex = e.Row
            CmsChatlist.Show(Cursor.Position)
        End If

        If e.Button = MouseButtons.Left Then
            With Spr.Sheets(0)
                '알림
                If e.Column = .Columns("알림").Index Then
                    Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                    Dim AlrimYN As Boolean
                    Dim ComCheck As Boolean = If(Spr.Name = SprChatlist.Name, False, True)
                    If .Cells(e.Row, .Columns("알림").Index).Tag = True Then
                        AlrimYN = False
                    Else : AlrimYN = True
                    End If


                    ChatAlrimOnOff(UserID, .Cells(e.Row, .Columns("Auto").Index).Value, .Cells(e.Row, .Columns("Groupchat").Index).Value, AlrimYN, ComCheck)
                End If

            End With

        End If

    End Sub

    Private Sub sprUserList1_CellClick_1(sender As Object, e As CellClickEventArgs) Handles sprUserList1.CellClick
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Left Then
                SprSort(sprUserList1, e)
            End If
        End If
    End Sub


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

    Private Sub TsmAllChoice_Click(sender As Object, e As EventArgs) Handles TsmAllChoice.Click

        SpreadCheckBoxSelect(True)

    End Sub
    Private Sub TsmAllUnchioce_Click(sender As Object, e As EventArgs) Handles TsmAllUnchioce.Click

        SpreadCheckBoxSelect(False)

    End Sub

    Private Sub TsmComChat_Click(sender As Object, e As EventArgs) Handles TsmComChat.Click
        '컴퓨터 탭 '확성' 메뉴 클릭
        '채팅방 생성
        Dim Spr As FpSpread = If(TabControl1.SelectedTabIndex = 0, SprComList, SprComBuseo)
        With Spr.Sheets(0)
            Dim CheckedCount As Integer
            Dim frmchat As New frmChatting
            Dim InviteID() As String = New String(0) {}

            Dim Lst As Integer = If(Spr.Name = SprComList.Name, 2, 3)
            For I = 0 To .RowCount - 1
                If .Cells(I, 1).Value = True And .Cells(I, Lst).Value <> "" Then
                    CheckedCount += 1
                    ReDim Preserve InviteID(CheckedCount - 1)
                    InviteID(CheckedCount - 1) = .Cells(I, Lst).Value
                End If

            Next

            If CheckedCount = 0 Then
                If Spr.Name = SprComBuseo.Name AndAlso .Cells(.ActiveRowIndex, .Columns("부서").Index).Value IsNot Nothing Then
                    Msg("초대한 상대가 없습니다.", MessageBoxButtons.OK, 1, "")
                    Return
                Else
                    CheckedCount += 1
                    InviteID(0) = .Cells(.ActiveRowIndex, Lst).Value
                End If
            End If

            Dim tmpID As ComputerRecord : Dim Auto As Integer
            If CheckedCount = 1 Then
                With frmchat
                    tmpID = New ComputerRecord
                    .GroupChatting = False
                    tmpID.Name = InviteID(0)
                    If ChatExistchk(LocalComputerRecord.Name, tmpID.Name, Auto, True) Then .ChlAuto = Auto

                    If Not (FormFind(frmchat.ChlAuto & "&" & False, "frmChatting", True)) Then
                        .ActiveControl = .TxtChat
                        .GroupChatting = False
                        .ComChatGubun = True
                        .LocalComputerRecord = LocalComputerRecord
                        .OtherComputerRecord = tmpID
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
                        .InviteName = InviteID
                        .LocalComputerRecord = LocalComputerRecord
                        .Show()
                    End With
                End If
            End If
        End With
    End Sub



    Private Sub SpreadCheckBoxSelect(CheckValue As Boolean)
        Dim Spr As FpSpread = If(TabControl1.SelectedTabIndex = 0, SprComList, SprComBuseo)

        With Spr.Sheets(0)
            For I = 0 To .RowCount - 1
                .Cells(I, 1).Value = CheckValue
            Next
        End With

    End Sub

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

    Private Sub 채팅방열기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmOpenChat.Click

        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            Select Case Spr.Name
                Case SprChatlist.Name
                    Dim OtherUser As New userRecord
                    With Spr.Sheets(0)
                        If .Cells(.ActiveRowIndex, .Columns("채팅방이름").Index).Value = "" Then Return

                        If .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value = False Then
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

            End With
        End If

    End Sub

    Private Sub 읽음처리ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TsmChatRead.Click

        Dim Spr As FpSpread = Nothing
        SelectedSpreadChk(Spr)

        If Not Spr.Name = "" Then
            With Spr.Sheets(0)
                If .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value = "0" Or .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value Is Nothing Then Return

                Dim Auto As Integer = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
                Dim GroupGubun As Boolean = .Cells(.ActiveRowIndex, .Columns("Groupchat").Index).Value
                Dim UserID As String = If(Spr.Name = SprChatlist.Name, CurrentUserRecord.ID, LocalComputerRecord.Name)
                Dim Gubun As String = If(Spr.Name = SprComChatlist.Name, "1", "0")
                Dim Gruop As String = If(GroupGubun, "1", "0")

                Dim SQL As String = " UPDATE chatuserinfo SET chu_unread = '0' WHERE chu_userid = '" & SqlText(UserID) & "' AND chu_chlauto = " & Auto & " "
                SQL &= vbLf & " AND chu_gubun = '" & Gubun & "' AND chu_groupgubun = '" & Gruop & "' AND chu_dc = '0'; "
                SQL &= vbLf & " UPDATE chatread SET chr_userread = '1' WHERE chr_userid = '" & SqlText(UserID) & "' AND chr_chlauto = " & Auto & " "
                SQL &= vbLf & " AND chr_gubun = '" & Gubun & "' AND chr_groupgubun = '" & Gruop & "' AND chr_dc = '0' "

                My_EXECUTE(myCon, SQL, WSREC.DBDir)

                AllUserReadCheck(Auto, GroupGubun, If(Spr.Name = SprComChatlist.Name, True, False))

                .Cells(.ActiveRowIndex, .Columns("Unread").Index).CellType = Nothing
                .Cells(.ActiveRowIndex, .Columns("Unread").Index).Value = ""
            End With

        End If

    End Sub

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

                Dim param As String = Auto & "&" & GroupGubun
                Dim Frmname As String = "frmChatting"

                For Each fm As Form In Application.OpenForms
                    If fm.Name = Frmname And fm.Tag = param Then
                        fm.Close()
                        Exit For
                    End If
                Next
            End With

        End If

    End Sub

    Private Sub TxtUserSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUserSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            UserlistLoad(TxtUserSearch.Text)
        ElseIf e.KeyCode = Keys.Escape Then
            TxtUserSearch.Text = ""
        End If
    End Sub

    Private Sub TxtComSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtComSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComputerListLoad(False)
        ElseIf e.KeyCode = Keys.Escape Then
            TxtComSearch.Text = ""
        End If

    End Sub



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

End Class
