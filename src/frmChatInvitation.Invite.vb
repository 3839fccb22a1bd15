' Builds the chat invitation list and starts the chat from it. Rows checked in the user grid
' (SprUserlist) or the department grid (SprUserlistbuseo) are copied into SprInvitelist, and BtnOk
' turns that list into a one-to-one or group frmChatting window. A row for someone already in the
' chat is marked by a ColumnSpan of 2 on its 사용자이름 cell. The clear-all handler, LblTextchk and the
' computer group path all read that mark to tell existing members from new invitees. ComChatGubun
' picks user records or computer records throughout, and each handler that edits the invite list
' calls LblTextchk afterwards.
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

    ''' <summary>
    ''' Copies every checked row of the visible grid into the invite list, then unchecks it. BtnAdd
    ''' runs the same path.
    ''' </summary>
    Private Sub 선택이동ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 선택이동.Click
        ' InviteUserAdd makes the same tab-index choice on its own, so both read the same grid
        ' only while the selected tab stays unchanged during the loop.
        Dim targetSpread As FpSpread = If(TabControlList.SelectedTabIndex = 0, SprUserlist, SprUserlistbuseo)
        Dim mySheet = targetSpread.Sheets(0)
        For r = 0 To mySheet.RowCount - 1
            If targetSpread.Name = SprUserlist.Name Then
                ' The check box is column 0 in SprUserlist and column 1 in the department grid.
                If mySheet.Cells(r, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = True Then
                    Call InviteUserAdd(r)
                    mySheet.Cells(r, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = False
                End If
            Else
                If mySheet.Cells(r, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = True Then
                    ' A department-grid row with an empty 컴퓨터이름 is unchecked but never added to
                    ' the list.
                    If mySheet.Cells(r, mySheet.Columns("컴퓨터이름").Index).Value <> "" Then Call InviteUserAdd(r)
                    mySheet.Cells(r, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = False
                End If
            End If
        Next
        mySheet = Nothing
        Call LblTextchk()
    End Sub
    ''' <summary>
    ''' Adds the current chat's other participants to the invite list as pre-existing rows. This
    ''' only happens when ExistAuto is nonzero.
    ''' </summary>
    Private Sub ExistUserlistAdd()
        Dim LocalID As String
        ' The local entry is skipped, so it must be compared by user ID in user mode and by
        ' computer name in computer mode.
        LocalID = If(Not ComChatGubun, CurrentUser.ID, CurrentComputer.Name)
        Dim cRow As Integer
        If ExistAuto <> 0 Then
            Dim mySheet = SprInvitelist.Sheets(0)
            If ExistUserID.Length >= 1 Then
                For i = 0 To ExistUserID.Length - 1
                    If ExistUserID(i) <> LocalID Then
                        mySheet.RowCount += 1
                        cRow = mySheet.RowCount - 1
                        mySheet.Cells(cRow, mySheet.Columns("사용자ID").Index).Value = ExistUserID(i)
                        mySheet.Cells(cRow, mySheet.Columns("사용자이름").Index).Value = ExistUserName(i)
                        ' The two-column span is the marker that tells existing participants apart
                        ' from newly invited rows elsewhere in this class.
                        mySheet.Cells(cRow, mySheet.Columns("사용자이름").Index).ColumnSpan = 2
                    End If
                Next
            End If
            Call LblTextchk()
            mySheet = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Reads the ID and display name from the given row of the visible grid and appends them to the
    ''' invite list unless that ID is already in column 0.
    ''' </summary>
    Private Sub InviteUserAdd(ByVal Row As Integer)
        Dim targetSpread = If(TabControlList.SelectedTabIndex = 0, SprUserlist, SprUserlistbuseo)
        Dim Uid As String
        Dim UserName As String
        Dim mySheet = targetSpread.Sheets(0)
        If targetSpread.Name = SprUserlist.Name Then
            Uid = CStr(mySheet.Cells(Row, 1).Value)
            UserName = CStr(mySheet.Cells(Row, 2).Value)
        Else
            ' A department-grid row supplies its 컴퓨터이름 as both the ID and the name.
            Uid = CStr(mySheet.Cells(Row, mySheet.Columns("컴퓨터이름").Index).Value)
            UserName = CStr(mySheet.Cells(Row, mySheet.Columns("컴퓨터이름").Index).Value)
        End If
        mySheet = Nothing
        Dim AlreadyListed As Boolean = False
        Dim InviteSheet = SprInvitelist.Sheets(0)
        Dim cRow As Integer
        For r = 0 To InviteSheet.RowCount - 1
            ' A duplicate is skipped silently, so checking the same person twice leaves one row.
            If Uid = InviteSheet.Cells(r, 0).Value Then
                AlreadyListed = True
                Exit For
            End If
        Next
        If AlreadyListed = False Then
            InviteSheet.RowCount += 1
            cRow = InviteSheet.RowCount - 1

            InviteSheet.Cells(cRow, 0).Value = Uid
            InviteSheet.Cells(cRow, 1).Value = UserName
        End If
        InviteSheet = Nothing
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Call 선택이동ToolStripMenuItem_Click(선택이동, Nothing)
    End Sub

    Private Sub SprUserlist_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprUserlist.CellClick
        If e.Button = MouseButtons.Left And e.ColumnHeader = True Then
            Dim mySheet = SprUserlist.Sheets(0)
            ' The header tagged "0" inverts each row separately instead of setting all rows. For
            ' example, rows True, False become False, True.
            If CStr(mySheet.ColumnHeader.Columns(e.Column).Tag) = "0" Then
                For r = 0 To mySheet.RowCount - 1
                    If mySheet.Cells(r, 0).Value = False Then
                        mySheet.Cells(r, 0).Value = True
                    Else
                        mySheet.Cells(r, 0).Value = False
                    End If
                Next
            Else
                SpreadSort(SprUserlist, e)
            End If
            mySheet = Nothing
        ElseIf e.Button = MouseButtons.Right Then
            ' A right-click anywhere on the grid opens CmsMenu, whose 선택이동 item adds the checked
            ' rows.
            CmsMenu.Show(Cursor.Position)
        End If
    End Sub

    Private Sub SprInvitelist_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SprInvitelist.ButtonClicked
        Dim mySheet = SprInvitelist.Sheets(0)
        ' The row removed is the sheet's active row, taken as the row whose button was clicked.
        mySheet.RemoveRows(mySheet.ActiveRowIndex, 1)
        Call LblTextchk()
    End Sub

    ''' <summary>
    ''' Clears the newly invited rows but keeps the pre-existing ones.
    ''' </summary>
    Private Sub 초대목록전체삭제_Click(sender As Object, e As EventArgs) Handles 초대목록전체삭제.Click
        Dim mySheet = SprInvitelist.Sheets(0)
        Dim ExistingCount As Integer
        If mySheet.RowCount = 0 Then
            Exit Sub
        End If
        For r = 0 To mySheet.RowCount - 1
            If mySheet.Cells(r, mySheet.Columns("사용자이름").Index).ColumnSpan = 2 Then
                ExistingCount += 1
            End If
        Next
        ' Truncating keeps the first ExistingCount rows, so existing members survive only while
        ' they sit at the top. For example, 2 existing rows and 3 invited rows give RowCount 5,
        ' which drops to 2.
        mySheet.RowCount = ExistingCount
        mySheet = Nothing
        Call LblTextchk()
    End Sub
    ''' <summary>
    ''' Shows LblText only for an empty list. Enables BtnOk only when at least one row lacks the
    ''' existing-member span, so a list holding only existing members cannot be confirmed.
    ''' </summary>
    Private Sub LblTextchk()
        Dim mySheet = SprInvitelist.Sheets(0)
        If mySheet.RowCount = 0 Then
            LblText.Visible = True
        Else
            LblText.Visible = False
        End If
        Dim inviterow As Integer
        For r = 0 To mySheet.RowCount - 1
            If mySheet.Cells(r, mySheet.Columns("사용자이름").Index).ColumnSpan <> 2 Then
                inviterow += 1
            End If
        Next
        If inviterow = 0 Then
            BtnOk.Enabled = False
        Else
            BtnOk.Enabled = True
        End If
        mySheet = Nothing
    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim mySheet = SprInvitelist.Sheets(0)
        ' InviteAdd stays False unless a computer-mode chat window is actually shown.
        InviteAdd = False
        If mySheet.RowCount = 0 Then
            Call Msg("초대한 상대가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim NewChat = New frmChatting
        Dim ExistChlAuto As Integer '기존 스레드가 존재할때 받아오는 값
        If Not ComChatGubun Then '사용자 초대
            Dim lUsrR As userRecord
            ' A single row opens a one-to-one chat, and several rows open a group chat.
            If mySheet.RowCount = 1 Then
                NewChat.GroupChatting = False
                lUsrR = New userRecord
                lUsrR.ID = CStr(mySheet.Cells(0, 0).Value)
                lUsrR.Name = CStr(mySheet.Cells(0, 1).Value)
                ' When ChatExistchk finds an earlier chat, its channel number goes into ChlAuto
                ' before the lookup key is built.
                If ChatExistchk(Me.CurrentUser.ID, lUsrR.ID, ExistChlAuto, False) Then NewChat.ChlAuto = ExistChlAuto
                ' The key has the form ChlAuto&GroupChatting, such as "15&False". The window is
                ' configured and shown only when FormFind reports no match for that key.
                If Not modChat.FormFind(NewChat.ChlAuto & "&" & NewChat.GroupChatting, "frmChatting", True) Then
                    NewChat.ActiveControl = NewChat.TxtChat
                    NewChat.ComChatGubun = ComChatGubun
                    NewChat.LocalUserRecord = Me.CurrentUser
                    NewChat.OtherUserRecord = lUsrR
                    NewChat.Show()
                End If
            ElseIf mySheet.RowCount > 1 Then
                ' The arrays are sized RowCount - 1 because VB array bounds are upper indexes,
                ' which gives one slot per row.
                Dim InviteID(mySheet.RowCount - 1) As String
                Dim InviteName(mySheet.RowCount - 1) As String
                For r = 0 To mySheet.RowCount - 1
                    InviteID(r) = CStr(mySheet.Cells(r, 0).Value)
                    InviteName(r) = CStr(mySheet.Cells(r, 1).Value)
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
            If mySheet.RowCount = 1 Then
                NewChat.GroupChatting = False
                lComR = New modChat.ComputerRecord
                lComR.Name = CStr(mySheet.Cells(0, 0).Value)
                If ChatExistchk(Me.CurrentComputer.Name, lComR.Name, ExistChlAuto, ComChatGubun) Then NewChat.ChlAuto = ExistChlAuto
                If Not modChat.FormFind(NewChat.ChlAuto & "&" & NewChat.GroupChatting, "frmChatting", True) Then
                    NewChat.ActiveControl = NewChat.TxtChat
                    NewChat.ComChatGubun = ComChatGubun
                    NewChat.LocalComputerRecord = Me.CurrentComputer
                    NewChat.OtherComputerRecord = lComR
                    NewChat.Show()
                    InviteAdd = True
                End If
            ElseIf mySheet.RowCount > 1 Then
                Dim InviteID(mySheet.RowCount - 1) As String
                Dim InviteName(mySheet.RowCount - 1) As String
                Dim InviteAddCheck(mySheet.RowCount - 1) As Boolean
                For r = 0 To mySheet.RowCount - 1
                    InviteID(r) = CStr(mySheet.Cells(r, 0).Value)
                    InviteName(r) = CStr(mySheet.Cells(r, 1).Value)
                    ' True marks a newly invited computer, and False marks one already in the
                    ' chat.
                    InviteAddCheck(r) = (mySheet.Cells(r, mySheet.Columns("사용자이름").Index).ColumnSpan <> 2)
                Next
                With NewChat
                    .GroupChatting = True
                    '초대 소속 선택 0, 기존 1
                    .GroupInviteChat = True
                    .ComChatGubun = ComChatGubun

                    ' The unqualified GroupChatting inside this With block is this form's own
                    ' property, not NewChat's. A non-group form therefore starts a new channel
                    ' (0), while a group form reuses ExistAuto.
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
        mySheet = Nothing
        ' The invitation form closes after any successful path. Only the empty-list message leaves
        ' it open.
        Me.Close()
    End Sub

    Private Sub TxtUserSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUserSearch.KeyDown
        ' Enter searches users or computers depending on ComChatGubun, and Escape only clears the
        ' text box.
        If e.KeyCode = Keys.Enter Then
            If Not ComChatGubun Then '사용자 초대
                Call InviteUserList(TxtUserSearch.Text)
            Else
                Call InviteComList(TxtUserSearch.Text, False)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            TxtUserSearch.Text = ""
        End If
    End Sub

    Private Sub SprUserlistbuseo_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles SprUserlistbuseo.ButtonClicked
        ' A negative row is a header click and is ignored.
        If e.Row < 0 Then Exit Sub
        Dim mySheet = SprUserlistbuseo.Sheets(0)
        Dim cX = e.Column
        If cX = mySheet.Columns("부서").Index Then
            Dim WasChecked As Boolean = False
            '버튼 클릭 이벤트에서 Value값은 이전 상태를 유지하므로 False => True로 바뀐 것
            '옆에 셀의 값이 True이면 선택된 거지만 버튼을 클리하여 선택이 되었으므로 False로 인식 따라서 WasChecked = false
            '버튼 클릭 이벤트가 아니라 다른 클릭이벤트에서 체크를 하게 된다면 옆에 셀이 트루라면 자신도 트루로 판단하게 될 것이다.
            If mySheet.Cells(e.Row, e.Column).Value = True Then WasChecked = True
            ' A row without a department code cannot be propagated, so nothing changes.
            Dim strDeptCode = Trim(mySheet.Cells(e.Row, mySheet.Columns("부서코드").Index).Text)
            If Trim(strDeptCode) = "" Then Exit Sub
            Call modChat.subItemChecked(SprUserlistbuseo, SprUserlistbuseo.ActiveSheetIndex, e.Row, strDeptCode, WasChecked)
        ElseIf cX = mySheet.Columns("0").Index Then
            ' A row whose column 2 is a check box acts as a group start. The loop inverts column 1
            ' for the rows below it and stops at the first row whose column 2 has any cell type.
            If TypeOf (mySheet.Cells(e.Row, 2).CellType) Is CheckBoxCellType Then
                For r = e.Row + 1 To mySheet.RowCount - 1
                    If Not (mySheet.Cells(r, 2).CellType Is Nothing) Then
                        Exit For
                    End If
                    If mySheet.Cells(r, 1).Value = True Then
                        mySheet.Cells(r, 1).Value = False
                    Else
                        mySheet.Cells(r, 1).Value = True
                    End If
                Next
            End If
        End If
        mySheet = Nothing
    End Sub
    Private Sub SprUserlistbuseo_CellClick(sender As Object, e As CellClickEventArgs) Handles SprUserlistbuseo.CellClick

        ' Only the header of column 1 with tag "0" inverts the check boxes. Sorting is not offered
        ' here.
        If e.Button = MouseButtons.Left And e.Column = 1 And e.ColumnHeader = True Then
            Dim mySheet = SprUserlistbuseo.Sheets(0)
            If CStr(mySheet.ColumnHeader.Columns(e.Column).Tag) = "0" Then
                For r = 0 To mySheet.RowCount - 1
                    If mySheet.Cells(r, 1).Value = False Then
                        mySheet.Cells(r, 1).Value = True
                    Else
                        mySheet.Cells(r, 1).Value = False
                    End If
                Next
            End If
            mySheet = Nothing
        ElseIf e.Button = MouseButtons.Right Then
            ' The right-clicked row becomes active before the menu opens, so a menu action on the
            ' active row sees that row.
            SprUserlistbuseo.Sheets(0).ActiveRowIndex = e.Row
            CmsMenu.Show(Cursor.Position)
        End If
    End Sub
End Class
