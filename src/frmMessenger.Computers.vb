' Fills two computer lists on the messenger form from the MySQL computer table and marks which
' computers are online. SprComList is a flat list sorted by name and filtered by the search box.
' SprComBuseo groups the same computers by the first two characters of computer_bigo, with
' collapsible department header rows. Online state works as a heartbeat: TimerOnline writes the
' current time as yyyyMMddHHmmss into baselist.bl_myung, and Timer1minute reruns a join that
' counts a stamp newer than one minute. ComlistOnlineCheck matches names already loaded into the
' lists, so the list loaders must run before it.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Sets the shared image cell style and hands back two new bitmaps through the ByRef arguments.
    ''' Each one is copied from a temporary that the Using block disposes, so the caller owns bmpOff
    ''' and bmpOn.
    ''' </summary>
    Private Sub CheckImageCellAdd(ByRef ImageCell As ImageCellType, ByRef bmpOff As Bitmap, ByRef bmpOn As Bitmap)

        ImageCell.Style = FarPoint.Win.RenderStyle.Normal

        Using offImage As Bitmap = New Bitmap(My.Resources.ar_Off)
            bmpOff = New Bitmap(offImage)
        End Using

        Using onImage As Bitmap = New Bitmap(My.Resources.ar_On_re)
            bmpOn = New Bitmap(onImage)
        End Using
    End Sub

    Private Sub TabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' TxtComSearch is read only by ComputerListLoad, so it is hidden on tab 1 and shown on
        ' every other tab.
        If TabControl1.SelectedTabIndex = 1 Then
            TxtComSearch.Visible = False
            LblSearchimage.Visible = False
        Else
            TxtComSearch.Visible = True
            LblSearchimage.Visible = True
        End If
    End Sub

    Private Sub sTabUser2_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles sTabUser2.SelectedTabChanged
        ' 부서별(1) 목록은 이름 검색을 쓰지 않으므로 검색창을 숨긴다.
        If sTabUser2.SelectedTabIndex = 1 Then
            TxtUserSearch.Visible = False
            LabelX4.Visible = False
        Else
            TxtUserSearch.Visible = True
            LabelX4.Visible = True
        End If
        ' Reloads the user list on every tab change, after the search box visibility has been set.
        UserlistLoad()
    End Sub

    ''' <summary>
    ''' Flat list layout: column 2 holds the computer name, 3 the user name, 4 the department text
    ''' and 9 the arrow image. Column 0 is left for the login image that ComlistOnlineCheck draws.
    ''' </summary>
    Private Sub ComputerListLoad(Optional ByVal LoginStateCheck As Boolean = False)

        Dim SearchName As String
        Dim QueryStr As String
        Dim SebuCodes() As String
        Dim CellImage As New ImageCellType
        Dim bmpOff As Bitmap = Nothing
        Dim bmpOn As Bitmap = Nothing

        Dim ts As DataTable
        Dim i As Integer
        Dim RowComName As String
        Dim ComUname As String
        Dim ComBuseo As String

        SearchName = TxtComSearch.Text

        '이미지를 불러온다
        CheckImageCellAdd(CellImage, bmpOff, bmpOn)

        ' Leaves out this computer (COMNAME). Appending an empty string turns a Nothing value into
        ' an empty string before escaping.
        QueryStr = " SELECT computer_name, computer_uname, computer_bigo, computer_etc3 FROM computer " &
                    "WHERE computer_name <> '" & MySqlHelper.EscapeString(COMNAME & "") & "' "

        If SearchName <> "" Then
            ' The search text is wrapped in % on both sides, so it matches anywhere in the name or
            ' the user name. For example, "PC" matches "OFFICE-PC01".
            QueryStr += " AND ( computer_name LIKE '%" & MySqlHelper.EscapeString(SearchName) & "%' OR computer_uname LIKE '%" & MySqlHelper.EscapeString(SearchName) & "%' ) "
        End If

        QueryStr += " ORDER BY computer_name ASC "

        ts = My_SELECT(myCon, QueryStr, WSREC.DBDir)

        ' On an empty result the sheet is cut to zero rows and the method returns before
        ' SuspendLayout, so no ResumeLayout is needed on this path.
        If ts.Rows.Count = 0 Then
            SprComList.Sheets(0).RowCount = 0
            ts.Dispose()
            ts = Nothing
            Exit Sub
        Else
            SprComList.SuspendLayout()

            With SprComList.Sheets(0)
                If .RowCount > 0 Then
                    'Row, Col, RowCount, ColCount, DataOnly
                    .ClearRange(0, 0, .RowCount, 1, True)
                    ' This range starts at column 2 and spans three columns, so it clears columns
                    ' 2 to 4. Together with the line above, it also clears column 0, so login
                    ' images vanish until the next ComlistOnlineCheck.
                    .ClearRange(0, 2, .RowCount, 3, True)
                End If

                .RowCount = ts.Rows.Count

                i = 0

                For Each row As DataRow In ts.Rows

                    RowComName = Trim(row("computer_name") & "")

                    ComUname = Trim(row("computer_uname") & "")

                    ' computer_bigo packs a two-character department code followed by up to three
                    ' two-character sub codes. For "11030507" the department is "11" and the sub
                    ' codes are "03", "05" and "07". A department of "99" becomes empty, so column
                    ' 4 stays blank.
                    ComBuseo = If(Strings.Left(Trim(row("computer_bigo") & ""), 2) = "99", "", Strings.Left(Trim(row("computer_bigo") & ""), 2))

                    ReDim Preserve SebuCodes(2)
                    ' Mid returns an empty string when the start position is past the end of the
                    ' text. A short value such as "06" therefore yields three empty sub codes.
                    SebuCodes(0) = Trim(Mid(Trim(row("computer_bigo") & ""), 3, 2))
                    SebuCodes(1) = Trim(Mid(Trim(row("computer_bigo") & ""), 5, 2))
                    SebuCodes(2) = Trim(Mid(Trim(row("computer_bigo") & ""), 7, 2))

                    .Cells(i, 2).Value = RowComName
                    .Cells(i, 3).Value = ComUname

                    If Trim(ComBuseo) <> "" Then
                        ' This sets the plain department name first; the Select below replaces it
                        ' for departments 06 and 11.
                        .Cells(i, 4).Value = BuseoSeek(ComBuseo)
                    End If

                    Select Case Trim(ComBuseo)
                        ' For department 06, the first sub code is looked up and appended in
                        ' parentheses, even when that code is empty.
                        Case "06"
                            .Cells(i, 4).Value = BuseoSeek(ComBuseo) & " ( " & JinchalMyungSeek(SebuCodes(0)) & ") "
                        ' For department 11, each later If overwrites the earlier text. With sub
                        ' codes "03", "05" and "", the cell ends as the department name followed
                        ' by "( name03 , name05) ".
                        Case "11"
                            If Trim(SebuCodes(0)) <> "" Then
                                .Cells(i, 4).Value = BuseoSeek(ComBuseo) & " (" & bsBaseNameSeek("1", Trim(SebuCodes(0))) & ") "
                            End If
                            If Trim(SebuCodes(1)) <> "" Then
                                .Cells(i, 4).Value = BuseoSeek(ComBuseo) & " ( " & bsBaseNameSeek("1", Trim(SebuCodes(0))) & " , " & bsBaseNameSeek("1", Trim(SebuCodes(1))) & ") "
                            End If
                            If Trim(SebuCodes(2)) <> "" Then
                                .Cells(i, 4).Value = BuseoSeek(ComBuseo) & " ( " & bsBaseNameSeek("1", Trim(SebuCodes(0))) & " , " & bsBaseNameSeek("1", Trim(SebuCodes(1))) & " , " & bsBaseNameSeek("1", Trim(SebuCodes(2))) & ") "
                            End If
                    End Select

                    ' Every row shares the one ImageCellType. Only the currently active row gets
                    ' the "on" arrow; all other rows get the "off" arrow.
                    .Cells(i, 9).CellType = CellImage
                    If i = .ActiveRowIndex Then
                        .Cells(i, 9).Value = bmpOn
                    Else
                        .Cells(i, 9).Value = bmpOff
                    End If

                    ' Draws a light grey (205,205,205) border across columns 2 to 8 of this row.
                    BorderSet(SprComList.Sheets(0), i, 2, i, 8, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.FromArgb(205, 205, 205)),
                         False, False, False, True)

                    .Rows(i).Height = 39

                    i = i + 1

                Next

            End With
            SprComList.ResumeLayout()
        End If

    End Sub

    ''' <summary>
    ''' Grouped list layout: column 2 holds the header checkbox, 3 the name, 4 the user name, 5 the
    ''' sub-department names, 6 the arrow and 7 the department code. Sorting only by the first two
    ''' characters of computer_bigo keeps each department's rows together, which the header
    ''' insertion depends on. The query sets no order for computers within a department.
    ''' </summary>
    Private Sub ComputerListLoadBuseo()

        Dim SebuCodes() As String
        Dim ts As DataTable
        Dim QueryStr As String

        Dim i As Integer
        Dim RowComName As String
        Dim ComUname As String
        Dim ComBuseo As String

        ' Holds the department code of the previous row. Because it starts empty, leading rows
        ' with an empty code get no header row.
        Dim BuseoCode As String = ""

        Dim CellImage As New ImageCellType
        Dim bmpOff As Bitmap = Nothing
        Dim bmpOn As Bitmap = Nothing

        '이미지를 불러온다
        CheckImageCellAdd(CellImage, bmpOff, bmpOn)

        QueryStr = " SELECT computer_name, computer_uname, computer_bigo, computer_etc3 FROM computer " &
                    "WHERE computer_name <> '" & MySqlHelper.EscapeString(COMNAME & "") & "' "

        QueryStr += " ORDER BY LEFT(computer_bigo, 2) ASC "

        ts = My_SELECT(myCon, QueryStr, WSREC.DBDir)

        If ts.Rows.Count = 0 Then
            SprComBuseo.Sheets(0).RowCount = 0
            ts.Dispose()
            ts = Nothing
            Exit Sub
        End If

        With SprComBuseo.Sheets(0)
            SprComBuseo.SuspendLayout()

            i = 0
            ' The count is raised again row by row below. The final count equals the number of
            ' computers plus the number of header rows.
            .RowCount = ts.Rows.Count
            For Each row As DataRow In ts.Rows

                RowComName = Trim(row("computer_name") & "")

                ComUname = Trim(row("computer_uname") & "")

                ComBuseo = Strings.Left(Trim(row("computer_bigo") & ""), 2)

                ReDim Preserve SebuCodes(2)
                SebuCodes(0) = Trim(Mid(Trim(row("computer_bigo") & ""), 3, 2))
                SebuCodes(1) = Trim(Mid(Trim(row("computer_bigo") & ""), 5, 2))
                SebuCodes(2) = Trim(Mid(Trim(row("computer_bigo") & ""), 7, 2))

                .RowCount = i + 1

                ' A header row is inserted whenever the code changes. Departments "06", "06", "11"
                ' give five rows: header 06, two computers, header 11, one computer.
                If Trim(BuseoCode) <> Trim(ComBuseo) Then
                    Dim buseoHeader As New CheckBoxCellType
                    buseoHeader.Caption = buCodeNameSeek(ComBuseo)
                    ' A value of True shows the plus picture, and member rows start hidden, so
                    ' each group opens collapsed.
                    buseoHeader.Picture.False = My.Resources.out_minuscol
                    buseoHeader.Picture.True = My.Resources.out_pluscol
                    .Cells(i, 2).CellType = buseoHeader
                    .Cells(i, 2).Value = True
                    ' The header row also carries the department code, so a click on the header
                    ' can find which group to expand or collapse.
                    .Cells(i, 7).Value = ComBuseo

                    i = i + 1
                    .RowCount = i + 1

                    BuseoCode = ComBuseo
                End If

                ' Member rows start hidden until their header is expanded.
                .Rows(i).Visible = False

                .Cells(i, 3).Value = RowComName
                .Cells(i, 4).Value = ComUname
                .Cells(i, 7).Value = ComBuseo
                Select Case Trim(ComBuseo)
                    Case "06"
                        .Cells(i, 5).Value = JinchalMyungSeek(SebuCodes(0))
                    Case "11"
                        If Trim(SebuCodes(0)) <> "" Then
                            .Cells(i, 5).Value = bsBaseNameSeek("1", Trim(SebuCodes(0)))
                        End If
                        If Trim(SebuCodes(1)) <> "" Then
                            .Cells(i, 5).Value = bsBaseNameSeek("1", Trim(SebuCodes(0))) & " & " & bsBaseNameSeek("1", Trim(SebuCodes(1)))
                        End If
                        If Trim(SebuCodes(2)) <> "" Then
                            .Cells(i, 5).Value = bsBaseNameSeek("1", Trim(SebuCodes(0))) & " & " & bsBaseNameSeek("1", Trim(SebuCodes(1))) & " & " & bsBaseNameSeek("1", Trim(SebuCodes(2)))
                        End If
                End Select

                ' Member rows have no value in column 2, which compares equal to an empty string.
                ' They are locked and get the arrow image in column 6, while header rows hold
                ' True.
                If .Cells(i, 2).Value = "" Then
                    .Cells(i, 2).Locked = True

                    .Cells(i, 6).CellType = CellImage
                    If i = .ActiveRowIndex Then
                        .Cells(i, 6).Value = bmpOn
                    Else
                        .Cells(i, 6).Value = bmpOff
                    End If

                End If

                ' The border here spans columns 2 to 5 only.
                BorderSet(SprComBuseo.Sheets(0), i, 2, i, 5, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.FromArgb(205, 205, 205)),
                         False, False, False, True)

                .Rows(i).Height = 39

                i = i + 1
            Next

            SprComBuseo.ResumeLayout()
        End With

    End Sub

    Private Sub SprComBuseo_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SprComBuseo.ButtonClicked
        If e.Row < 0 Then Exit Sub
        Dim mySheet = SprComBuseo.Sheets(0)
        ' A click in the department column expands or collapses the group through
        ' modChat.subItemChecked. It passes the row, the department code and whether the group was
        ' collapsed before the click.
        If e.Column = mySheet.Columns("부서").Index Then
            '버튼 클릭 이벤트에서 Value값은 이전 상태를 유지하므로 True(접힘)이면 펼친다
            Dim WasChecked As Boolean = False
            If mySheet.Cells(e.Row, e.Column).Value = True Then WasChecked = True
            Dim strDeptCode = Trim(mySheet.Cells(e.Row, mySheet.Columns("부서코드").Index).Text)
            ' A row without a department code cannot be matched to a group, so nothing is toggled.
            If Trim(strDeptCode) = "" Then Exit Sub
            Call modChat.subItemChecked(SprComBuseo, SprComBuseo.ActiveSheetIndex, e.Row, strDeptCode, WasChecked)
        ElseIf e.Column = mySheet.Columns("Check").Index Then
            ' 부서 머리행의 체크: 다음 머리행까지 소속 컴퓨터의 체크를 뒤집는다.
            If TypeOf (mySheet.Cells(e.Row, 2).CellType) Is CheckBoxCellType Then
                ' Walks down from the header until the next row whose column 2 has a cell type,
                ' which is the next header. Each member's column 1 check is flipped on its own, so
                ' members checked True, False become False, True.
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

    Private Sub sprUserList2_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUserList1.ButtonClicked, sprUserList2.ButtonClicked
        ' 부서별 사용자 목록의 부서 머리행만 펼치기/접기 (sprUserList1에는 단추 셀이 없다)
        If e.Row < 0 Then Exit Sub
        Dim lSpread As FarPoint.Win.Spread.FpSpread = DirectCast(sender, FarPoint.Win.Spread.FpSpread)
        ' Both user spreads raise this event. Only sprUserList2, compared by control name, has
        ' department headers to toggle.
        If lSpread.Name <> sprUserList2.Name Then Exit Sub
        With sprUserList2.ActiveSheet
            If e.Column = .Columns("부서").Index Then
                Dim strDeptCode = Trim(.Cells(e.Row, .Columns("부서코드").Index).Text)
                If strDeptCode = "" Then Exit Sub
                ' Uses the same convention as the computer list: the value before the click, True,
                ' means the group was collapsed.
                Call modChat.subItemChecked(sprUserList2, sprUserList2.ActiveSheetIndex, e.Row, strDeptCode, .Cells(e.Row, e.Column).Value = True)
            End If
        End With
    End Sub

    '' 함수 : ComlistOnlineCheck
    '' 용도 : 리스트에 로그인 상태 온라인/오프라인 정보를 표시한다
    '' 기능 : baselist 테이블 bl_myung 필드 시간정보와 computer 테이블을 매칭해서 로그인 상태 판별

    Private Sub ComlistOnlineCheck()

        Dim QueryStr As String
        QueryStr = ""
        ' A row matches only where bl_code equals a computer name. OnlineStateUpdate writes the
        ' computer name as bl_code in computer-login mode, and the user ID otherwise.
        QueryStr += " SELECT computer_name, computer_etc3 FROM computer AS C INNER JOIN baselist AS B ON"
        QueryStr += " B.bl_code = C.computer_name "
        QueryStr += " AND B.bl_gubun = 'CLICKTALK' "
        QueryStr += " AND C.computer_name <> '" & MySqlHelper.EscapeString(LocalComputerRecord.Name & "") & "' "

        ' computer_etc3 is set to '1' by MyComputerRecordRead when a computer reads its own
        ' record.
        QueryStr += " AND C.computer_etc3 = '1' "

        ' B.bl_myung holds a yyyyMMddHHmmss stamp read as a number. A heartbeat stamped ...120530
        ' counts as online until ...120630, so a computer counts as online only if it wrote a
        ' heartbeat within the last minute.
        QueryStr += " AND IF(B.bl_myung > DATE_FORMAT(now() - INTERVAL 1 MINUTE,'%Y%m%d%H%i%s'), 'Y', 'N') = 'Y'; "

        Dim ts As DataTable
        ts = My_SELECT(myCon, QueryStr, WSREC.DBDir)

        With SprComList.Sheets(0)
            SprComList.SuspendLayout()
            For i As Integer = 0 To .RowCount - 1
                ' ComputerLoginImage creates a new bitmap on every check, so the previous bitmaps
                ' in column 0 are disposed before the cells are cleared.
                If TypeOf .Cells(i, 0).Value Is Bitmap Then .Cells(i, 0).Value.Dispose()
                .Cells(i, 0).Value = Nothing
            Next
            If ts.Rows.Count > 0 Then
                For i As Integer = 0 To .RowCount - 1
                    For n As Integer = 0 To ts.Rows.Count - 1
                        ' Compares every list row with every online row, so the work grows as rows
                        ' times results. The list names were trimmed at load and must equal the
                        ' database value exactly.
                        If ts.Rows(n)("computer_name") = .Cells(i, 2).Value Then
                            ComputerLoginImage(SprComList, i, 0)
                        End If
                    Next
                Next
            End If
            SprComList.ResumeLayout()
        End With

        With SprComBuseo.Sheets(0)
            SprComBuseo.SuspendLayout()
            For i As Integer = 0 To .RowCount - 1
                If TypeOf .Cells(i, 0).Value Is Bitmap Then .Cells(i, 0).Value.Dispose()
                .Cells(i, 0).Value = Nothing
            Next
            If ts.Rows.Count > 0 Then
                For i As Integer = 0 To .RowCount - 1
                    For n As Integer = 0 To ts.Rows.Count - 1
                        ' In the grouped list the computer name is in column 3. Header rows have
                        ' no name there and so get no login image.
                        If ts.Rows(n)("computer_name") = .Cells(i, 3).Value Then
                            ComputerLoginImage(SprComBuseo, i, 0)
                        End If
                    Next
                Next
            End If
            SprComBuseo.ResumeLayout()
        End With

        ts.Dispose()
        ts = Nothing
    End Sub

    '' 함수 : ComputerLoginImage
    '' 용도 : 지정된 행을 로그인 이미지로 표시 한다
    '' 기능 : Call ComputerLoginImage(Spr, 행, 열) 으로 입력된 스프레드의 지정된 행 에 로그인 이미지를 표시한다.

    Private Sub ComputerLoginImage(ByVal Spr As FarPoint.Win.Spread.FpSpread, ByVal Row As Integer, ByVal Col As Integer)

        ' Creates a new cell type and a new copy of the LogOn32 image for each call. The cell
        ' keeps that bitmap until ComlistOnlineCheck disposes it on its next run.
        Dim CellImage As New ImageCellType
        Dim bmpLogin As Bitmap = Nothing

        With Spr.Sheets(0)
            Using loginImage As Bitmap = New Bitmap(My.Resources.LogOn32)
                bmpLogin = New Bitmap(loginImage)
            End Using
            .Cells(Row, Col).Value = bmpLogin
            .Cells(Row, Col).CellType = CellImage
            .Cells(Row, Col).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(Row, Col).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        End With
    End Sub

    ''' <summary>
    ''' When no row exists, ComR is left unchanged. TimerOnline's name comparison then still
    ''' differs, so the read is retried on each tick.
    ''' </summary>
    Private Sub MyComputerRecordRead(ByVal ComName As String, ByRef ComR As ComputerRecord)

        Dim QueryStr As String
        QueryStr = " SELECT computer_name, computer_bigo, computer_etc3 FROM computer WHERE computer_name = '" & MySqlHelper.EscapeString(ComName & "") & "' "

        Dim ts As DataTable
        ts = My_SELECT(myCon, QueryStr, WSREC.DBDir)

        If ts.Rows.Count = 0 Then
            ts.Dispose()
            ts = Nothing
            Exit Sub
        End If

        ComR.Name = Trim(ts.Rows(0)("computer_name") & "")
        ' Uses the same computer_bigo split as the lists, but here a "99" department code is kept
        ' as it is.
        ComR.Bu = Strings.Left(Trim(ts.Rows(0)("computer_bigo") & ""), 2)
        ComR.Sebu1 = Trim(Mid(Trim(ts.Rows(0)("computer_bigo") & ""), 3, 2))
        ComR.Sebu2 = Trim(Mid(Trim(ts.Rows(0)("computer_bigo") & ""), 5, 2))
        ComR.Sebu3 = Trim(Mid(Trim(ts.Rows(0)("computer_bigo") & ""), 7, 2))

        Dim etc3Flag As String = ts.Rows(0)("computer_etc3") & ""

        ' A blank or "0" flag is set to "1", which makes this computer eligible for the online
        ' join in ComlistOnlineCheck.
        If etc3Flag = "" Or etc3Flag = "0" Then
            QueryStr = " UPDATE computer SET computer_etc3 = '1' WHERE computer_name = '" & MySqlHelper.EscapeString(ComName & "") & "' "
            My_EXECUTE(myCon, QueryStr, WSREC.DBDir)
        End If

        ts.Dispose()
        ts = Nothing

    End Sub

    Private Sub TabPageVisible(ByVal ComLogin As Boolean)

        ' In computer-login mode the two tab pages are removed. Passing False does not add them
        ' back.
        If ComLogin Then
            Me.TabControlClass1.TabPages.Remove(Me.TabPage1)
            Me.TabControlClass1.TabPages.Remove(Me.TabPage2)
        End If

    End Sub

    Private Sub OnlineStateUpdate(ByVal lUsrRID As String)
        Dim QueryStr As String
        ' Writes the current time as yyyyMMddHHmmss text. This is an UPDATE only, so without an
        ' existing baselist row for the code nothing is recorded and the code never shows online.
        QueryStr = " UPDATE baselist SET bl_myung = DATE_FORMAT(now(), '%Y%m%d%H%i%s') WHERE bl_gubun = 'CLICKTALK' AND bl_code = '" & MySqlHelper.EscapeString(lUsrRID & "") & "' "
        My_EXECUTE(myCon, QueryStr, WSREC.DBDir)

    End Sub

    Private Sub TimerOnline_Tick(sender As Object, e As EventArgs) Handles TimerOnline.Tick

        ' Ticks are ignored until form load has finished and while the connection is closed.
        If _formLoadChk = False Then Exit Sub

        If myCon.State = ConnectionState.Closed Then Exit Sub

        ' The record is read again only when the stored name differs from this machine, such as
        ' when no computer row was found at load. This also sets this computer's computer_etc3
        ' flag.
        If My.Computer.Name <> LocalComputerRecord.Name Then
            Call MyComputerRecordRead(My.Computer.Name, LocalComputerRecord)
        End If

        ' In computer-login mode the heartbeat is keyed by computer name; otherwise it is keyed by
        ' the current user's ID.
        Dim lUsrRID As String = If(ComLogin = True, LocalComputerRecord.Name, CurrentUserRecord.ID)

        Call OnlineStateUpdate(lUsrRID)

    End Sub

    Private Sub Timer1minute_Tick(sender As Object, e As EventArgs) Handles Timer1minute.Tick

        ' Uses the same guards as TimerOnline, so no query runs before load has finished or on a
        ' closed connection.
        If _formLoadChk = False Then Exit Sub
        If myCon.State = ConnectionState.Closed Then Exit Sub

        ' 1분 안에 heartbeat를 쓴 컴퓨터를 온라인으로 표시한다.
        ComlistOnlineCheck()

    End Sub

    Private Sub TsmTrayOpen_Click(sender As Object, e As EventArgs) Handles TsmTrayOpen.Click
        ' 트레이(또는 "A" 숨김 시작)에서 창을 다시 보인다.
        Me.ShowInTaskbar = True
        ' Opacity and ShowInTaskbar are restored before Show, so the window comes back fully
        ' visible. It is then restored to normal size and brought to the front.
        Me.Opacity = 1
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub TsmLock_Click(sender As Object, e As EventArgs) Handles TsmLock.Click
        ' 잠금모드: 탭과 채팅창을 숨기고 비밀번호를 받는다 (BtnUnLock 으로 풀린다).
        TabControlClass1.Visible = False
        ' The password box is emptied so a previous entry is not left behind while the form is
        ' locked.
        TxtPassword.Text = ""
        TxtPassword.Focus()
        ChatFormLock(True)
    End Sub

    ''' <summary>
    ''' Busy-waits while pumping messages with DoEvents until MS milliseconds have passed, and
    ''' returns the time it finished. Other events, including timer ticks, can run during the wait.
    ''' With MS 0 the loop runs until the clock moves; a negative MS skips the loop.
    ''' </summary>
    Private Shared Function Delay(ByVal MS As Integer) As DateTime

        Dim dTime As System.DateTime = DateTime.Now
        Dim eTime As System.DateTime = dTime.Add(New TimeSpan(0, 0, 0, 0, MS))

        Do While eTime >= dTime
            System.Windows.Forms.Application.DoEvents()
            dTime = DateTime.Now
        Loop

        Return DateTime.Now
    End Function

    Private Function ConnectionCheck(ByVal Tmr As Timer) As Boolean

        ' Ping is called first so that a dropped connection is reflected in myCon.State before the
        ' check below.
        myCon.Ping()

        If myCon.State = ConnectionState.Closed Then
            ' The caller's timer is stopped while reconnecting. Without this, Delay's message
            ' pumping would let its tick run again during the 60-second wait.
            Tmr.Enabled = False
            ' If the reconnect fails, the method waits about a minute, turns the timer back on and
            ' returns False. If it succeeds, it turns the timer back on and falls through to
            ' return True.
            If DbConLoad2(True) = False Then
                Delay(60000)
                Tmr.Enabled = True
                Return False
            End If
            Tmr.Enabled = True
        End If

        Return True
    End Function

End Class
