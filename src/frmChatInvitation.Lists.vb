' Fills the chat invitation form's candidate lists and handles its bulk select, clear and move
' commands. On load, ComChatGubun picks the source: False lists staff from the member table into
' SprUserlist, while True lists computers into SprUserlist and also builds a grouped,
' department-by-department sheet in SprUserlistbuseo. The menu handlers act on the spread of the
' selected tab. They use column 0 as the checkbox on SprUserlist and column 1 on SprUserlistbuseo.
' Moving everything passes each row index to InviteUserAdd and then calls LblTextchk.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmChatInvitation
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub frmChatInvitation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SpreadSetCursor(Me) '화면에 존재하는 SukFpSpread에 대해 지정한 커서로 변경
        '마우스 포인트 변경

        If ComChatGubun = False Then
            InviteUserList()
        Else
            InviteComList("", True)
            InviteComListBuseo()

        End If
    End Sub

    ''' <summary>
    ''' Lists members other than the current user, optionally filtered by a name fragment, sorted by
    ''' name.
    ''' </summary>
    Private Sub InviteUserList(Optional Username As String = "")
        '사용자 목록 불러오기
        Dim SelectSql As String
        ' user_jungji is compared as text against this yyyyMMdd string, so only members whose
        ' value sorts after today are listed.
        Dim sdate As String = Format(Date.Today, "yyyyMMdd")
        Dim MyTable As DataTable
        ' The department column is user_bu, three spaces, then the kt_myung of the kt row whose
        ' code is '18' followed by user_bu. If no such row exists, MySQL's CONCAT returns NULL for
        ' the whole column.
        SelectSql = " SELECT user_id, user_name, CONCAT(user_bu,'   ',  (select kt_myung FROM kt where kt_code =CONCAT('18',user_bu))) buseo FROM member WHERE user_jungji > '" & sdate & "' AND user_id <> '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CurrentUser.ID & "") & "' "


        If Username <> "" Then
            SelectSql = SelectSql & " AND user_name LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Username) & "%' "
        End If

        SelectSql = SelectSql & " ORDER BY user_name ASC"
        MyTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)

        ' An empty result empties the sheet, so a search with no match lists nobody.
        If MyTable.Rows.Count = 0 Then
            SprUserlist.Sheets(0).RowCount = 0
            MyTable.Dispose()
            MyTable = Nothing

            Exit Sub
        End If

        Dim mySheet As FarPoint.Win.Spread.SheetView = SprUserlist.Sheets(0)
        ' Old rows are cleared before resizing, so text from a previous search is not left behind.
        mySheet.ClearRange(0, 0, mySheet.RowCount - 1, mySheet.ColumnCount - 1, True)
        mySheet.RowCount = MyTable.Rows.Count

        Dim i As Integer = 0

        SprUserlist.SuspendLayout()
        For Each MyRow As DataRow In MyTable.Rows
            ' Processes pending window messages for each row, so other events can run while the
            ' sheet is only partly filled.
            Application.DoEvents()

            mySheet.Cells(i, 1).Text = Trim(MyRow("user_id"))
            mySheet.Cells(i, 2).Text = Trim(MyRow("user_name"))
            mySheet.Cells(i, 3).Text = Trim(MyRow("buseo"))

            i += 1
        Next MyRow

        ' Runs after every row is written and before layout resumes.
        Call ExistUserlistAdd()

        SprUserlist.ResumeLayout()

        mySheet = Nothing
        MyTable.Dispose()
        MyTable = Nothing
    End Sub

    ''' <summary>
    ''' Lists every computer except this one, optionally filtered by name. Passing ExistUserAdd as
    ''' False skips ExistUserlistAdd.
    ''' </summary>
    Private Sub InviteComList(Optional Username As String = "", Optional ExistUserAdd As Boolean = True)
        '부서 컴퓨터 목록
        Dim SelectSql As String
        Dim MyTable As DataTable
        SelectSql = " SELECT computer_name, computer_bigo FROM computer WHERE computer_name <> '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(COMNAME & "") & "' "

        If Username <> "" Then
            SelectSql = SelectSql & " AND computer_name LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Username) & "%' "
        End If

        SelectSql = SelectSql & " ORDER BY computer_name ASC "
        MyTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)

        ' As with the staff list, no match empties the sheet.
        If MyTable.Rows.Count = 0 Then
            SprUserlist.Sheets(0).RowCount = 0
            MyTable.Dispose()
            MyTable = Nothing
            Exit Sub
        End If

        Dim mySheet As FarPoint.Win.Spread.SheetView = SprUserlist.Sheets(0)
        mySheet.ClearRange(0, 0, mySheet.RowCount - 1, mySheet.ColumnCount - 1, True)
        mySheet.RowCount = MyTable.Rows.Count


        Dim i As Integer = 0
        Dim BuCodes As String
        SprUserlist.SuspendLayout()
        For Each MyRow As DataRow In MyTable.Rows
            Application.DoEvents()
            ' The department code is the first two characters of computer_bigo. Appending "" turns
            ' a DBNull into an empty string.
            BuCodes = Strings.Left(Trim(MyRow("computer_bigo") & ""), 2)


            mySheet.Cells(i, 1).Text = Trim(MyRow("computer_name"))

            ' The computer name fills both the ID column and the name column.
            mySheet.Cells(i, 2).Text = Trim(MyRow("computer_name"))

            ' A blank code leaves column 3 empty and BuseoSeek is not called.
            If Trim(BuCodes) <> "" Then
                mySheet.Cells(i, 3).Text = BuCodes & " " & BuseoSeek(BuCodes)

            End If

            i += 1
        Next MyRow

        If ExistUserAdd = True Then Call ExistUserlistAdd()
        SprUserlist.ResumeLayout()
        mySheet = Nothing
        MyTable.Dispose()
        MyTable = Nothing
    End Sub

    ''' <summary>
    ''' Sorting by the two-character code keeps each department's computers together, so one pass
    ''' can add a header row whenever the code changes. For example, A(01), B(01), C(02) give five
    ''' rows: header 01, A, B, header 02, C.
    ''' </summary>
    Private Sub InviteComListBuseo()
        '부서 컴퓨터 목록

        Dim SelectSql As String
        SelectSql = ""
        SelectSql = " SELECT computer_name, computer_bigo FROM computer WHERE computer_name <> '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(COMNAME & "") & "' "
        SelectSql = SelectSql & " ORDER BY LEFT(computer_bigo, 2) ASC "

        Dim MyTable As DataTable
        MyTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)

        ' Unlike the other lists, an empty result leaves this sheet's existing rows untouched.
        If MyTable.Rows.Count = 0 Then
            MyTable.Dispose()
            MyTable = Nothing
            Exit Sub
        End If

        Dim mySheetbuseo As FarPoint.Win.Spread.SheetView = SprUserlistbuseo.Sheets(0)
        Dim BuCode As String = ""
        Dim BuCodenow As String
        Dim UserCom As String

        SprUserlistbuseo.SuspendLayout()

        Dim RowIndex As Integer = 0
        mySheetbuseo.RowCount = MyTable.Rows.Count
        For Each MyRow As DataRow In MyTable.Rows
            UserCom = Trim(MyRow("computer_name"))
            BuCodenow = Strings.Left(Trim(MyRow("computer_bigo") & ""), 2)
            ' The row count grows as rows are written, which replaces the earlier count that left
            ' no room for header rows.
            mySheetbuseo.RowCount = RowIndex + 1
            ' BuCode starts empty, so computers whose code is blank sort first and get no header
            ' row.
            If Trim(BuCode) <> Trim(BuCodenow) Then
                Dim CheckCell As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                CheckCell.Caption = buCodeNameSeek(BuCodenow)

                CheckCell.Picture.False = My.Resources.out_minuscol
                CheckCell.Picture.True = My.Resources.out_pluscol
                mySheetbuseo.Cells(RowIndex, 2).CellType = CheckCell
                mySheetbuseo.Cells(RowIndex, 2).Value = True
                ' The header row keeps its department code in column 7, and its checkbox starts
                ' True.
                mySheetbuseo.Cells(RowIndex, 7).Value = BuCodenow

                RowIndex += 1
                mySheetbuseo.RowCount = RowIndex + 1
                BuCode = BuCodenow
            End If
            ' Computer rows start hidden beneath their header.
            mySheetbuseo.Rows(RowIndex).Visible = False
            mySheetbuseo.Cells(RowIndex, mySheetbuseo.Columns("컴퓨터이름").Index).Value = UserCom
            mySheetbuseo.Cells(RowIndex, mySheetbuseo.Columns("부서코드").Index).Value = BuCodenow

            RowIndex = RowIndex + 1
        Next MyRow




        SprUserlistbuseo.ResumeLayout()
        mySheetbuseo = Nothing
        MyTable.Dispose()
        MyTable = Nothing
    End Sub

    Private Sub 전체선택ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 전체선택.Click
        '사용자 전체 선택
        Dim targetSpread As FarPoint.Win.Spread.FpSpread = If(TabControlList.SelectedTabIndex() = 0, SprUserlist, SprUserlistbuseo)
        ' Every row is set, including hidden rows and department header rows.
        For i = 0 To targetSpread.Sheets(0).RowCount - 1
            '초대 목록 전체 선택
            targetSpread.Sheets(0).Cells(i, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = True
        Next
    End Sub

    Private Sub 전체취소ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 전체취소.Click
        '사용자 선택 취소
        Dim targetSpread As FarPoint.Win.Spread.FpSpread = If(TabControlList.SelectedTabIndex() = 0, SprUserlist, SprUserlistbuseo)
        ' Clears the same checkbox column that select-all sets, on every row.
        For i = 0 To targetSpread.Sheets(0).RowCount - 1

            '초대 목록 전체 선택 취소
            targetSpread.Sheets(0).Cells(i, If(targetSpread.Name <> SprUserlist.Name, 1, 0)).Value = False
        Next
    End Sub

    Private Sub 전체이동ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 전체이동.Click
        '사용자 전체 선택 이동

        Dim targetSpread As FarPoint.Win.Spread.FpSpread = If(TabControlList.SelectedTabIndex() = 0, SprUserlist, SprUserlistbuseo)
        Dim mySheet As FarPoint.Win.Spread.SheetView
        If targetSpread.Name = SprUserlist.Name Then
            mySheet = SprUserlist.Sheets(0)
            If Msg("사용자 전체를 선택하시겠습니까?" & vbCrLf & "(원하는 사용자만 선택 시, 체크박스를 체크 후 이동해 주세요)", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' Every row is unticked and passed to InviteUserAdd, whether or not it was
                ' checked.
                For i As Integer = 0 To mySheet.RowCount - 1
                    DoEvents(100)
                    mySheet.Cells(i, 0).Value = False
                    InviteUserAdd(i)
                Next i
            End If
        Else '부서 간 선택
            mySheet = SprUserlistbuseo.Sheets(0)
            If Msg("사용자 전체를 선택하시겠습니까?" & vbCrLf & "(원하는 사용자만 선택 시, 체크박스를 체크 후 이동해 주세요)", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                For i As Integer = 0 To mySheet.RowCount - 1
                    DoEvents(100)


                    mySheet.Cells(i, 1).Value = False
                    ' Department header rows have no computer name, so only computer rows are
                    ' passed to InviteUserAdd.
                    If mySheet.Cells(i, mySheet.Columns("컴퓨터이름").Index).Value <> "" Then


                        InviteUserAdd(i)
                    End If
                Next i
            End If

        End If

        mySheet = Nothing

        ' Runs after either branch, even when the confirmation is declined.
        Call LblTextchk()
    End Sub
End Class
