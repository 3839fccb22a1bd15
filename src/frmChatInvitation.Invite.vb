Option Explicit On
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar
Partial Public Class frmChatInvitation
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub 선택이동ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 선택이동.Click
        ' The checkbox sits in column 0 on the full list and column 1 on the department list.
        Dim m_Spr As FpSpread = If(TabControlList.SelectedTabIndex = 0, SprUserlist, SprUserlistbuseo)
        Dim m_sheetView = m_Spr.Sheets(0)
        For r = 0 To m_sheetView.RowCount - 1
            If m_Spr.Name = SprUserlist.Name Then
                If m_sheetView.Cells(r, If(m_Spr.Name <> SprUserlist.Name, 1, 0)).Value = True Then
                    Call InviteUserAdd(r)
                    ' Each row is unchecked once handled, so running this again does not re-add
                    ' it.
                    m_sheetView.Cells(r, If(m_Spr.Name <> SprUserlist.Name, 1, 0)).Value = False
                End If
            Else
                If m_sheetView.Cells(r, If(m_Spr.Name <> SprUserlist.Name, 1, 0)).Value = True Then
                    ' Department rows with no computer name are skipped, so checking them adds
                    ' nothing.
                    If m_sheetView.Cells(r, m_sheetView.Columns("컴퓨터이름").Index).Value <> "" Then Call InviteUserAdd(r)
                    m_sheetView.Cells(r, If(m_Spr.Name <> SprUserlist.Name, 1, 0)).Value = False
                End If
            End If
        Next
        m_sheetView = Nothing
        Call LblTextchk()
    End Sub
    Private Sub ExistUserlistAdd()
        Dim m_Str As String
        m_Str = If(Not ComChatGubun, CurrentUser.ID, CurrentComputer.Name)
        Dim cRow As Integer
        ' Existing participants are loaded only when an existing chat number was given.
        If ExistAuto <> 0 Then
            Dim m_sheetView = SprInvitelist.Sheets(0)
            If ExistUserID.Length >= 1 Then
                For i = 0 To ExistUserID.Length - 1
                    ' The current user (or computer in computer mode) is left out of their own
                    ' invitation list.
                    If ExistUserID(i) <> m_Str Then
                        m_sheetView.RowCount += 1
                        cRow = m_sheetView.RowCount - 1
                        m_sheetView.Cells(cRow, m_sheetView.Columns("사용자ID").Index).Value = ExistUserID(i)
                        m_sheetView.Cells(cRow, m_sheetView.Columns("사용자이름").Index).Value = ExistUserName(i)
                        ' This span marks the row as an existing participant for clearing,
                        ' enabling OK and InviteAddCheck.
                        m_sheetView.Cells(cRow, m_sheetView.Columns("사용자이름").Index).ColumnSpan = 2
                    End If
                Next
            End If
            Call LblTextchk()
            m_sheetView = Nothing
        End If
    End Sub
    Private Sub InviteUserAdd(ByVal Row As Integer)
        Dim m_Spr = If(TabControlList.SelectedTabIndex = 0, SprUserlist, SprUserlistbuseo)
        Dim Uid As String
        Dim UserName As String
        Dim m_sheetView = m_Spr.Sheets(0)
        If m_Spr.Name = SprUserlist.Name Then
            Uid = CStr(m_sheetView.Cells(Row, 1).Value)
            UserName = CStr(m_sheetView.Cells(Row, 2).Value)
        Else
            ' The department list has no separate ID, so the computer name serves as both ID and
            ' display name.
            Uid = CStr(m_sheetView.Cells(Row, m_sheetView.Columns("컴퓨터이름").Index).Value)
            UserName = CStr(m_sheetView.Cells(Row, m_sheetView.Columns("컴퓨터이름").Index).Value)
        End If
        m_sheetView = Nothing
        Dim ExitCheck As Boolean = False
        Dim m_SprListview = SprInvitelist.Sheets(0)
        Dim cRow As Integer
        For r = 0 To m_SprListview.RowCount - 1
            ' Column 0 holds the ID, so an ID already in the list is not added twice.
            If Uid = m_SprListview.Cells(r, 0).Value Then
                ExitCheck = True
                Exit For
            End If
        Next
        If ExitCheck = False Then
            m_SprListview.RowCount += 1
            cRow = m_SprListview.RowCount - 1

            m_SprListview.Cells(cRow, 0).Value = Uid
            m_SprListview.Cells(cRow, 1).Value = UserName
        End If
        m_SprListview = Nothing
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Call 선택이동ToolStripMenuItem_Click(선택이동, Nothing)
    End Sub

    Private Sub SprUserlist_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprUserlist.CellClick
        If e.Button = MouseButtons.Left And e.ColumnHeader = True Then
            Dim m_sheetView = SprUserlist.Sheets(0)
            ' The header tagged "0" is the check column; clicking it inverts every row's check
            ' instead of selecting all.
            If CStr(m_sheetView.ColumnHeader.Columns(e.Column).Tag) = "0" Then
                For r = 0 To m_sheetView.RowCount - 1
                    If m_sheetView.Cells(r, 0).Value = False Then
                        m_sheetView.Cells(r, 0).Value = True
                    Else
                        m_sheetView.Cells(r, 0).Value = False
                    End If
                Next
            Else
                ' Any other header sorts the list.
                SpreadSort(SprUserlist, e)
            End If
            m_sheetView = Nothing
        ElseIf e.Button = MouseButtons.Right Then
            CmsMenu.Show(Cursor.Position)
        End If
    End Sub

    Private Sub SprInvitelist_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SprInvitelist.ButtonClicked
        Dim m_sheetView = SprInvitelist.Sheets(0)
        ' Removes the row at ActiveRowIndex, whichever kind of row it is.
        m_sheetView.RemoveRows(m_sheetView.ActiveRowIndex, 1)
        Call LblTextchk()
    End Sub

    Private Sub 초대목록전체삭제_Click(sender As Object, e As EventArgs) Handles 초대목록전체삭제.Click
        Dim m_sheetView = SprInvitelist.Sheets(0)
        Dim RwoCount As Integer
        If m_sheetView.RowCount = 0 Then
            Exit Sub
        End If
        For r = 0 To m_sheetView.RowCount - 1
            ' Existing participants are the only rows whose name cell spans two columns; counting
            ' them gives how many rows to keep.
            If m_sheetView.Cells(r, m_sheetView.Columns("사용자이름").Index).ColumnSpan = 2 Then
                RwoCount += 1
            End If
        Next
        ' Truncating to that count keeps only the leading rows, which holds because existing
        ' participants are added before any new invitee.
        m_sheetView.RowCount = RwoCount
        m_sheetView = Nothing
        Call LblTextchk()
    End Sub
    Private Sub LblTextchk()
        Dim m_sheetview = SprInvitelist.Sheets(0)
        ' The hint label shows only for a fully empty list, even when OK is disabled.
        If m_sheetview.RowCount = 0 Then
            LblText.Visible = True
        Else
            LblText.Visible = False
        End If
        Dim inviterow As Integer
        For r = 0 To m_sheetview.RowCount - 1
            ' Only rows without the two-column span are new invitees, so OK stays disabled while
            ' the list holds nothing but existing participants.
            If m_sheetview.Cells(r, m_sheetview.Columns("사용자이름").Index).ColumnSpan <> 2 Then
                inviterow += 1
            End If
        Next
        If inviterow = 0 Then
            BtnOk.Enabled = False
        Else
            BtnOk.Enabled = True
        End If
        m_sheetview = Nothing
    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim m_sheetView = SprInvitelist.Sheets(0)
        InviteAdd = False
        If m_sheetView.RowCount = 0 Then
            Call Msg("초대한 상대가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim NewChat = New frmChatting
        Dim m_ExistAuto As Integer '기존 스레드가 존재할때 받아오는 값
        If Not ComChatGubun Then '사용자 초대
            Dim lUsrR As userRecord
            ' A single row means a one-to-one chat; an earlier chat with the same person reuses
            ' its number.
            If m_sheetView.RowCount = 1 Then
                NewChat.GroupChatting = False
                lUsrR = New userRecord
                lUsrR.ID = CStr(m_sheetView.Cells(0, 0).Value)
                lUsrR.Name = CStr(m_sheetView.Cells(0, 1).Value)
                If ChatExistchk(Me.CurrentUser.ID, lUsrR.ID, m_ExistAuto, False) Then NewChat.ChlAuto = m_ExistAuto
                ' When a window with this number and mode is already open, no new window is shown.
                If Not modChat.FormFind(NewChat.ChlAuto & "&" & NewChat.GroupChatting, "frmChatting", True) Then
                    NewChat.ActiveControl = NewChat.TxtChat
                    NewChat.ComChatGubun = ComChatGubun
                    NewChat.LocalUserRecord = Me.CurrentUser
                    NewChat.OtherUserRecord = lUsrR
                    NewChat.Show()
                End If
            ElseIf m_sheetView.RowCount > 1 Then
                Dim InviteID(m_sheetView.RowCount - 1) As String
                Dim InviteName(m_sheetView.RowCount - 1) As String
                For r = 0 To m_sheetView.RowCount - 1
                    InviteID(r) = CStr(m_sheetView.Cells(r, 0).Value)
                    InviteName(r) = CStr(m_sheetView.Cells(r, 1).Value)
                Next
                NewChat.GroupChatting = True
                '초대 소속 선택 0, 기존 1
                NewChat.GroupInviteChat = True
                NewChat.ComChatGubun = ComChatGubun
                NewChat.InviteID = InviteID
                NewChat.InviteName = InviteName
                NewChat.LocalUserRecord = Me.CurrentUser
                NewChat.Show()
            End If
        Else '컴퓨터 초대
            Dim lComR As modChat.ComputerRecord
            If m_sheetView.RowCount = 1 Then
                NewChat.GroupChatting = False
                lComR = New modChat.ComputerRecord
                lComR.Name = CStr(m_sheetView.Cells(0, 0).Value)
                If ChatExistchk(Me.CurrentComputer.Name, lComR.Name, m_ExistAuto, ComChatGubun) Then NewChat.ChlAuto = m_ExistAuto
                If Not modChat.FormFind(NewChat.ChlAuto & "&" & NewChat.GroupChatting, "frmChatting", True) Then
                    NewChat.ActiveControl = NewChat.TxtChat
                    NewChat.ComChatGubun = ComChatGubun
                    NewChat.LocalComputerRecord = Me.CurrentComputer
                    NewChat.OtherComputerRecord = lComR
                    NewChat.Show()
                    InviteAdd = True
                End If
            ElseIf m_sheetView.RowCount > 1 Then
                Dim InviteID(m_sheetView.RowCount - 1) As String
                Dim InviteName(m_sheetView.RowCount - 1) As String
                Dim InviteAddCheck(m_sheetView.RowCount - 1) As Boolean
                For r = 0 To m_sheetView.RowCount - 1
                    InviteID(r) = CStr(m_sheetView.Cells(r, 0).Value)
                    InviteName(r) = CStr(m_sheetView.Cells(r, 1).Value)
                    ' True marks a newly invited computer and False an existing participant; the
                    ' chat window receives this array.
                    InviteAddCheck(r) = If(m_sheetView.Cells(r, m_sheetView.Columns("사용자이름").Index).ColumnSpan = 2, False, True)
                Next
                With NewChat
                    .GroupChatting = True
                    '초대 소속 선택 0, 기존 1
                    .GroupInviteChat = True
                    .ComChatGubun = ComChatGubun

                    If InviteID.Length = 0 Then
                        .ChlAuto = 0
                    ElseIf GroupChatting = False Then
                        .ChlAuto = 0
                    Else
                        .ChlAuto = ExistAuto
                    End If

                    .InviteID = InviteID
                    .InviteName = InviteName
                    .InviteAddCheck = InviteAddCheck
                    .InviteAdd = True
                    .LocalComputerRecord = Me.CurrentComputer
                    .Show()
                    InviteAdd = True
                End With
            End If
        End If
        m_sheetView = Nothing
        Me.Close()
    End Sub

    Private Sub TxtUserSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUserSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not ComChatGubun Then '사용자 초대
                Call InviteUserList(TxtUserSearch.Text)
            Else
                Call InviteComList(TxtUserSearch.Text, False)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape only clears the box; the list is reloaded on the next Enter.
            TxtUserSearch.Text = ""
        End If
    End Sub

    Private Sub SprUserlistbuseo_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles SprUserlistbuseo.ButtonClicked
        ' Header clicks arrive with a negative row and are ignored.
        If e.Row < 0 Then Exit Sub
        Dim m_sheetView = SprUserlistbuseo.Sheets(0)
        Dim cX = e.Column
        If cX = m_sheetView.Columns("부서").Index Then
            Dim tempBChecked As Boolean = False
            '버튼 클릭 이벤트에서 Value값은 이전 상태를 유지하므로 False => True로 바뀐 것
            '옆에 셀의 값이 True이면 선택된 거지만 버튼을 클리하여 선택이 되었으므로 False로 인식 따라서 TEMP = false
            '버튼 클릭 이벤트가 아니라 다른 클릭이벤트에서 체크를 하게 된다면 옆에 셀이 트루라면 자신도 트루로 판단하게 될 것이다.
            If m_sheetView.Cells(e.Row, e.Column).Value = True Then tempBChecked = True
            Dim strDeptCode = Trim(m_sheetView.Cells(e.Row, m_sheetView.Columns("부서코드").Index).Text)
            ' Rows without a department code are not department rows, so nothing is checked.
            If Trim(strDeptCode) = "" Then Exit Sub
            Call modChat.subItemChecked(SprUserlistbuseo, SprUserlistbuseo.ActiveSheetIndex, e.Row, strDeptCode, tempBChecked)
        ElseIf cX = m_sheetView.Columns("0").Index Then
            Dim mSheet As SheetView = SprUserlistbuseo.Sheets(0)
            ' A checkbox in column 2 marks a group header; the rows below it up to the next row
            ' with a cell type in column 2 belong to it.
            If TypeOf (mSheet.Cells(e.Row, 2).CellType) Is CheckBoxCellType Then
                For r = e.Row + 1 To mSheet.RowCount - 1
                    If Not (mSheet.Cells(r, 2).CellType Is Nothing) Then
                        Exit For
                    End If
                    ' Each member's check is inverted rather than set to match the header.
                    If mSheet.Cells(r, 1).Value = True Then
                        mSheet.Cells(r, 1).Value = False
                    Else
                        mSheet.Cells(r, 1).Value = True
                    End If
                Next
            End If
            mSheet = Nothing
        End If
        m_sheetView = Nothing
    End Sub
    Private Sub SprUserlistbuseo_CellClick(sender As Object, e As CellClickEventArgs) Handles SprUserlistbuseo.CellClick

        ' Only the column 1 header toggles checks on this list; other header clicks do nothing
        ' here.
        If e.Button = MouseButtons.Left And e.Column = 1 And e.ColumnHeader = True Then
            Dim m_sheetView = SprUserlistbuseo.Sheets(0)
            If CStr(m_sheetView.ColumnHeader.Columns(e.Column).Tag) = "0" Then
                For r = 0 To m_sheetView.RowCount - 1
                    ' Like the full list, this inverts each row's check.
                    If m_sheetView.Cells(r, 1).Value = False Then
                        m_sheetView.Cells(r, 1).Value = True
                    Else
                        m_sheetView.Cells(r, 1).Value = False
                    End If
                Next
            End If
            m_sheetView = Nothing
        ElseIf e.Button = MouseButtons.Right Then
            ' The right-clicked row becomes active before the menu opens.
            SprUserlistbuseo.Sheets(0).ActiveRowIndex = e.Row
            CmsMenu.Show(Cursor.Position)
        End If
    End Sub
End Class
