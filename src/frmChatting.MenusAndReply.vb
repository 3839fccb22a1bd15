' Drives the chat window's menus, reply previews, message jumps and file sending. It works from
' the room state kept on the form (ChlAuto, GroupChatting, ComChatGubun, _localUserId) and runs
' SQL through My_SELECT and My_EXECUTE on myCon. The Auto column of each sheet row holds that
' message's ch_auto, and the reply, copy and jump features look messages up by it. A cell click
' sets the active cell first, and the copy and reply menu items then read that row. A file send
' posts the chat message through ChatInput first, then FileSave compresses the file and stores it
' against that message's auto number.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.modCommon.SprSubFunctions
Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports System.IO
Imports pelnodexModCommon.modCommon.UserSetting
Imports pelnodexClickDemon.clsClick

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' When Etc1 is "1" or "2", draws the row as a centred gray guide line over four columns and
    ''' returns True. For any other Etc1 the sheet is left untouched and False is returned.
    ''' </summary>
    Private Function GuideChatmessageCheck(ByVal Etc1 As String, ByVal Row As Integer,
                                           ByVal Col As Integer, ByVal ChatMessage As String, ByVal Lastauto As Integer, Optional ByRef GuideMsgCnt As Integer = 0) As Boolean

        If Etc1 = "1" Or Etc1 = "2" Then

            With SprChat.Sheets(0)
                .Cells(Row, Col).ColumnSpan = 4
                .Cells(Row, Col).Value = ChatMessage
                .Cells(Row, Col).ForeColor = Color.Black
                .Cells(Row, Col).BackColor = Color.LightGray
                .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(Row, Col).VerticalAlignment = CellVerticalAlignment.Center
                ' The message's auto number goes into the Auto column, where the reply jump and
                ' the copy and reply menus look it up.
                .Cells(Row, .Columns("Auto").Index).Value = Lastauto

                SetPreferHeight(SprChat, Row, 0)

            End With

            GuideChatmessageCheck = True
            ' GuideMsgCnt is set only on this path. On the False path the caller's value passes
            ' back unchanged.
            GuideMsgCnt = 1
        Else
            GuideChatmessageCheck = False
        End If

    End Function

    ''' <summary>
    ''' Draws the same gray guide line as GuideChatmessageCheck, but without checking Etc1 first.
    ''' </summary>
    Private Sub GuideChatMessage(ByVal Row As Integer, ByVal Col As Integer, ByVal ChatMessage As String, ByVal Chauto As Integer)
        With SprChat.Sheets(0)
            .Cells(Row, Col).ColumnSpan = 4
            .Cells(Row, Col).Value = ChatMessage
            .Cells(Row, Col).ForeColor = Color.Black
            .Cells(Row, Col).BackColor = Color.LightGray
            .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(Row, Col).VerticalAlignment = CellVerticalAlignment.Center
            .Cells(Row, .Columns("Auto").Index).Value = Chauto

            SetPreferHeight(SprChat, Row, 0)

        End With
    End Sub

    ''' <summary>
    ''' Returns True only when Username's two newest live messages at or below Chauto, matching the
    ''' chat-kind and group flags, share ch_id, share the first 12 characters of ch_updatedate and
    ''' have consecutive auto numbers.
    ''' </summary>
    Private Function OtherPreChatTimeCompare(ByVal Chauto As Integer, ByVal GroupChatting As Boolean, ByVal Username As String,
                                    ByVal ComChatGubun As Boolean, ByVal OtherName As String, ByRef AddRowCnt As Integer) As Boolean

        Dim chGroup, chGubun, strSQL As String
        Dim dr As DataTable

        chGroup = If(GroupChatting, "1", "0")
        chGubun = If(ComChatGubun, "1", "0")

        strSQL = " SELECT * FROM chatmessage WHERE ch_username = '" & SqlStr(Username, 0) & "' AND ch_auto <= " & Chauto & " AND ch_gubun = '" & chGubun & "' "
        strSQL &= " AND ch_groupgubun = '" & chGroup & "' AND ch_dc = '0' ORDER BY ch_auto DESC LIMIT 2 "

        dr = My_SELECT(myCon, strSQL, WSREC.DBDir)

        ' With fewer than two rows there is no earlier message to compare, so the result is False.
        If dr.Rows.Count < 2 Then
            OtherPreChatTimeCompare = False
        Else
            If dr.Rows(0)("ch_id") = dr.Rows(1)("ch_id") Then
                If Strings.Left(dr.Rows(0)("ch_updatedate"), 12) = Strings.Left(dr.Rows(1)("ch_updatedate"), 12) Then
                    ' Autos 105 and 104 pass, because 105 - 1 = 104. Autos 105 and 103 fail even
                    ' when the id and time prefix match.
                    If dr.Rows(0)("ch_auto") - 1 = dr.Rows(1)("ch_auto") Then
                        OtherPreChatTimeCompare = True

                        ' AddRowCnt is raised to 1 only when the earlier message is marked "1" in
                        ' ch_etc1. Otherwise the caller's value is kept.
                        If dr.Rows(1)("ch_etc1") = "1" Then
                            AddRowCnt = 1
                        End If
                    Else
                        OtherPreChatTimeCompare = False
                    End If
                Else
                    OtherPreChatTimeCompare = False
                End If
            Else
                OtherPreChatTimeCompare = False
            End If
        End If


        dr.Dispose()
        dr = Nothing

    End Function

    Private Sub BtnMenu_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnMenu.MouseClick


        ' Only a left click opens the settings menu, at the cursor. Other buttons do nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            CmsSetting.Show(Cursor.Position)
        End If
    End Sub

    Private Sub 대화초대ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 대화초대.Click
        Dim dlg As New frmChatInvitation
        Dim AutoVal As Integer

        ' A copy of ChlAuto is passed because ExistUserlistChk may reset its ByRef argument to 0.
        ' The room number itself must stay unchanged.
        AutoVal = ChlAuto
        ExistUserlistChk(AutoVal, dlg.ExistUserID, dlg.ExistUserName, ComChatGubun, GroupChatting)

        dlg.ExistAuto = AutoVal
        dlg.ComChatGubun = ComChatGubun
        dlg.GroupChatting = GroupChatting

        dlg.CurrentUser = LocalUserRecord
        dlg.CurrentComputer = LocalComputerRecord

        dlg.ShowDialog()

        ' A successful invite closes this window.
        If dlg.InviteAdd Then
            Me.Close()
        End If
        dlg = Nothing
    End Sub

    ''' <summary>
    ''' Fills InviteID and InviteName with the room's live members. Display names come from
    ''' member.user_name for user chats and from computer.computer_name for computer chats.
    ''' </summary>
    Private Sub ExistUserlistChk(ByRef RoomAuto As Integer, ByRef InviteID() As String, ByRef InviteName() As String,
                                       ByVal ComGubun As Boolean, ByVal GroupChatting As Boolean)
        Dim strSQL As String
        Dim dr As DataTable
        Dim chGroup As String

        chGroup = If(GroupChatting, "1", "0")
        If ComGubun = False Then
            strSQL = " SELECT C.chu_userid AS userid, C.chu_chlauto, M.user_name AS username FROM chatuserinfo AS C JOIN member AS M "
            strSQL &= " WHERE C.chu_userid = M.user_id AND C.chu_chlauto = " & RoomAuto & " AND C.chu_groupgubun = '" & chGroup & "' AND C.chu_dc = '0' "
        Else
            strSQL = " SELECT C.chu_userid AS userid, C.chu_chlauto, M.computer_name AS username FROM chatuserinfo AS C JOIN computer AS M "
            strSQL &= " WHERE C.chu_userid = M.computer_name AND C.chu_chlauto = " & RoomAuto & " AND C.chu_groupgubun = '" & chGroup & "' AND C.chu_dc = '0' "
            ' Only the computer branch leaves out the local id. In a user chat the local user is
            ' listed too.
            strSQL &= " AND C.chu_userid <> '" & SqlStr(_localUserId, 0) & "' "

        End If

        dr = My_SELECT(myCon, strSQL, WSREC.DBDir)
        ' With no members, RoomAuto becomes 0 and both arrays are left as they were. The dialog
        ' then receives ExistAuto = 0.
        If dr.Rows.Count = 0 Then
            dr.Dispose()
            dr = Nothing
            RoomAuto = 0

            Exit Sub
        End If

        For ii As Integer = 0 To dr.Rows.Count - 1
            ' The arrays grow by one slot per row, so they end with exactly as many entries as
            ' rows returned.
            ReDim Preserve InviteID(ii)
            ReDim Preserve InviteName(ii)

            InviteID(ii) = CStr(dr.Rows(ii).Item("userid"))
            InviteName(ii) = CStr(dr.Rows(ii).Item("username"))
        Next

        dr.Dispose()
        dr = Nothing

    End Sub

    Private Sub frmChatting_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FocusClear()
    End Sub

    ''' <summary>
    ''' Clears chu_focus on every live chatuserinfo row of the local user. There is no room
    ''' condition, so every room the user is in is affected.
    ''' </summary>
    Private Sub FocusClear()
        Dim strSQL As String

        strSQL = " UPDATE chatuserinfo SET chu_focus = '0' WHERE chu_userid = '" & SqlStr(_localUserId, 0) & "' AND chu_dc = '0' ; "

        My_EXECUTE(myCon, strSQL, WSREC.DBDir)
    End Sub


    Private Sub 채팅방나가기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 채팅방나가기ToolStripMenuItem.Click

        ' Cancel returns before ChattingExit runs, so the user stays in the room.
        If Msg("채팅방에서 나가시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.Cancel Then Exit Sub
        ChattingExit(ChlAuto, GroupChatting, ComChatGubun, _localUserId, lUsrRName)
        Me.Close()

    End Sub

    Private Sub 창닫기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 창닫기ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmChatting_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtChat.Focus()
    End Sub

    Private Sub BtnList_Click(sender As Object, e As EventArgs) Handles BtnList.Click

        ' The member list is reloaded on every click, even when the click hides the panel.
        ChatUserList(ChlAuto, _localUserId, GroupChatting, ComChatGubun)

        If PnlList.Visible Then
            PnlList.Visible = False
        Else
            PnlList.Visible = True
            PnlList.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Lists the user ids of the room's live members in ascending order and appends "(나)*" to the
    ''' local user's id.
    ''' </summary>
    Private Sub ChatUserList(ByVal ChlAuto As Integer, ByVal lUsrRID As String, ByVal GroupChatting As Boolean, ByVal ComChatGubun As Boolean)
        Dim strSQL As String
        Dim dr As DataTable
        Dim chGroup As String
        Dim chGubun As String
        Dim UserID As String

        chGroup = If(GroupChatting, "1", "0")
        chGubun = If(ComChatGubun, "1", "0")

        strSQL = " SELECT chu_userid FROM chatuserinfo WHERE chu_chlauto = '" & ChlAuto & "' AND chu_gubun = '" & chGubun & "' "
        strSQL &= " AND chu_groupgubun = '" & chGroup & "' AND chu_dc = '0' ORDER BY chu_userid ASC "

        dr = My_SELECT(myCon, strSQL, WSREC.DBDir)

        ' With no rows the list box is not cleared, so the entries from the previous load stay
        ' visible.
        If dr.Rows.Count = 0 Then
            dr.Dispose()
            dr = Nothing
            Exit Sub
        End If

        LbList.Items.Clear()
        For ii As Integer = 0 To dr.Rows.Count - 1
            UserID = CStr(dr.Rows(ii)("chu_userid"))

            If UserID = lUsrRID Then
                UserID &= "(나)*"
            End If
            LbList.Items.Add(UserID)
        Next

        dr.Dispose()
        dr = Nothing

    End Sub

    Private Sub BtnListExit_Click(sender As Object, e As EventArgs) Handles BtnListExit.Click
        PnlList.Visible = False

    End Sub

    Private Sub tsmChatCopy_Click(sender As Object, e As EventArgs) Handles tsmChatCopy.Click
        Dim Sheet As SheetView = SprChat.Sheets(0)
        ' An empty or unset active cell copies nothing, because Nothing compares equal to "" in
        ' Visual Basic.
        If Sheet.Cells(Sheet.ActiveRowIndex, Sheet.ActiveColumnIndex).Value <> "" Then

            ' Val turns a blank ReplyAuto into 0, so rows that are not replies copy the cell's
            ' displayed text.
            Dim ReplyAuto As Integer = CInt(Val(Sheet.Cells(Sheet.ActiveRowIndex, Sheet.Columns("ReplyAuto").Index).Value))
            Dim ChAuto As Integer = CInt(Val(Sheet.Cells(Sheet.ActiveRowIndex, Sheet.Columns("Auto").Index).Value))

            If ReplyAuto > 0 Then
                System.Windows.Clipboard.SetText(ReplyTextRead(ChAuto, ReplyAuto))
            Else
                System.Windows.Clipboard.SetText(Sheet.Cells(Sheet.ActiveRowIndex, Sheet.ActiveColumnIndex).Text)
            End If

        End If
        Sheet = Nothing

    End Sub

    ''' <summary>
    ''' Returns the trimmed ch_content of the message with auto ch_auto whose ch_etc3 equals
    ''' ReplyAuto. Returns "" when no row matches.
    ''' </summary>
    Private Function ReplyTextRead(ch_auto As Integer, ReplyAuto As Integer) As String
        Dim strSql As String
        Dim dr As DataTable

        strSql = String.Format(" SELECT ch_content FROM chatmessage 
                               WHERE ch_auto = {0} AND ch_etc3 = '{1}' ", ch_auto, ReplyAuto)

        dr = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dr.Rows.Count > 0 Then
            ReplyTextRead = Trim(dr.Rows(0)("ch_content") & "")

        Else
            ReplyTextRead = ""
        End If

        dr.Dispose()
        dr = Nothing
    End Function

    Private Sub tsmChatReply_Click(sender As Object, e As EventArgs) Handles tsmChatReply.Click
        ReplyMsgRead()
    End Sub

    ''' <summary>
    ''' Opens the reply bar for the message in the active row. CellClick sets that row before the
    ''' menu appears.
    ''' </summary>
    Private Sub ReplyMsgRead()
        Dim sheet As SheetView

        sheet = SprChat.Sheets(0)

        txtReply.Visible = True

        Dim ReplyAuto As Integer = CInt(Val(sheet.Cells(sheet.ActiveRowIndex, sheet.Columns("Auto").Index).Value))

        Dim strTitle As String = ""
        Dim strcontent As String = ""
        Dim RContDot As String = ""

        Dim strSql As String

        strSql = String.Format(" SELECT ch_auto, ch_id, ch_content FROM chatmessage WHERE ch_auto = {0}", ReplyAuto)

        Dim dr As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)

        ' When the message is not found, txtReply is still made visible and keeps its previous
        ' text and Tag.
        If dr.Rows.Count > 0 Then

            With dr.Rows(0)
                strTitle = Trim(.Item("ch_id") & "") + " 에게 답장"
                strcontent = Trim(.Item("ch_content") & "")
                ' Only CRLF pairs are removed, so the preview stays on the second line. A lone LF
                ' is kept.
                strcontent = strcontent.Replace(vbCrLf, "")

                ' Content of 25 characters shows its first 20 followed by "...". Content of 20
                ' characters or fewer is shown whole.
                If strcontent.Length > 20 Then
                    RContDot = "..."
                End If

                With txtReply
                    .Text = strTitle + vbCrLf + Strings.Left(strcontent, 20) + RContDot
                    ' Tag keeps the auto number of the message being answered.
                    .Tag = ReplyAuto

                    ' The title gets an 8-point font. The selection from the end of the title to
                    ' the end of the text is then set gray at 9 points.
                    .SelectionStart = 0
                    .SelectionLength = strTitle.Length
                    .SelectionFont = New Font("굴림", 8)

                    .SelectionStart = strTitle.Length
                    .SelectionLength = .Text.Length
                    .SelectionColor = Color.Gray
                    .SelectionFont = New Font("굴림", 9)


                End With

            End With

        End If

        TxtChat.Focus()

        dr.Dispose()
        dr = Nothing

        sheet = Nothing

    End Sub

    ''' <summary>
    ''' Builds the stored form of a reply. A RichTextBox created in code lays out the title, a
    ''' preview of up to 20 characters, the divider and the reply text, styles them, and the
    ''' function returns the resulting RTF.
    ''' </summary>
    Private Function ReplyContent(ByVal ChatAuto As Integer, Content As String) As String

        Dim strSql As String

        strSql = String.Format(" SELECT ch_id,ch_content FROM chatmessage WHERE ch_auto = {0}", ChatAuto)

        Dim dr As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dr.Rows.Count > 0 Then
            Dim RContDot As String = ""
            ' Unlike ReplyMsgRead, line breaks are not removed from this preview.
            Dim ReplyCont As String = Trim(dr.Rows(0)("ch_content") & "") '원본 채팅
            Dim ReplyTitle As String = Trim(dr.Rows(0)("ch_id") & "") + " 에게 답장" '이름 + 에게 답장

            Dim txtbox As New RichTextBox
            Dim FontSizeValue As Integer = My.Settings.ChatFontsize
            Dim Divider As String = ""

            ' The Integer setting is compared with string cases through implicit conversion.
            ' Larger sizes get shorter dividers, and any size other than 9, 12, 14 or 16 leaves
            ' the divider empty.
            Select Case FontSizeValue
                Case "9"
                    Divider = "ㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡ"
                Case "12"
                    Divider = "ㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡ"
                Case "14"
                    Divider = "ㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡ"
                Case "16"
                    Divider = "ㅡㅡㅡㅡㅡㅡㅡㅡㅡㅡ"
            End Select

            If ReplyCont.Length > 20 Then
                RContDot = "..."
            End If

            With txtbox
                '제목 + vbCrLf + 내용(20자) + ...(20이상일때) + vbclrf + 구분선 + vbCrlf + 답장내용
                .Text = ReplyTitle + vbCrLf + Strings.Left(ReplyCont, 20) + RContDot + vbCrLf + Divider + vbCrLf + Content

                '제목부분 폰트사이즈 조절 (폰트 사이즈 -1)
                .SelectionStart = 0
                .SelectionLength = ReplyTitle.Length
                ' The title is set one point smaller than the chosen chat font size.
                .SelectionFont = New Font("굴림", FontSizeValue - 1)

                .SelectionStart = ReplyTitle.Length
                ' RichTextBox keeps each vbCrLf as one character. The span starts at the break
                ' after the title, and the +2 covers that break and the one after the preview. For
                ' title 8, preview 10 and divider 18, it starts at 8 with length 30, ending before
                ' the break at 38.
                .SelectionLength = Strings.Left(ReplyCont, 20).Length + RContDot.Length + Divider.Length + 2
                .SelectionColor = Color.Gray
                .SelectionFont = New Font("굴림", FontSizeValue)

                ' The +3 counts the three line breaks between title, preview, divider and reply.
                ' For an 8-character title, a 10-character preview and size 9 (18-character
                ' divider), the reply text starts at 8 + 10 + 0 + 18 + 3 = 39.
                .SelectionStart = ReplyTitle.Length + Strings.Left(ReplyCont, 20).Length + RContDot.Length + Divider.Length + 3
                .SelectionLength = Content.Length
                .SelectionColor = Color.Black
                .SelectionFont = New Font("굴림", FontSizeValue)


                ReplyContent = .Text
                ' The plain-text assignment above is overwritten, so the caller receives RTF
                ' markup.
                ReplyContent = .Rtf
            End With
            txtbox.Dispose()

        Else
            ' When the original message no longer exists, the reply is returned as plain, unstyled
            ' text.
            ReplyContent = Content

        End If

        dr.Dispose()
        dr = Nothing
    End Function

    Private Sub SprChat_CellClick(sender As Object, e As CellClickEventArgs) Handles SprChat.CellClick
        Dim sheet As SheetView

        sheet = SprChat.Sheets(0)
        ' The clicked cell becomes active before anything else, so the copy and reply handlers
        ' read the row that was clicked.
        sheet.ActiveRowIndex = e.Row
        sheet.ActiveColumnIndex = e.Column

        If e.Button <> Windows.Forms.MouseButtons.Right Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

                If sheet.Rows(e.Row).Tag IsNot Nothing Then

                    If IsNumeric(sheet.Rows(e.Row).Tag) Then

                        If sheet.ActiveColumnIndex = sheet.Columns("내채팅").Index Or sheet.ActiveColumnIndex = sheet.Columns("상대채팅").Index Then
                            ' A span of 3 marks a file message. Its row Tag holds the file's chf_auto
                            ' (the message's ch_etc2) used for the download.
                            If sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).ColumnSpan = 3 Then
                                ChatFileDownload(CInt(Val(sheet.Rows(e.Row).Tag)))
                            End If
                        End If

                    End If

                End If

                ' A non-empty ReplyAuto marks a reply, and clicking it scrolls to the message it
                ' answers.
                If Trim(sheet.Cells(e.Row, sheet.Columns("ReplyAuto").Index).Value & "") <> "" Then

                    Dim ReplyCheck As Boolean = False
                    Dim ReplyChatRowAuto As Integer = CInt(Val(sheet.Cells(e.Row, sheet.Columns("ReplyAuto").Index).Value))

                    ' Each pass that misses loads one more page of older messages and searches
                    ' again. The loop ends when the original row is on the sheet, ReplyChatRowAuto
                    ' is not positive or no older page is left (the original is gone).
                    Do
                        '원본 채팅 찾기
                        For ii As Integer = 0 To sheet.RowCount - 1

                            ' Val returns a Double, and an empty Auto cell reads as 0.
                            Dim chauto As Double = Val(sheet.Cells(ii, sheet.Columns("Auto").Index).Value)

                            If chauto = ReplyChatRowAuto Then

                                ' Scrolls so the original message becomes the top visible row.
                                SprChat.SetViewportTopRow(0, ii)

                                ReplyCheck = True


                                Exit For
                            End If
                        Next

                        ' Each extra page raises ScrollTopCount, the same counter used by
                        ' scrolling to the top, so later scroll loads continue from the right
                        ' page.
                        If ReplyCheck = False And ReplyChatRowAuto > 0 And PrechatAllread = False Then
                            ScrollTopCount += 1
                            PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, ScrollTopCount)
                        Else
                            Exit Do
                        End If

                    Loop
                End If

            End If

        Else '우측 클릭시
            ' The menu appears only on cells spanning three columns in one of the two chat
            ' columns. Right clicks anywhere else show nothing.
            If sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).ColumnSpan = 3 And
               (sheet.ActiveColumnIndex = sheet.Columns("내채팅").Index Or sheet.ActiveColumnIndex = sheet.Columns("상대채팅").Index) Then

                ' A numeric row Tag marks a file message and shows the file items. Otherwise the
                ' copy and reply items are shown.
                If (sheet.Rows(e.Row).Tag IsNot Nothing) AndAlso IsNumeric(sheet.Rows(e.Row).Tag) Then
                    ' Delete is offered only for files in the local user's own column.
                    If sheet.ActiveColumnIndex = sheet.Columns("내채팅").Index Then tsmFileDelete.Visible = True Else tsmFileDelete.Visible = False
                    tsmFileDownload.Visible = True
                    tsmChatCopy.Visible = False
                    tsmChatReply.Visible = False
                Else
                    tsmChatCopy.Visible = True
                    tsmChatReply.Visible = True
                    tsmFileDownload.Visible = False
                    tsmFileDelete.Visible = False
                End If

                CmsChatCopy.Show(Cursor.Position)

            End If

        End If

        sheet = Nothing

    End Sub

    Private Sub PnlList_Validated(sender As Object, e As EventArgs) Handles PnlList.Validated
        ' The panel hides once it is validated while neither it nor the list button has focus.
        If PnlList.Focused = False And BtnList.Focused = False Then
            PnlList.Visible = False
        End If
    End Sub

    Private Sub PnlTop_Click(sender As Object, e As EventArgs) Handles PnlTop.Click, lblUsername.Click
        PnlList.Visible = False
    End Sub

    Private Sub SprChat_TopChange(sender As Object, e As TopChangeEventArgs) Handles SprChat.TopChange
        ' Scrolling is ignored while FormOpen is False.
        If Not FormOpen Then Exit Sub

        Dim toprow As Integer = SprChat.GetViewportTopRow(0)
        If SprChat.Sheets(0).RowCount < 1 Then Exit Sub

        ' Reaching row 0 loads the next older page, unless PrechatAllread says no older messages
        ' are left.
        If toprow = 0 And PrechatAllread = False Then

            ScrollTopCount += 1

            PreChatRead(_localUserId, ChlAuto, GroupChatting, ComChatGubun, ScrollTopCount)

        End If

    End Sub

    Private Sub frmChatting_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ChatSpreadWidthResize()
    End Sub

    ''' <summary>
    ''' Gives the Scrollindex column the extra width beyond 400. A form 520 wide gives 75 + 120 =
    ''' 195. At 400 or less the column keeps its current width.
    ''' </summary>
    Private Sub ChatSpreadWidthResize()
        Dim SpreadWidth As Integer = 400
        Dim FormWidth As Integer = Me.Width

        With SprChat.Sheets(0)
            If SpreadWidth < FormWidth Then
                Dim widx As Integer = FormWidth - SpreadWidth

                .Columns("Scrollindex").Width = 75 + widx
            End If

        End With
    End Sub

    Private Sub 채팅방글자크기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 채팅방글자크기ToolStripMenuItem.Click
        ' The guard stops a second click from reloading the radio buttons while the panel is open.
        If PnlSizeChange.Visible Then Exit Sub

        PnlSizeChange.Visible = True

        FontSizeSettingRead()
    End Sub

    Private Sub BtnOK2_Click(sender As Object, e As EventArgs) Handles BtnOK2.Click
        Dim rBtn() As RadioButton = {RbtnFont1, RbtnFont2, RbtnFont3, RbtnFont4}
        Dim SettingValue As Integer

        For ii As Integer = 0 To rBtn.Length - 1
            If rBtn(ii).Checked Then
                ' Each radio button's Tag holds its font size. The first checked one is used.
                SettingValue = CInt(rBtn(ii).Tag)

                Exit For
            End If
        Next

        ' The value is saved only when it differs from the stored one. An unchanged OK leaves the
        ' panel open.
        If SettingValue <> My.Settings.ChatFontsize Then
            My.Settings.ChatFontsize = SettingValue
            My.Settings.Save()

            Msg("채팅창의 글씨크기값이 변경되었습니다. 채팅창을 다시 실행하면 적용됩니다.", MessageBoxButtons.OK, 1, "")

            PnlSizeChange.Visible = False
        End If
    End Sub

    Private Sub BtnCancel2_Click(sender As Object, e As EventArgs) Handles BtnCancel2.Click
        PnlSizeChange.Visible = False
    End Sub

    Private Sub FontSizeSettingRead()
        ' A stored 0 is treated as unset and becomes 9. Case Else selects the first button for 9
        ' and for any other size.
        If My.Settings.ChatFontsize = 0 Then My.Settings.ChatFontsize = 9
        Select Case My.Settings.ChatFontsize
            Case "12"
                RbtnFont2.Checked = True
            Case "14"
                RbtnFont3.Checked = True
            Case "16"
                RbtnFont4.Checked = True
            Case Else
                RbtnFont1.Checked = True
        End Select

        ' The input box takes the stored size at once. The chat sheet uses it only after the
        ' window is reopened.
        TxtChat.Font = New Font("굴림", My.Settings.ChatFontsize)

    End Sub

    Private Sub PnlSizeChange_Validated(sender As Object, e As EventArgs) Handles PnlSizeChange.Validated
        If PnlSizeChange.Focused = False Then
            PnlSizeChange.Visible = False
        End If
    End Sub

    Private Sub 파일전송ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 파일전송ToolStripMenuItem.Click
        Using dlg As New OpenFileDialog
            Dim URDate As String = ""
            Dim SafeFileSize As Integer
            Dim FileName As String
            Dim SafeFileName As String
            Dim FileChatAuto As Integer
            Dim FileChatRow As Integer

            ' The expiry shown in the message is 14 days from today, the same end date FileSave
            ' stores.
            URDate = Format(Date.Today.AddDays(14), "yyyy.MM.dd")

            With dlg
                .Title = "전송할 파일 열기 (30MB 이하의 파일을 전송할 수 있습니다.)"
                .Filter = "All Files(*.*)|*.*"
                .Multiselect = True

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    '용량체크
                    For ii As Integer = 0 To .FileNames.Length - 1
                        ' Sizes are rounded to whole megabytes, so 30.4 MB passes and 30.6 MB is
                        ' rejected. All files are checked before any is sent, and one oversized
                        ' file cancels the whole batch.
                        SafeFileSize = CInt(New FileInfo(.FileNames(ii)).Length / (1024 * 1024))

                        If SafeFileSize > 30 Then
                            Msg("허용 용량(30MB)을 초과하여 파일을 전송할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If
                    Next

                    For ii As Integer = 0 To .FileNames.Length - 1
                        ' The same variable now holds bytes. Files above about 30 MB were already
                        ' rejected, so the byte count fits in an Integer.
                        SafeFileSize = CInt(New FileInfo(.FileNames(ii)).Length)

                        FileName = .FileNames(ii)
                        SafeFileName = .SafeFileNames(ii)

                        ChatUpdate(ChlAuto, GroupChatting, _localUserId, ComChatGubun, True)

                        Dim FileChatMsg As String, ChatRow As Integer

                        ' The file message goes on the row after the last row holding data.
                        ChatRow = SprChat.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

                        ' The message has four lines: file name, expiry date, formatted size and
                        ' the "열기" label.
                        FileChatMsg = SafeFileName + vbCrLf +
                                      "유효기간: " + URDate + vbCrLf +
                                      "용량 : " + GetFileSize(SafeFileSize) + vbCrLf +
                                      "열기"

                        ' FileSave links the stored file to FileChatAuto and FileChatRow, so the
                        ' chat message must be written first.
                        ChatInput(FileChatMsg, ChatRow, GroupChatting, ComChatGubun, True, FileChatAuto, FileChatRow)

                        FileSave(FileName, SafeFileName, SafeFileSize, FileChatAuto, FileChatRow)

                    Next

                    TxtChat.Text = ""
                    TxtChat.Focus()
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Stores one sent file in chatfile with a 14-day validity window, today to today + 14 days in
    ''' yyyyMMdd form.
    ''' </summary>
    Private Sub FileSave(ByVal FilePath As String, ByVal FileName As String, ByVal FileSize As Integer, ByVal FileChatAuto As Integer, ByVal FileChatRow As Integer)
        Dim strExt As String
        Dim fileData() As Byte
        Dim STR As String
        Dim sd, ed As String

        sd = Format(Date.Today, "yyyyMMdd")
        ed = Format(Date.Today.AddDays(14), "yyyyMMdd")

        ' A failure while reading or compressing is reported, and the file data becomes Nothing.
        Dim FileLoad = Function(Path As String) As Byte()
                           Try
                               ' A missing file returns Nothing without any message box.
                               If File.Exists(Path) Then
                                   Return CompressByte(Path)
                               End If
                           Catch ex As Exception
                               Msg("파일을 읽을 수 없어 전송하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
                           End Try
                           Return Nothing
                       End Function

        fileData = FileLoad(FilePath)
        ' Without data no file row is stored, and the message already posted reads as deleted.
        If fileData Is Nothing Then DeleteFileMsg(FileChatRow) : Exit Sub

        ' Path.GetExtension includes the leading dot and gives "" for a name without an extension.
        strExt = Path.GetExtension(FilePath)
        STR = String.Format(" INSERT INTO chatfile (chf_chauto, chf_gubun, chf_symd, chf_eymd, chf_user, chf_filedata, chf_filename, chf_extension, chf_filesize )
                 VALUES ('{0}', '0', '{1}', '{2}', '{3}', ?, '{4}', '{5}', '{6}' ) ",
                            FileChatAuto, sd, ed, SqlStr(_localUserId, 0), SqlStr(FileName, 0), SqlStr(strExt, 0), FileSize)

        ' The ? placeholder in the statement is filled from fileData. All other values are written
        ' into the SQL text.
        byteToBlobField(myCon, STR, fileData, WSREC.DBDir)
        ' Runs after the insert, with the same message auto number the file row was stored under.
        GetChatfileAuto(FileChatAuto)

    End Sub
End Class
