' This partial form class runs the memo board and its alerts inside the messenger. Board rows of
' two kinds, Gongtong (bd_gubun '0') and Buseo (bd_gubun '1'), are loaded into spread sheets,
' written through frmMemoWrite and soft-deleted by setting bd_dc. After a memo is written, its
' number is stored in each recipient's CLICKTALK row in baselist: bl_etc1 for Gongtong and bl_etc2
' for Buseo. MemoAlrimChk reads those columns and ShowLoadMemoAlert clears them once the alert has
' been shown. The class also handles the alarm toggle buttons, program exit on the exit button or
' at Windows session end, and saving and restoring control sizes.
Imports pelnodexClickDemon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports MySql.Data.MySqlClient

Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    ' Event
    Private Sub BtnAllAlrim_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles _
        BtnAllAlrim.Click,
        BtnComAllAlrim.Click,
        BtnMemoGongtongAlrim.Click,
        BtnMemoBuseoAlrim.Click
        ' One handler serves four buttons, and the sender's Name picks the branch. Each button
        ' keeps its on/off state in Tag, which is flipped here with the image swapped to match.
        ' The new value is then sent to modChat.
        Dim lButton As DevComponents.DotNetBar.ButtonX = DirectCast(sender, DevComponents.DotNetBar.ButtonX)
        Select Case lButton.Name
            Case BtnAllAlrim.Name
                If BtnAllAlrim.Tag = True Then
                    BtnAllAlrim.Image = My.Resources.alarm_02
                    BtnAllAlrim.Tag = False
                Else
                    BtnAllAlrim.Image = My.Resources.alarm_01
                    BtnAllAlrim.Tag = True
                End If
                ' The user-level toggle is keyed on CurrentUserRecord.ID with False as the last
                ' argument. The computer-level toggle below is keyed on LocalComputerRecord.Name
                ' with True.
                modChat.ChatAllAlrimOnOff(CurrentUserRecord.ID, CBool(BtnAllAlrim.Tag), False)
            Case BtnComAllAlrim.Name
                If BtnComAllAlrim.Tag = True Then
                    BtnComAllAlrim.Image = My.Resources.alarm_02
                    BtnComAllAlrim.Tag = False
                Else
                    BtnComAllAlrim.Image = My.Resources.alarm_01
                    BtnComAllAlrim.Tag = True
                End If
                modChat.ChatAllAlrimOnOff(LocalComputerRecord.Name, CBool(BtnComAllAlrim.Tag), True)
            Case BtnMemoGongtongAlrim.Name
                If BtnMemoGongtongAlrim.Tag = True Then
                    BtnMemoGongtongAlrim.Image = My.Resources.alarm_02
                    BtnMemoGongtongAlrim.Tag = False
                Else
                    BtnMemoGongtongAlrim.Image = My.Resources.alarm_01
                    BtnMemoGongtongAlrim.Tag = True
                End If
                ' Both memo toggles are keyed on the computer name, and the last argument, True or
                ' False, separates the Gongtong button from the Buseo button.
                modChat.MemoAllAlrimOnOff(LocalComputerRecord.Name, CBool(BtnMemoGongtongAlrim.Tag), True)
            Case BtnMemoBuseoAlrim.Name
                If BtnMemoBuseoAlrim.Tag = True Then
                    BtnMemoBuseoAlrim.Image = My.Resources.alarm_02
                    BtnMemoBuseoAlrim.Tag = False
                Else
                    BtnMemoBuseoAlrim.Image = My.Resources.alarm_01
                    BtnMemoBuseoAlrim.Tag = True
                End If
                modChat.MemoAllAlrimOnOff(LocalComputerRecord.Name, CBool(BtnMemoBuseoAlrim.Tag), False)
        End Select
    End Sub

    ''' <summary>
    ''' Refills MemoSpread with the undeleted board rows of one kind, newest first by bd_auto.
    ''' GongTongGubun True selects bd_gubun '0' with bd_bu '00' and ignores Buseo. False selects
    ''' bd_gubun '1' with bd_bu equal to Buseo. The Auto, Bu and ID columns carry the keys that the
    ''' double-click and context-menu handlers read back.
    ''' </summary>
    Private Sub MemoLoad(ByVal MemoSpread As FarPoint.Win.Spread.FpSpread, ByVal GongTongGubun As Boolean, ByVal Buseo As String)

        Dim lSql As String
        Dim lTable As DataTable

        Dim CellImage As New FarPoint.Win.Spread.CellType.ImageCellType

        Dim bmpOff As Bitmap = Nothing
        Dim bmpOn As Bitmap = Nothing

        ' CheckImageCellAdd fills the off and on bitmaps by reference, and they are used below for
        ' the 표시 marker column.
        CheckImageCellAdd(CellImage, bmpOff, bmpOn)

        lSql = " SELECT * FROM board WHERE "
        ' bd_dc '0' leaves out memos that MemoDelete has marked with '1'. Appending "" turns a
        ' Nothing Buseo into an empty string before it is escaped.
        lSql &= " bd_gubun = '" & IIf(GongTongGubun, "0", "1") & "' AND bd_bu = '" & IIf(GongTongGubun, "00", MySqlHelper.EscapeString(Buseo & "")) & "' AND bd_dc = '0' ORDER BY bd_auto DESC"

        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        ' With no rows the sheet is emptied, so memos from a previous load do not remain on
        ' screen.
        If lTable.Rows.Count = 0 Then
            MemoSpread.ActiveSheet.RowCount = 0
            lTable.Dispose()
            lTable = Nothing
            Exit Sub
        End If

        With MemoSpread.ActiveSheet

            MemoSpread.SuspendLayout()
            .RowCount = lTable.Rows.Count

            Dim lRowsNo As Int32
            Dim lBdAuto As Integer
            Dim lBdContent As String
            Dim lBdBuseo As String
            Dim lBdRtf As String
            Dim lBdUserId As String
            Dim lBdUserName As String
            Dim lBdYmd As String

            For lRowsNo = 0 To lTable.Rows.Count - 1

                ' Appending "" turns DBNull into an empty string before Trim, and bd_auto is then
                ' converted implicitly to Integer.
                lBdAuto = Trim(lTable.Rows(lRowsNo)("bd_auto") & "")
                ' Only the text before the first line feed is shown in the list.
                lBdContent = Split(Trim(lTable.Rows(lRowsNo)("bd_content") & ""), vbLf)(0)
                lBdBuseo = Trim(lTable.Rows(lRowsNo)("bd_bu") & "")
                lBdRtf = Trim(lTable.Rows(lRowsNo)("bd_rtf") & "")
                lBdUserId = Trim(lTable.Rows(lRowsNo)("bd_userid") & "")
                lBdUserName = Trim(lTable.Rows(lRowsNo)("bd_username") & "")
                ' The first eight characters go through Val and the pattern 0000-00-00-, and then
                ' dashes become dots. For example, "12345678" gives "1234-56-78-" and then
                ' "1234.56.78.". An empty value gives "0000.00.00.".
                lBdYmd = Replace(Format(Val(Strings.Left(Trim(lTable.Rows(lRowsNo)("bd_indate") & ""), 8)), "0000-00-00-"), "-", ".")

                ' A line longer than 35 characters is cut to 35 and gets "..." added, so a
                ' 50-character line is shown as 38 characters.
                If lBdContent.Length > 35 Then
                    lBdContent = Strings.Left(lBdContent, 35) & "..."
                End If

                .Cells(lRowsNo, .Columns("작성내용").Index).Value = lBdContent
                .Cells(lRowsNo, .Columns("작성일자").Index).Value = lBdYmd

                .Cells(lRowsNo, .Columns("표시").Index).CellType = CellImage
                ' Only the active row gets the on bitmap; SelectCellImage moves it as the
                ' selection changes.
                If lRowsNo = .ActiveRowIndex Then
                    .Cells(lRowsNo, .Columns("표시").Index).Value = bmpOn
                Else
                    .Cells(lRowsNo, .Columns("표시").Index).Value = bmpOff
                End If

                .Cells(lRowsNo, .Columns("ID").Index).Value = lBdUserId
                .Cells(lRowsNo, .Columns("User").Index).Value = lBdUserName
                .Cells(lRowsNo, .Columns("Auto").Index).Value = lBdAuto
                .Cells(lRowsNo, .Columns("Bu").Index).Value = lBdBuseo

                BorderSet(MemoSpread.Sheets(0), lRowsNo, .Columns("작성내용").Index, lRowsNo,
                          .Columns("표시").Index, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.FromArgb(205, 205, 205)), False, False, False, True)

                .Rows(lRowsNo).Height = 39.0
            Next

            MemoSpread.ResumeLayout()
        End With

        lTable.Dispose()
        lTable = Nothing

    End Sub

    ''' <summary>
    ''' Six spreads share this handler. Leaving a cell turns the marker image off, and the
    ''' SelectionChanged handler below turns it on for the new selection, both through
    ''' SelectCellImage.
    ''' </summary>
    Private Sub SprGongtongMemo_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles _
        sprUserList1.LeaveCell,
        sprUserList2.LeaveCell,
        SprGongtongMemo.LeaveCell,
        SprBuseoMemo.LeaveCell,
        SprComList.LeaveCell,
        SprComBuseo.LeaveCell

        SelectCellImage(DirectCast(sender, FarPoint.Win.Spread.FpSpread), False)

    End Sub

    Private Sub SprGongtongMemo_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles _
        sprUserList1.SelectionChanged,
        sprUserList2.SelectionChanged,
        SprGongtongMemo.SelectionChanged,
        SprBuseoMemo.SelectionChanged,
        SprComList.SelectionChanged,
        SprComBuseo.SelectionChanged

        SelectCellImage(DirectCast(sender, FarPoint.Win.Spread.FpSpread), True)

    End Sub

    ''' <summary>
    ''' Takes the first two characters of the computer's computer_bigo as BuseoCode. It then looks
    ''' for a kt row whose kt_code is '18' followed by that code; for example, code "05" matches
    ''' kt_code values starting "1805", and the first match sets BuseoMyung. Returns False only when
    ''' the computer row is missing. A missing kt row leaves BuseoMyung unchanged and still returns
    ''' True.
    ''' </summary>
    Private Function BuseoChk(ByVal UserId As String, ByRef BuseoCode As String, ByRef BuseoMyung As String) As Boolean

        Dim lSql As String
        Dim lTable As DataTable

        Dim lResult As Boolean = False

        lSql = " SELECT computer_bigo FROM computer WHERE computer_name = '" & MySqlHelper.EscapeString(UserId & "") & "' "

        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            lTable.Dispose()
            lTable = Nothing
            Exit Function
        End If

        BuseoCode = Strings.Left(lTable.Rows(0)("computer_bigo"), 2)

        Dim lSql2 As String
        Dim lTable2 As DataTable

        lSql2 = " SELECT * FROM kt WHERE LEFT(kt_code, 2) = '18' AND MID(kt_code, 3, 2) = '" & MySqlHelper.EscapeString(BuseoCode & "") & "' "

        lTable2 = My_SELECT(myCon, lSql2, WSREC.DBDir)

        If lTable2.Rows.Count = 0 Then
        Else
            BuseoMyung = lTable2.Rows(0)("kt_myung")
        End If

        lResult = True

        lTable.Dispose()
        lTable = Nothing

        lTable2.Dispose()
        lTable2 = Nothing

        Return lResult

    End Function

    ''' <summary>
    ''' Returns True only when a member row with this user_id exists, has user_jungji greater than
    ''' today's date written as an eight-digit yyyyMMdd string, and has user_part equal to 9. Every
    ''' other case returns False.
    ''' </summary>
    Private Function AdminAuthchk(ByVal UserId As String) As Boolean

        Dim lSql As String
        Dim lTable As DataTable

        Dim today As String = Format(Date.Today, "yyyyMMdd")

        lSql = " SELECT user_id, user_part FROM member WHERE user_id = '" & MySqlHelper.EscapeString(UserId & "") & "' AND user_jungji > '" & today & "' "

        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            AdminAuthchk = False
        ElseIf lTable.Rows(0)("user_part") = 9 Then
            AdminAuthchk = True
        Else
            AdminAuthchk = False
        End If

        lTable.Dispose()
        lTable = Nothing

    End Function

    ''' <summary>
    ''' Deletes softly: bd_dc becomes '1' and the deleting computer and a yyyyMMddHHmmss timestamp
    ''' are recorded, while the row itself stays. Because of the bd_dc '0' condition, deleting the
    ''' same memo a second time changes nothing. Cancelling the confirmation leaves the database and
    ''' the list untouched.
    ''' </summary>
    Private Sub MemoDelete(ByVal GongTongGubun As Boolean, ByVal Auto As Integer)

        If Msg("게시한 메모글을 삭제하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.Cancel Then Exit Sub

        Dim lSql As String
        Dim lBdBuseo As String = LblBuseoMyung.Tag

        lSql = " UPDATE board SET "
        lSql = lSql & " bd_dc = '1', "
        lSql = lSql & " bd_dcuser = '" & MySqlHelper.EscapeString(LocalComputerRecord.Name & "") & "', "
        lSql = lSql & " bd_dcdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s') "
        lSql = lSql & " WHERE bd_auto = " & Auto & " AND bd_dc = '0' "

        My_EXECUTE(myCon, lSql, WSREC.DBDir)

        ' For a Gongtong reload the "0" passed as Buseo is unused, because MemoLoad then filters
        ' on bd_bu '00'. A Buseo reload uses the code held in LblBuseoMyung.Tag.
        MemoLoad(IIf(GongTongGubun, SprGongtongMemo, SprBuseoMemo), GongTongGubun, IIf(GongTongGubun, "0", lBdBuseo))

    End Sub


    ''' <summary>
    ''' Both write buttons open frmMemoWrite modally. A Gongtong memo gets bd_bu "00", and a Buseo
    ''' memo gets the code from LblBuseoMyung.Tag. Only when the dialog reports MemoModificate is
    ''' the list reloaded and the other clients notified, using lMemoWrite.BdAuto read after the
    ''' dialog closes.
    ''' </summary>
    Private Sub btnGongtongWrite_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnGongtongWrite.Click, btnBuseoWrite.Click
        Dim lButton As DevComponents.DotNetBar.ButtonX = DirectCast(sender, DevComponents.DotNetBar.ButtonX)
        Dim lGongtongGubun As Boolean

        Dim lBdBuseo As String = LblBuseoMyung.Tag

        Select Case lButton.Name
            Case btnGongtongWrite.Name
                lGongtongGubun = True
            Case btnBuseoWrite.Name
                lGongtongGubun = False
        End Select

        Dim lMemoWrite As New frmMemoWrite
        lMemoWrite.MemoWrite = True
        lMemoWrite.ActiveControl = lMemoWrite.RtbMemo
        lMemoWrite.GongtongGubun = lGongtongGubun
        lMemoWrite.BdBu = IIf(lGongtongGubun, "00", lBdBuseo)
        lMemoWrite.lComR = LocalComputerRecord
        lMemoWrite.AuthUser = True
        lMemoWrite.ShowDialog()

        If lMemoWrite.MemoModificate Then
            MemoLoad(IIf(lGongtongGubun, SprGongtongMemo, SprBuseoMemo), lGongtongGubun, IIf(lGongtongGubun, "0", lBdBuseo))
            MemoAlrimRegi(LocalComputerRecord.Name, lGongtongGubun, lMemoWrite.BdAuto)
        End If
    End Sub

    ''' <summary>
    ''' Opens the double-clicked memo. lAuth compares the row's ID column with the user id for a
    ''' user login, or with the computer name when ComLogin is set. A Bu value of "00" marks a
    ''' Gongtong memo. When modChat.FormFind reports a frmMemoWrite for this memo number, nothing
    ''' more is opened.
    ''' </summary>
    Private Sub SprGongtongMemo_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles _
        SprGongtongMemo.CellDoubleClick,
        SprBuseoMemo.CellDoubleClick
        Dim lSpread As FarPoint.Win.Spread.FpSpread = DirectCast(sender, FarPoint.Win.Spread.FpSpread)

        If e.Row < 0 Then Exit Sub

        With lSpread.Sheets(0)
            Dim iBdAuto As Integer = .Cells(e.Row, .Columns("Auto").Index).Value
            Dim iBdBu As String = .Cells(e.Row, .Columns("Bu").Index).Value
            Dim iBdUserId As String = .Cells(e.Row, .Columns("ID").Index).Value

            Dim lAuth As Boolean
            If Not ComLogin Then
                lAuth = If(CurrentUserRecord.ID = iBdUserId, True, False)
            Else
                lAuth = If(LocalComputerRecord.Name = iBdUserId, True, False)
            End If

            Dim lBu As Boolean
            lBu = If(iBdBu = "00", True, False)

            If modChat.FormFind(iBdAuto, "frmMemoWrite", True) Then
                Exit Sub
            End If

            MemoModification(lBu, iBdAuto, iBdBu, iBdUserId, lAuth)

        End With
    End Sub

    Private Sub TsmMemoModify_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TsmMemoModify.Click
        MemoButtonEvent(True)
    End Sub

    Private Sub TsmMemoDelete_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TsmMemoDelete.Click
        MemoButtonEvent(False)
    End Sub

    ''' <summary>
    ''' The context-menu actions work on the active row of the spread on the selected tab: index 2
    ''' for Gongtong and index 3 for Buseo. Unlike the double-click, author rights here always
    ''' compare against the computer name. A delete is refused with a message unless the row's ID
    ''' matches that name.
    ''' </summary>
    Private Sub MemoButtonEvent(ByVal ModifyDelButton As Boolean)

        Dim lSpread As New FarPoint.Win.Spread.FpSpread

        Select Case TabControlClass1.SelectedIndex
            Case 2
                lSpread = SprGongtongMemo
            Case 3
                lSpread = SprBuseoMemo
        End Select

        With lSpread.Sheets(0)
            Dim iBdAuto As Integer = .Cells(.ActiveRowIndex, .Columns("Auto").Index).Value
            Dim iBdBu As String = .Cells(.ActiveRowIndex, .Columns("Bu").Index).Value
            Dim iBdUserId As String = .Cells(.ActiveRowIndex, .Columns("ID").Index).Value

            Dim lAuth As Boolean
            lAuth = If(LocalComputerRecord.Name = iBdUserId, True, False)

            Dim lBu As Boolean
            lBu = If(iBdBu = "00", True, False)

            If ModifyDelButton Then
                If Not modChat.FormFind(iBdAuto, "frmMemoWrite", True) Then MemoModification(lBu, iBdAuto, iBdBu, iBdUserId, lAuth)
            Else
                If LocalComputerRecord.Name = iBdUserId Then
                    MemoDelete(lBu, iBdAuto)
                Else
                    Msg("본인이 작성한 글만 삭제할 수 있습니다.", MessageBoxButtons.OK, 1, "")
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Re-reads the memo matching all its keys with bd_dc '0', so a memo deleted since the list was
    ''' loaded opens nothing. The editor is shown modelessly with the memo's RTF, author and date,
    ''' and Tag holds the memo number. The FormClosed lambda captures GongTongGubun and BuSeo from
    ''' this call and reloads the matching list only if the editor set MemoModificate.
    ''' </summary>
    Friend Sub MemoModification(ByVal GongTongGubun As Boolean, ByVal Auto As Integer, ByVal BuSeo As String, ByVal UserId As String, ByVal AuthUser As Boolean)

        Dim lSql As String
        Dim lTable As DataTable

        lSql = " SELECT * FROM board WHERE bd_gubun = '" & IIf(GongTongGubun, "0", "1") & "' AND bd_auto = " & Auto & " "
        lSql = lSql & " AND bd_bu = '" & MySqlHelper.EscapeString(BuSeo & "") & "' AND bd_userid = '" & MySqlHelper.EscapeString(UserId & "") & "' AND bd_dc = '0' "

        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            lTable.Dispose()
            lTable = Nothing
            Exit Sub
        End If

        Dim lMemoWrite As New frmMemoWrite

        lMemoWrite.ActiveControl = lMemoWrite.RtbMemo
        lMemoWrite.MemoModificate = False

        lMemoWrite.GongtongGubun = GongTongGubun
        lMemoWrite.BdAuto = Auto
        lMemoWrite.BdBu = BuSeo
        lMemoWrite.BdUserId = UserId
        lMemoWrite.lComR = LocalComputerRecord
        lMemoWrite.AuthUser = AuthUser

        lMemoWrite.RtbMemo.Rtf = lTable.Rows(0)("bd_rtf")
        lMemoWrite.MemoWriter = lTable.Rows(0)("bd_userid")
        lMemoWrite.MemoYmd = lTable.Rows(0)("bd_ymd")

        lMemoWrite.StartPosition = FormStartPosition.CenterScreen
        lMemoWrite.Tag = Auto
        AddHandler lMemoWrite.FormClosed, Sub() If lMemoWrite.MemoModificate Then MemoLoad(IIf(GongTongGubun, SprGongtongMemo, SprBuseoMemo), GongTongGubun, BuSeo)
        lMemoWrite.Show()

        lTable.Dispose()
        lTable = Nothing

    End Sub

    ''' <summary>
    ''' Stores the new memo number in baselist CLICKTALK rows of other users: bl_etc1 for Gongtong
    ''' memos and bl_etc2 for Buseo memos. Only rows with bl_etc4 'Y' (Gongtong) or bl_etc5 'Y'
    ''' (Buseo) receive it. A newer memo overwrites a number that has not been shown yet.
    ''' </summary>
    Private Sub MemoAlrimRegi(ByVal lUsrRID As String, ByVal MemoGubun As Boolean, ByVal MemoAuto As Integer)

        Dim lSql As String

        If MemoGubun Then
            ' For a shared notice, every CLICKTALK entry with bl_etc4 'Y' except the writer gets
            ' the notice number in bl_etc1. That is one statement for all recipients.
            lSql = " UPDATE baselist SET bl_etc1 = '" & MemoAuto & "' WHERE bl_gubun = 'CLICKTALK' AND bl_code <> '" & MySqlHelper.EscapeString(lUsrRID & "") & "' AND bl_etc4 = 'Y' "
            My_EXECUTE(myCon, lSql, WSREC.DBDir)
        Else

            Dim lBdBuseoCode As String = ""
            Dim lBuseoName As String = ""

            ' A failed lookup leaves the code empty, so the join below matches only computers
            ' whose computer_bigo is empty.
            BuseoChk(lUsrRID, lBdBuseoCode, lBuseoName)

            lSql = " SELECT * FROM baselist AS B INNER JOIN computer AS C ON "
            ' The join keeps CLICKTALK rows whose computer has the same two-character
            ' computer_bigo prefix as the writer's and whose bl_etc5 is 'Y'.
            lSql = lSql & vbLf & " B.bl_code = C.computer_name AND (SELECT LEFT(C.computer_bigo, 2) = '" & MySqlHelper.EscapeString(lBdBuseoCode & "") & "') AND B.bl_gubun = 'CLICKTALK' AND B.bl_etc5 = 'Y' "

            Dim lTable As DataTable

            lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

            If lTable.Rows.Count = 0 Then
                lTable.Dispose()
                lTable = Nothing
                Exit Sub
            End If

            Dim lUsers() As String
            Dim lMemoSql As String

            ' lUsers grows by one entry on each pass. The writer's own row is skipped so the
            ' writer gets no alert, and every other recipient gets its own UPDATE.
            For i As Integer = 0 To lTable.Rows.Count - 1
                ReDim Preserve lUsers(i)
                lUsers(i) = lTable.Rows(i)("bl_code")
                If lUsers(i) <> lUsrRID Then
                    lMemoSql = " UPDATE baselist SET bl_etc2 = '" & MemoAuto & "' WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & MySqlHelper.EscapeString(lUsers(i) & "") & "' AND bl_etc5 = 'Y' "
                    My_EXECUTE(myCon, lMemoSql, WSREC.DBDir)
                End If
            Next

            lTable.Dispose()
            lTable = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Makes sure a CLICKTALK row exists for the id. A missing row is inserted with empty bl_etc1
    ''' and bl_etc2, 'Y' in bl_etc3 to bl_etc5, and the creation timestamp in bl_myung, so a new
    ''' entry receives both kinds of memo alert. An existing row is left unchanged.
    ''' </summary>
    Private Sub BaselistTableCheck(ByVal lUsrRID As String)
        Dim lSql As String
        Dim lTable As DataTable

        lSql = "SELECT * FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & MySqlHelper.EscapeString(lUsrRID & "") & "' "
        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            Dim lSql2 As String
            lSql2 = " INSERT INTO baselist ( bl_gubun, bl_code, bl_myung, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5 ) " &
            "VALUES ( 'CLICKTALK', '" & MySqlHelper.EscapeString(lUsrRID & "") & "', DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '', '', 'Y', 'Y', 'Y' ) "
            My_EXECUTE(myCon, lSql2, WSREC.DBDir)
        End If
        lTable.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True with the pending memo number and its kind. When both columns are set, bl_etc1
    ''' (Gongtong) wins and bl_etc2 is left for a later check. For example, bl_etc1 '' and bl_etc2
    ''' '42' give MemoAuto 42, MemoGubun False and True.
    ''' </summary>
    Private Function MemoAlrimChk(ByVal lUsrRID As String, ByRef MemoGubun As Boolean, ByRef MemoAuto As Integer) As Boolean

        Dim lSql As String
        Dim lTable As DataTable

        Dim lResult As Boolean = False

        lSql = " SELECT * FROM baselist WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & MySqlHelper.EscapeString(lUsrRID & "") & "' AND ( bl_etc1 <> '' OR bl_etc2 <> '' ) "
        lTable = My_SELECT(myCon, lSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            lTable.Dispose()
            lTable = Nothing
        Else
            If lTable.Rows(0)("bl_etc1") <> "" Then
                MemoAuto = lTable.Rows(0)("bl_etc1")
                MemoGubun = True
                lResult = True
            ElseIf lTable.Rows(0)("bl_etc2") <> "" Then
                MemoAuto = lTable.Rows(0)("bl_etc2")
                MemoGubun = False
                lResult = True
            End If
            lTable.Dispose()
            lTable = Nothing
        End If

        Return lResult

    End Function

    ''' <summary>
    ''' Shows an AlertMemo that closes itself after an AutoCloseTimeOut of 5. Its background is red
    ''' for a Gongtong memo and green for a Buseo memo, and Tag holds the memo number. Afterwards
    ''' the matching baselist column for the local computer name is cleared, so MemoAlrimChk no
    ''' longer reports that memo for this computer.
    ''' </summary>
    Private Sub ShowLoadMemoAlert(ByVal MemoGubun As Boolean, ByVal MemoAuto As Integer)
        m_AlertOnLoad = New AlertMemo(Me)
        Dim lScreen As Rectangle = Screen.GetWorkingArea(Me)

        With m_AlertOnLoad
            ' The position subtracts the alert's own size so its right and bottom edges meet the
            ' working area's edges. For example, a 300 by 100 alert on a 1920 by 1040 area is
            ' placed at (1620, 940).
            .Location = New Point(lScreen.Right - .Width, lScreen.Bottom - .Height)
            .AutoClose = True
            .AutoCloseTimeOut = 5
            .AlertAnimation = DevComponents.DotNetBar.eAlertAnimation.BottomToTop
            .AlertAnimationDuration = 300
            .Tag = MemoAuto
            If MemoGubun Then
                .BackColor = Color.FromArgb(255, 192, 192)
                .BorderColor = Color.FromArgb(255, 192, 192)
            Else
                .BackColor = Color.FromArgb(192, 255, 192)
                .BorderColor = Color.FromArgb(192, 255, 192)
            End If
            .Show(False)

            Dim lSql As String

            lSql = " UPDATE baselist SET " & If(MemoGubun, " bl_etc1 = '' ", " bl_etc2 = '' ") & " WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & MySqlHelper.EscapeString(LocalComputerRecord.Name & "") & "' "
            My_EXECUTE(myCon, lSql, WSREC.DBDir)

        End With
    End Sub


    ''' <summary>
    ''' A right click makes the clicked row active before CmsMemo opens, so MemoButtonEvent acts on
    ''' the row under the cursor and not on the earlier selection.
    ''' </summary>
    Private Sub SprBuseoMemo_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles _
        SprGongtongMemo.CellClick,
        SprBuseoMemo.CellClick

        Dim lSpread As FarPoint.Win.Spread.FpSpread = DirectCast(sender, FarPoint.Win.Spread.FpSpread)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            lSpread.Sheets(0).ActiveRowIndex = e.Row
            CmsMemo.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub BtnComputer_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnComputer.Click
        Dim lcspClickDemon As New frmComputer
        lcspClickDemon.StartPosition = FormStartPosition.CenterParent
        lcspClickDemon.EnableCustomStyle = False
        lcspClickDemon.ShowDialog()

    End Sub

    ''' <summary>
    ''' The flag is set before Close, so code that runs while the form closes can tell that exit was
    ''' requested.
    ''' </summary>
    Private Sub Shutdown()
        _isShutdownCalled = True
        Me.Close()
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnExit.Click
        If Msg("클릭톡을 종료하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Shutdown()
    End Sub

    ''' <summary>
    ''' A Windows session-end query or end message triggers the same Shutdown as the exit button,
    ''' with no confirmation. The message is still passed on to the base WndProc.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_QUERYENDSESSION OrElse m.Msg = WM_ENDSESSION Then Shutdown()
        MyBase.WndProc(m)
    End Sub

    Private Sub tsmSetting_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsmSetting.Click
        Dim lfrmSetting As New frmSetting
        lfrmSetting.Show()
    End Sub

    ''' <summary>
    ''' Collects the current control sizes into SizeSetting and saves it. The clear button below
    ''' saves Nothing instead, and LoadSetting later passes that value to ControlsSize_Load.
    ''' </summary>
    Private Sub btnLocationSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLocationSave.Click
        With New My.MySettings
            ControlsSize_MakeCollection(Me, .SizeSetting)
            .Save()
        End With
    End Sub

    Private Sub btnLocationClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLocationClear.Click
        With New My.MySettings
            .SizeSetting = Nothing
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' Restores saved control sizes, then places the form: showOnMonitor handles the case of more
    ''' than one screen, and a single screen centres the form.
    ''' </summary>
    Private Sub LoadSetting()
        With New My.MySettings
            ControlsSize_Load(Me, .SizeSetting)

            If Screen.AllScreens.Count > 1 Then
                showOnMonitor()
            Else
                Me.StartPosition = FormStartPosition.CenterScreen
            End If

        End With
    End Sub

End Class
