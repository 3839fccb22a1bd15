Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient

Public Module modChat

    ''' <summary>
    ''' 지점 컴퓨터 정보 (computer 테이블)
    ''' </summary>
    Public Structure ComputerRecord
        Public Name As String
        Public Bu As String
        Public Sebu1 As String
        Public Sebu2 As String
        Public Sebu3 As String
    End Structure

    ''' <summary>
    ''' 매개변수 조회: values는 차례로 @p0, @p1, ... 에 들어간다.
    ''' </summary>
    Friend Function ChatSelect(sql As String, ParamArray values() As Object) As DataTable
        Using cmd As New MySqlCommand(sql, myCon)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' 매개변수 실행: values는 차례로 @p0, @p1, ... 에 들어간다.
    ''' </summary>
    Friend Function ChatExecute(sql As String, ParamArray values() As Object) As Integer
        Using cmd As New MySqlCommand(sql, myCon)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' 열려 있는 폼 중 이름이 FormName이고 Tag가 Param인 폼을 찾는다. Activate이면 앞으로 가져온다.
    ''' </summary>
    Public Function FormFind(Param As Object, FormName As String, Activate As Boolean) As Boolean
        For Each fm As Form In Application.OpenForms
            If fm.Name = FormName And fm.Tag & "" = Param & "" Then
                If Activate Then
                    If fm.WindowState = FormWindowState.Minimized Then fm.WindowState = FormWindowState.Normal
                    fm.BringToFront()
                    fm.Activate()
                End If
                Return True
            End If
        Next
        Return False
    End Function

    ' --- 목록 / 알림 (frmMessenger) ---

    ''' <summary>
    ''' 부서 머리행(HeaderRow) 아래, 부서코드가 DeptCode인 행들을 펼치거나(Checked = True) 접는다.
    ''' ButtonClicked 에서는 체크 값이 아직 이전 값이므로, 접혀 있던(True) 부서를 누르면 펼쳐진다.
    ''' </summary>
    Public Sub subItemChecked(Spr As FarPoint.Win.Spread.FpSpread, SheetIndex As Integer, HeaderRow As Integer, DeptCode As String, Checked As Boolean)
        With Spr.Sheets(SheetIndex)
            Dim CodeCol As Integer = .Columns("부서코드").Index
            For r = HeaderRow + 1 To .RowCount - 1
                If Trim(.Cells(r, CodeCol).Text) <> DeptCode Then Exit For
                .Rows(r).Visible = Checked
            Next
        End With
    End Sub

    ''' <summary>
    ''' 잠금모드: 열려 있는 채팅창을 숨기고(Lock = True), 풀리면 다시 보인다.
    ''' </summary>
    Public Sub ChatFormLock(Lock As Boolean)
        For Each fm As Form In Application.OpenForms
            If fm.Name = "frmChatting" Then fm.Visible = Not Lock
        Next
    End Sub

    ''' <summary>
    ''' 프로그램 종료 시 UserID가 보고 있던 채팅방 표시(chu_focus)를 모두 지운다.
    ''' </summary>
    Public Sub ChatFormFocusOff(UserID As String)
        ChatExecute(" UPDATE chatuserinfo SET chu_focus = '0' WHERE chu_userid = @p0 AND chu_dc = '0' ", UserID & "")
    End Sub

    ''' <summary>
    ''' 두 사람(컴퓨터)의 열린 1:1 채팅방을 찾는다. 순서는 상관없고, LocalID가 아직 나가지 않은 방만.
    ''' 찾으면 ChlAuto에 방 번호를 넣고 True.
    ''' </summary>
    Public Function ChatExistchk(LocalID As String, OtherID As String, ByRef ChlAuto As Integer, ComChatGubun As Boolean) As Boolean
        Dim dt As DataTable = ChatSelect(" SELECT chl_auto FROM chatlist WHERE chl_gubun = @p0 AND chl_groupgubun = '0' AND chl_dc = '0' " &
                                         " AND ((chl_createid = @p1 AND chl_otherid = @p2) OR (chl_createid = @p2 AND chl_otherid = @p1)) " &
                                         " AND EXISTS (SELECT 1 FROM chatuserinfo WHERE chu_chlauto = chl_auto AND chu_userid = @p1 AND chu_gubun = chl_gubun AND chu_groupgubun = '0' AND chu_dc = '0') " &
                                         " ORDER BY chl_auto DESC LIMIT 1 ", If(ComChatGubun, "1", "0"), LocalID & "", OtherID & "")
        If dt.Rows.Count = 0 Then Return False
        ChlAuto = dt.Rows(0)("chl_auto")
        Return True
    End Function

    ''' <summary>
    ''' 전체 채팅 알림 켜기/끄기: 컴퓨터(사용자)마다 baselist(CLICKTALK) bl_etc3 에 'Y'(켜짐) / 'N'(꺼짐).
    ''' </summary>
    Public Sub ChatAllAlrimOnOff(UserID As String, AlrimOn As Boolean, ComChatGubun As Boolean)
        Dim Flag As String = If(AlrimOn, "Y", "N")
        If ChatExecute(" UPDATE baselist SET bl_etc3 = @p1 WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p0 ", UserID & "", Flag) = 0 Then
            ChatExecute(" INSERT INTO baselist ( bl_gubun, bl_code, bl_myung, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5 ) " &
                        " VALUES ( 'CLICKTALK', @p0, DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '', '', @p1, 'Y', 'Y' ) ", UserID & "", Flag)
        End If
    End Sub

    ''' <summary>
    ''' ChatAllAlrimOnOff 로 저장한 전체 채팅 알림 상태. 저장된 것이 없으면 켜짐.
    ''' </summary>
    Public Function ChatAlrimButtonRead(UserID As String, ComChatGubun As Boolean) As Boolean
        Dim dt As DataTable = ChatSelect(" SELECT bl_etc3 FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p0 ", UserID & "")
        If dt.Rows.Count = 0 Then Return True
        Return dt.Rows(0)("bl_etc3") & "" <> "N"
    End Function

    ' --- 채팅방 (frmChatting) ---

    ''' <summary>
    ''' 말풍선 옆 시각: yyyyMMddHHmm → "오전 9:05" / "오후 3:05". 12자가 아니면 "".
    ''' </summary>
    Public Function ChatDateFormat(ByVal ChatDate As String) As String
        If Len(ChatDate) <> 12 Then Return ""
        Dim hh As Integer = Val(Mid(ChatDate, 9, 2))
        Return If(hh < 12, "오전 ", "오후 ") & If(hh Mod 12 = 0, 12, hh Mod 12) & ":" & Mid(ChatDate, 11, 2)
    End Function

    ''' <summary>
    ''' 내가 정한 채팅방 이름(chu_bangname)이 있으면 RoomName에 넣는다.
    ''' </summary>
    Public Sub ChatNameFind(ByVal ChlAuto As Integer, ByVal UserID As String, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByRef RoomName As String)
        Dim dt As DataTable = ChatSelect(" SELECT chu_bangname FROM chatuserinfo WHERE chu_userid = @p0 AND chu_chlauto = @p1 AND chu_gubun = @p2 AND chu_groupgubun = @p3 AND chu_dc = '0' ",
                                         UserID & "", ChlAuto, If(ComChatGubun, "1", "0"), If(GroupChatting, "1", "0"))
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("chu_bangname") & "" <> "" AndAlso dt.Rows(0)("chu_bangname") <> RoomName Then
            RoomName = dt.Rows(0)("chu_bangname")
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' 메시지 ChAuto의 읽음행(chatread)을 방의 참여자마다 만든다. 보낸 사람과 창을 보고 있는(chu_focus='1') 참여자는 읽음.
    ''' AllRead: 모두 읽음으로 (안내문), SenderLeave: 보낸 사람 행을 나감으로 (나가기 안내문).
    ''' </summary>
    Public Sub ChatReadSave(ByVal ChlAuto As Integer, ByVal ChAuto As Integer, ByVal UserID As String, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByVal AllRead As Boolean, ByVal SenderLeave As Boolean)
        ChatExecute(" INSERT INTO chatread (chr_chauto, chr_chlauto, chr_userid, chr_gubun, chr_groupgubun, chr_userread, chr_leave, chr_indate, chr_inuser) " &
                    " SELECT @p0, chu_chlauto, chu_userid, chu_gubun, chu_groupgubun, " &
                    " CASE WHEN @p4 = '1' OR chu_userid = @p3 OR chu_focus = '1' THEN '1' ELSE '0' END, " &
                    " CASE WHEN @p5 = '1' AND chu_userid = @p3 THEN '1' ELSE '0' END, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), @p3 " &
                    " FROM chatuserinfo WHERE chu_chlauto = @p1 AND chu_gubun = @p2 AND chu_groupgubun = @p6 AND chu_dc = '0' ",
                    ChAuto, ChlAuto, If(ComChatGubun, "1", "0"), UserID & "", If(AllRead, "1", "0"), If(SenderLeave, "1", "0"), If(GroupChatting, "1", "0"))
    End Sub

    ''' <summary>
    ''' 남아 있는 참여자가 모두 읽은 메시지는 chr_allread = '1' (다음 읽음 처리에서 빠진다).
    ''' </summary>
    Public Sub AllUserReadCheck(ByVal ChlAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean)
        ChatExecute(" UPDATE chatread SET chr_allread = '1' WHERE chr_chlauto = @p0 AND chr_gubun = @p1 AND chr_groupgubun = @p2 AND chr_allread = '0' AND chr_dc = '0' " &
                    " AND chr_chauto NOT IN ( SELECT chr_chauto FROM ( SELECT chr_chauto FROM chatread WHERE chr_chlauto = @p0 AND chr_gubun = @p1 AND chr_groupgubun = @p2 " &
                    " AND chr_userread = '0' AND chr_leave = '0' AND chr_dc = '0' ) AS unread ) ",
                    ChlAuto, If(ComChatGubun, "1", "0"), If(GroupChatting, "1", "0"))
    End Sub

    ''' <summary>
    ''' 안내문(ch_etc1 '1' 초대, '2' 나감)을 방에 쓰고 번호를 돌려준다.
    ''' </summary>
    Private Function GuideMessageSave(ByVal ChlAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByVal UserID As String, ByVal UserName As String, ByVal Content As String, ByVal Etc1 As String) As Integer
        Dim sDate As String = ServerDateNow()
        ChatExecute(" INSERT INTO chatmessage (ch_chlauto, ch_gubun, ch_groupgubun, ch_id, ch_username, ch_content, ch_updatedate, ch_indate, ch_inuser, ch_etc1) " &
                    " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p6, @p3, @p7) ",
                    ChlAuto, If(ComChatGubun, "1", "0"), If(GroupChatting, "1", "0"), UserID & "", UserName & "", Content, sDate, Etc1)
        ChatExecute(" UPDATE chatlist SET chl_updatedate = @p0 WHERE chl_auto = @p1 ", sDate, ChlAuto)
        Return CInt(ChatSelect(" SELECT LAST_INSERT_ID() ").Rows(0)(0))
    End Function

    ''' <summary>
    ''' 초대된 참여자(이미 chatuserinfo에 들어 있음)의 "초대" 안내문을 쓴다.
    ''' </summary>
    Public Sub ChattingJoin(ByVal ChlAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByVal JoinID As String, ByVal JoinName As String, ByVal InviterID As String)
        Dim InviterName As String = If(ComChatGubun, InviterID, userNameSeek(InviterID))
        Dim ChAuto As Integer = GuideMessageSave(ChlAuto, GroupChatting, ComChatGubun, InviterID, InviterName, JoinName & "님이 초대되었습니다.", "1")
        ChatReadSave(ChlAuto, ChAuto, InviterID, GroupChatting, ComChatGubun, True, False)
    End Sub

    ''' <summary>
    ''' 채팅방 나가기: 지난 메시지는 나감 처리, "나감" 안내문, 참여 해제. 아무도 안 남으면 방을 닫는다.
    ''' </summary>
    Public Sub ChattingExit(ByVal ChlAuto As Integer, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean, ByVal UserID As String, ByVal UserName As String)
        Dim Gubun As String = If(ComChatGubun, "1", "0")
        Dim Group As String = If(GroupChatting, "1", "0")
        ChatExecute(" UPDATE chatread SET chr_leave = '1' WHERE chr_chlauto = @p0 AND chr_userid = @p1 AND chr_gubun = @p2 AND chr_groupgubun = @p3 ", ChlAuto, UserID & "", Gubun, Group)
        Dim ChAuto As Integer = GuideMessageSave(ChlAuto, GroupChatting, ComChatGubun, UserID, UserName, UserName & "님이 나갔습니다.", "2")
        ChatReadSave(ChlAuto, ChAuto, UserID, GroupChatting, ComChatGubun, True, True)
        ChatExecute(" UPDATE chatuserinfo SET chu_dc = '1', chu_focus = '0', chu_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), chu_dcuser = @p1 " &
                    " WHERE chu_chlauto = @p0 AND chu_userid = @p1 AND chu_gubun = @p2 AND chu_groupgubun = @p3 AND chu_dc = '0' ", ChlAuto, UserID & "", Gubun, Group)
        ChatExecute(" UPDATE chatlist SET chl_dc = '1', chl_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), chl_dcuser = @p1 WHERE chl_auto = @p0 " &
                    " AND NOT EXISTS ( SELECT 1 FROM chatuserinfo WHERE chu_chlauto = @p0 AND chu_gubun = @p2 AND chu_groupgubun = @p3 AND chu_dc = '0' ) ", ChlAuto, UserID & "", Gubun, Group)
    End Sub

    ''' <summary>
    ''' 이 참여자의 방 알림 켜기(chu_alrim '0') / 끄기('1').
    ''' </summary>
    Public Sub ChatAlrimOnOff(ByVal UserID As String, ByVal ChlAuto As Integer, ByVal GroupChatting As Boolean, ByVal AlrimOn As Boolean, ByVal ComChatGubun As Boolean)
        ChatExecute(" UPDATE chatuserinfo SET chu_alrim = @p0 WHERE chu_userid = @p1 AND chu_chlauto = @p2 AND chu_gubun = @p3 AND chu_groupgubun = @p4 AND chu_dc = '0' ",
                    If(AlrimOn, "0", "1"), UserID & "", ChlAuto, If(ComChatGubun, "1", "0"), If(GroupChatting, "1", "0"))
    End Sub

    ''' <summary>
    ''' 보낸 파일 삭제: 보낸 사람(UserID)의 파일만 chf_gubun을 Gubun으로, DataDelete면 내용도 지운다.
    ''' </summary>
    Public Sub FileDelete(ByVal FileAuto As Integer, ByVal Gubun As String, ByVal UserID As String, ByVal DataDelete As Boolean)
        ChatExecute(" UPDATE chatfile SET chf_gubun = @p0, chf_filedata = IF(@p3 = '1', NULL, chf_filedata) WHERE chf_auto = @p1 AND chf_user = @p2 ",
                    Gubun, FileAuto, UserID & "", If(DataDelete, "1", "0"))
    End Sub


    ' --- 메모 (게시판) ---

    ''' <summary>
    ''' 메모 알림 켜기/끄기: baselist(CLICKTALK) 공통메모 bl_etc4, 부서메모 bl_etc5 에 'Y'(켜짐) / 'N'(꺼짐).
    ''' MemoAlrimRegi 는 'Y' 인 컴퓨터에만 알린다.
    ''' </summary>
    Public Sub MemoAllAlrimOnOff(UserID As String, AlrimOn As Boolean, Gongtong As Boolean)
        ChatExecute(" UPDATE baselist SET " & If(Gongtong, "bl_etc4", "bl_etc5") & " = @p1 WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p0 ",
                    UserID & "", If(AlrimOn, "Y", "N"))
    End Sub

    ''' <summary>
    ''' MemoAllAlrimOnOff 로 저장한 메모 알림 상태. 저장된 것이 없으면 켜짐.
    ''' </summary>
    Public Function MemoAlrimButtonRead(UserID As String, Gongtong As Boolean) As Boolean
        Dim Col As String = If(Gongtong, "bl_etc4", "bl_etc5")
        Dim dt As DataTable = ChatSelect(" SELECT " & Col & " FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = @p0 ", UserID & "")
        If dt.Rows.Count = 0 Then Return True
        Return dt.Rows(0)(Col) & "" <> "N"
    End Function

End Module
