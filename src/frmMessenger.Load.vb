' Builds and loads the messenger form. The constructor hides the window when the first
' command-line argument is "A" and creates a reconnection timer. Load waits, pumping messages,
' until the shared connection myCon is open. It then creates the chat tables, reads the local
' computer record and fills the computer, chat and alarm views. After that it branches on ComLogin
' to load either the user list or the common and department memos, and it starts the polling
' timers. The two user-list loaders fill separate spreads: sprUserList1 gets a flat, filterable
' list built by one SQL query, and sprUserList2 gets a list grouped by department under
' collapsible header rows.
Option Explicit On

Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win
Imports MySql.Data.MySqlClient

Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm           'alarmbutton Picture사용위해

    ''' <summary>
    ''' Set True only as the last step of Load, so it stays False if Load leaves early because the
    ''' form was disposed while waiting for the database.
    ''' </summary>
    Private _formLoadChk As Boolean = False

    Public PGNAME As String = "메신저"

    ''' <summary>
    ''' Created in the constructor but started only by Load when the first connection attempt fails;
    ''' its Tick stops it again once a connection succeeds.
    ''' </summary>
    Private WithEvents timerConnection As System.Windows.Forms.Timer

    Friend Opening As Boolean = False
    ''' <summary>
    ''' Designer controls exist only after InitializeComponent, so it must run before any call that
    ''' is given the form.
    ''' </summary>
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        modComSpread.SpreadSetCursor(Me)

        LoadSetting()

        ' Index 0 of GetCommandLineArgs is the executable path, so args(1) is the first real
        ' argument; the UBound check avoids an index error when none was passed.
        Dim args As String() = System.Environment.GetCommandLineArgs         '클릭톡 시작프로젝트

        If Not args Is Nothing Then
            If UBound(args) >= 1 Then
                If args(1) = "A" Then

                    ' With argument "A" the form starts invisible in practice: off the taskbar,
                    ' minimized and fully transparent.
                    Me.ShowInTaskbar = False
                    Me.WindowState = FormWindowState.Minimized
                    Me.Opacity = 0

                End If

            End If
        End If

        timerConnection = New System.Windows.Forms.Timer
        timerConnection.Interval = 10000

    End Sub

    ''' <summary>
    ''' Retries only when the connection is missing or Closed; if DbConLoad2 fails the timer keeps
    ''' firing every 10 seconds, and stopping it on success prevents further reconnect attempts.
    ''' </summary>
    Private Sub timerConnection_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timerConnection.Tick

        If myCon Is Nothing OrElse myCon.State = ConnectionState.Closed Then
            If DbConLoad2(True) Then
                timerConnection.Stop()
            End If
        End If

    End Sub
    Private Sub frmMessenger_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TabPageVisible(True)

        Me.TabPage5.ImageIndex = 9

        TsmLock.Visible = False

        ' ComLogin is set True here, so the If further down takes the memo branch unless one of
        ' the intervening calls clears it.
        ComLogin = True


        BasePath = Application.StartupPath

        ' A failed first attempt hands reconnection to timerConnection; the wait loop below then
        ' spins until a Tick succeeds.
        If DbConLoad2(True) = False Then timerConnection.Start()              'timer사용 DB연결 될때까지

        ' DoEvents lets the timer Tick and other UI messages run while waiting; the loop ends only
        ' when myCon is Open, and Load returns without finishing if the form is closed in the
        ' meantime.
        Do
            If Me.IsDisposed Then Exit Sub
            Application.DoEvents()
            If Not myCon Is Nothing AndAlso myCon.State = ConnectionState.Open Then
                Exit Do
            Else
                Continue Do
            End If
        Loop

        Dim sBuseoCode As String = ""
        Dim sBuseoMyung As String = ""

        ' COMNAME and COMIP are kept for FormTitle, which shows both in the caption.
        COMNAME = My.Computer.Name
        COMIP = ComputerIPSeek(COMNAME)

        ' Table creation needs the open connection, which is why it follows the wait loop.
        TableCreateChk()

        StyleManagerSetting()

        MyComputerRecordRead(COMNAME, LocalComputerRecord)
        ' Falls back to the machine name only for this call when the stored record has no name;
        ' the later calls still use LocalComputerRecord.Name as it is.
        BaselistTableCheck(If(LocalComputerRecord.Name <> "", LocalComputerRecord.Name, COMNAME))                   '컴퓨터 chatlist생성
        ComputerListLoad(False)
        ComputerListLoadBuseo()                                                         '부서별컴퓨터
        ChatHistoryLoad()

        AlrimButtonSetting()                '알림버튼 셋팅
        OnlineStateUpdate(LocalComputerRecord.Name)       '온라인상태 등록
        ComlistOnlineCheck()

        If ComLogin = False Then


            UserlistLoad()

            TabPage1.ImageIndex = 5

            TimerMessenger.Interval = 3000
            TimerMessenger.Start()

            ' Tag mirrors the image: alarm_01 pairs with True and alarm_02 with False, so later
            ' code can read the state from Tag.
            If ChatAlrimButtonRead(CurrentUserRecord.ID, False) = True Then
                BtnAllAlrim.Image = My.Resources.alarm_01
                BtnAllAlrim.Tag = True
            Else
                BtnAllAlrim.Image = My.Resources.alarm_02
                BtnAllAlrim.Tag = False
            End If

        Else

            ' The common memo is loaded with the fixed code "0"; the department memo below uses
            ' the department code found by BuseoChk.
            MemoLoad(SprGongtongMemo, True, "0")

            ' Department memo and label load only when a department is found. Otherwise
            ' sBuseoCode and sBuseoMyung stay empty and the title shows a blank department.
            If BuseoChk(LocalComputerRecord.Name, sBuseoCode, sBuseoMyung) Then
                MemoLoad(SprBuseoMemo, False, sBuseoCode)
                LblBuseoMyung.Tag = sBuseoCode
                LblBuseoMyung.Text = sBuseoMyung
            End If

            FormTitle(sBuseoCode, sBuseoMyung)

            ' Polling intervals in milliseconds: 3 seconds for messages, 10 seconds for online
            ' state and 60 seconds for the minute timer.
            TimerMessenger.Interval = 3000
            TimerMessenger.Start()

            TimerOnline.Interval = 10000
            TimerOnline.Start()

            Timer1minute.Interval = 60000
            Timer1minute.Start()

        End If


        ' Runs after either branch, once per successful load.
        ChatFileDelete(LocalComputerRecord.Name)

        _formLoadChk = True

    End Sub

    ''' <summary>
    ''' All eight tables go through the same TableCreate call against myCon and WSREC.DBDir, so
    ''' adding a table means adding one more line here.
    ''' </summary>
    Private Sub TableCreateChk()

        TableCreate(myCon, "", WSREC.DBDir, "chatmessage")
        TableCreate(myCon, "", WSREC.DBDir, "chatlist")
        TableCreate(myCon, "", WSREC.DBDir, "chatuserinfo")
        TableCreate(myCon, "", WSREC.DBDir, "chatread")
        TableCreate(myCon, "", WSREC.DBDir, "chatfile")
        TableCreate(myCon, "", WSREC.DBDir, "board")
        TableCreate(myCon, "", WSREC.DBDir, "computer")
        TableCreate(myCon, "", WSREC.DBDir, "chatso")

    End Sub

    Private Sub StyleManagerSetting()
        With StyleManager1
            .ManagerColorTint = Color.Transparent
            .ManagerStyle = DevComponents.DotNetBar.eStyle.Office2013
            .MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(Color.White, Color.FromArgb(42, 59, 81))     'alarmbutton Picture사용위해
        End With
    End Sub

    ''' <summary>
    ''' The user segment appears only when the trimmed ID is non-blank. Without a department,
    ''' BuseoCode and BuseoMyung are empty, so the caption ends with "부서 - " followed by a single
    ''' space.
    ''' </summary>
    Private Sub FormTitle(BuseoCode As String, BuseoMyung As String)
        Dim sUserName As String = ""

        If Not Trim(CurrentUserRecord.ID) = "" Then

            sUserName = "【 사용자 : " & userNameSeek(CurrentUserRecord.ID) & "(" & CurrentUserRecord.ID & ") 】"
        End If


        Me.Text = "CLICKTALK  " & sUserName & "【 컴퓨터이름-" & COMNAME & "(" & COMIP & ") 】 부서 - " & BuseoCode & " " & BuseoMyung

    End Sub

    ''' <summary>
    ''' Each button follows the same pattern: a True read sets alarm_01 and Tag True, anything else
    ''' sets alarm_02 and Tag False. MemoAlrimButtonRead with True drives the common memo button and
    ''' with False the department memo button.
    ''' </summary>
    Private Sub AlrimButtonSetting()
        '' 0:공통방, 1:부서방, 2:대화방알림
        If ChatAlrimButtonRead(LocalComputerRecord.Name, True) = True Then
            BtnComAllAlrim.Image = My.Resources.alarm_01
            BtnComAllAlrim.Tag = True
        Else
            BtnComAllAlrim.Image = My.Resources.alarm_02
            BtnComAllAlrim.Tag = False
        End If

        If MemoAlrimButtonRead(LocalComputerRecord.Name, True) = True Then
            BtnMemoGongtongAlrim.Image = My.Resources.alarm_01
            BtnMemoGongtongAlrim.Tag = True
        Else
            BtnMemoGongtongAlrim.Image = My.Resources.alarm_02
            BtnMemoGongtongAlrim.Tag = False
        End If

        If MemoAlrimButtonRead(LocalComputerRecord.Name, False) = True Then
            BtnMemoBuseoAlrim.Image = My.Resources.alarm_01
            BtnMemoBuseoAlrim.Tag = True
        Else
            BtnMemoBuseoAlrim.Image = My.Resources.alarm_02
            BtnMemoBuseoAlrim.Tag = False
        End If
    End Sub

    ''' <summary>
    ''' Tab index 1 is the department view, where a non-empty search leaves the current list
    ''' untouched; any other tab loads the flat list filtered by SearchName.
    ''' </summary>
    Private Sub UserlistLoad(Optional SearchName As String = "")

        Dim iSeleTabView As Integer = sTabUser2.SelectedTabIndex
        ' Eight-digit year-month-day text, so string comparison against stored dates orders them
        ' correctly.
        Dim sSymd As String = Format(Date.Today, "yyyyMMdd")


        If iSeleTabView = 1 Then '' 부서별

            If SearchName = "" Then
                userLoadFromBuseo(sSymd)
            End If

        Else

            userLoad(sSymd, SearchName)

        End If

    End Sub

    Private Sub userLoad(ByVal Symd As String, Optional SearchName As String = "")

        Dim sSql As String
        Dim lTable As DataTable
        Dim sSymd As String

        Dim CellImage As New FarPoint.Win.Spread.CellType.ImageCellType
        Dim bmpOff As System.Drawing.Bitmap = Nothing
        Dim bmpOn As System.Drawing.Bitmap = Nothing

        CheckImageCellAdd(CellImage, bmpOff, bmpOn)

        ' The sheet is emptied before querying, so an empty result leaves an empty list rather
        ' than stale rows.
        With sprUserList1.Sheets(0)

            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)          'clear
            End If
            .RowCount = 0
        End With


        sSymd = Format(Date.Today, "yyyyMMdd")

        ' buseo is the code, three spaces, then the kt name whose code is "18" plus user_bu; for
        ' user_bu "03" the lookup key is "1803". sebumyung depends on user_bu. For "06" it takes
        ' the latest doctor row started by today and either not stopped or stopped no earlier than
        ' today. For "11" it takes the bsbase station with index "1". Any other code takes the kt
        ' name keyed "19" plus user_jinchal.
        sSql = " SELECT user_id, user_name, CONCAT(user_bu,'   ',  (select kt_myung FROM kt where kt_code =CONCAT('18',user_bu))) buseo,"
        sSql += vbLf & " CASE WHEN user_bu = '06' THEN  concat (user_jinchal, ' ', ( SELECT doctor_myung FROM doctor "
        sSql += vbLf & "																				 WHERE doctor_code = user_jinchal"
        sSql += vbLf & " 																				AND (( doctor_jungji = '' AND doctor_ymd <= DATE_FORMAT(now(), '%Y%m%d') ) "
        sSql += vbLf & " 																						OR ( doctor_jungji <> '' AND doctor_ymd <= DATE_FORMAT(now(), '%Y%m%d') AND doctor_jungji >=DATE_FORMAT(now(), '%Y%m%d') ))"
        sSql += vbLf & " 																				ORDER BY doctor_ymd DESC LIMIT 1) )"
        sSql += vbLf & " 		WHEN user_bu = '11' THEN concat(user_jinchal, ' ', (SELECT bsb_stationname FROM bsbase WHERE bsb_index = '1' "
        sSql += vbLf & "																				AND bsb_station = user_jinchal LIMIT 1 ))"
        sSql += vbLf & " 		ELSE  CONCAT(user_jinchal, ' ', (SELECT kt_myung FROM kt WHERE kt_code =CONCAT('19',user_jinchal))) end sebumyung FROM member "
        ' Keeps only users whose stop date sorts after today; the filter uses the date computed
        ' just above.
        sSql += " WHERE user_jungji > '" & sSymd & "' "

        If SearchName <> "" Then
            sSql += " AND user_name LIKE '%" & MySqlHelper.EscapeString(SearchName) & "%' "
        End If

        ' If() turns a Nothing ID into an empty string so the concatenation and EscapeString get a
        ' value; the current user is left out of the list.
        sSql += " AND user_id <> '" & MySqlHelper.EscapeString(If(CurrentUserRecord.ID, "")) & "'"

        sSql += " ORDER BY user_id ASC "

        lTable = My_SELECT(myCon, sSql, WSREC.DBDir)

        With sprUserList1.Sheets(0)
            ' An empty result returns here, before the Dispose at the end.
            If lTable.Rows.Count = 0 Then
                lTable = Nothing
                Exit Sub
            End If

            If lTable.Rows.Count > 0 Then

                .RowCount = lTable.Rows.Count

                For iRowNum = 0 To .RowCount - 1
                    .Cells(iRowNum, .Columns("사용자ID").Index).Value = lTable.Rows(iRowNum)("user_id")
                    .Cells(iRowNum, .Columns("사용자이름").Index).Value = lTable.Rows(iRowNum)("user_name")
                    .Cells(iRowNum, .Columns("부서").Index).Value = lTable.Rows(iRowNum)("buseo")
                    .Cells(iRowNum, .Columns("세부부서").Index).Value = lTable.Rows(iRowNum)("sebumyung")
                    .Cells(iRowNum, .Columns("표시").Index).CellType = CellImage

                    ' Only the row equal to the sheet's active row gets bmpOn; every other row
                    ' shows bmpOff.
                    If iRowNum = .ActiveRowIndex Then
                        .Cells(iRowNum, .Columns("표시").Index).Value = bmpOn
                    Else
                        .Cells(iRowNum, .Columns("표시").Index).Value = bmpOff
                    End If
                    modComSpread.BorderSet(sprUserList1.Sheets(0), iRowNum, .Columns("사용자ID").Index, iRowNum, .Columns("세부부서").Index, New FarPoint.Win.ComplexBorderSide(6, Color.FromArgb(205, 205, 205)), False, False, False, True)         '스타일 재정의
                    ' Each row is given a preferred height of 20 after its border is drawn.
                    SetPreferHeight(sprUserList1, iRowNum, 20)
                Next
            End If

        End With

        lTable.Dispose()
        lTable = Nothing

    End Sub

    ''' <summary>
    ''' Unlike userLoad, this list neither excludes the current user nor filters by name. Sorting by
    ''' user_bu then user_id keeps each department contiguous, which the header-row logic relies on.
    ''' </summary>
    Private Sub userLoadFromBuseo(ByVal Symd As String)

        Dim sSql As String
        Dim lTable As DataTable
        Dim iRow As Integer

        Dim TmpUserInfo As userRecord = Nothing
        Dim BuData As String = ""
        Dim bmpOff As System.Drawing.Bitmap
        Dim bmpOn As System.Drawing.Bitmap
        Dim CellImage As FarPoint.Win.Spread.CellType.ImageCellType

        With sprUserList2.ActiveSheet           'member
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)          'clear
            End If
            .RowCount = 0
        End With

        CellImage = New FarPoint.Win.Spread.CellType.ImageCellType()
        bmpOff = Nothing
        bmpOn = Nothing
        CheckImageCellAdd(CellImage, bmpOff, bmpOn)


        sSql = " SELECT * FROM member "
        sSql += " WHERE user_jungji > '" & Symd & "' "
        sSql += " ORDER BY user_bu ASC, " & " user_id ASC "

        lTable = My_SELECT(myCon, sSql, WSREC.DBDir)

        If lTable.Rows.Count = 0 Then
            lTable = Nothing
            Exit Sub
        End If

        iRow = 0

        ' Layout is suspended only after the empty-result exit, so every SuspendLayout reaches the
        ' matching ResumeLayout.
        sprUserList2.SuspendLayout()

        With sprUserList2.ActiveSheet

            For Each DR As DataRow In lTable.Rows
                ' DoEvents per row keeps the form responsive while long lists load.
                Application.DoEvents()

                TmpUserInfo = userReadFromRs(DR)

                .RowCount = iRow + 1

                ' BuData starts empty, so the first user gets a header unless its code trims to
                ' empty. Codes 01, 01, 02 produce rows: header 01, user, user, header 02, user.
                If Trim(BuData) <> Trim(TmpUserInfo.Bu) Then
                    Dim buseoHeader As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                    buseoHeader.Caption = buCodeNameSeek(TmpUserInfo.Bu)                        ''''부서 부서명 
                    buseoHeader.Picture.False = My.Resources.out_minuscol
                    buseoHeader.Picture.True = My.Resources.out_pluscol

                    .Cells(iRow, .Columns("부서").Index).CellType = buseoHeader
                    ' The header is a checkbox whose True and False pictures are the plus and
                    ' minus icons; it starts as True.
                    .Cells(iRow, .Columns("부서").Index).Value = True
                    .Cells(iRow, .Columns("부서코드").Index).Text = Trim(TmpUserInfo.Bu)

                    iRow += 1

                    .RowCount = iRow + 1
                    BuData = Trim(TmpUserInfo.Bu)

                End If

                ' User rows start hidden, so at first only department headers are visible.
                .Rows(iRow).Visible = False

                .Cells(iRow, .Columns("사용자ID").Index).Text = Trim(TmpUserInfo.ID)                       ''사용자 ID
                .Cells(iRow, .Columns("사용자이름").Index).Text = Trim(TmpUserInfo.Name)                  ''''사용자이름
                .Cells(iRow, .Columns("세부부서").Index).Text = Trim(TmpUserInfo.Jinchal) & " " & sebuCodeNameSeek(TmpUserInfo.Bu, TmpUserInfo.Jinchal)                       ''세부부서
                Dim sPart As String = Trim(TmpUserInfo.Part)

                ' Part "9" is labelled administrator; any other value, including blank, is
                ' labelled general user.
                If sPart = "9" Then
                    .Cells(iRow, .Columns("소속").Index).Text = "9 관리자"
                Else
                    .Cells(iRow, .Columns("소속").Index).Text = "0 일반사용자"                  ''소속 0,9
                End If
                ' Val plus the mask turns digit text into a dashed form, so 12345678 becomes
                ' "1234-56-78"; empty or non-numeric text gives 0, shown as "000-00-00".
                .Cells(iRow, .Columns("등록일자").Index).Text = Format(Val(TmpUserInfo.Ymd), "000-00-00")        ''임시등록 발급일
                .Cells(iRow, .Columns("중지일자").Index).Text = Format(Val(TmpUserInfo.Jungji), "000-00-00")         ''중지일자
                .Cells(iRow, .Columns("최초등록일시").Index).Text = Format(Val(TmpUserInfo.inDate), "000-00-00 00:00:00")    ''최초사용자등록일
                .Cells(iRow, .Columns("등록담당자").Index).Text = Trim(TmpUserInfo.inManager)  ''최초사용자등록담당자
                .Cells(iRow, .Columns("최종수정일시").Index).Text = Format(Val(TmpUserInfo.reDate), "000-00-00 00:00:00")    ''최종사용자수정일자
                .Cells(iRow, .Columns("수정담당자").Index).Text = Trim(TmpUserInfo.upManager)  ''최종사용자수정등록담당자
                .Cells(iRow, .Columns("부서코드").Index).Text = Trim(TmpUserInfo.Bu)
                ' A zero or non-numeric password date leaves the cell blank instead of showing a
                ' zero mask.
                .Cells(iRow, .Columns("비밀번호변경일자").Index).Text = IIf(Val(TmpUserInfo.pwDate) > 0, Format(Val(TmpUserInfo.pwDate), "0000-00-00 00:00:00"), "")

                ' Trimmed strings are compared, so the tint covers every column of users whose
                ' stop date sorts before Symd.
                If Trim(TmpUserInfo.Jungji) < Trim(Symd) Then

                    .Cells(iRow, 0, iRow, .ColumnCount - 1).BackColor = Color.FromArgb(216, 200, 144)

                End If

                ' The status image is set only when both ID and name are non-empty; header rows
                ' never reach this point with their own index.
                If .Cells(iRow, .Columns("사용자ID").Index).Text <> "" And
                       .Cells(iRow, .Columns("사용자이름").Index).Text <> "" Then

                    .Cells(iRow, .Columns("표시").Index).CellType = CellImage

                    If iRow = .ActiveRowIndex Then
                        .Cells(iRow, .Columns("표시").Index).Value = bmpOn
                    Else
                        .Cells(iRow, .Columns("표시").Index).Value = bmpOff
                    End If

                End If
                ' The border spans the 부서 through 세부부서 columns, whereas userLoad starts it at
                ' 사용자ID.
                modComSpread.BorderSet(sprUserList2.Sheets(0), iRow, .Columns("부서").Index, iRow, .Columns("세부부서").Index, New FarPoint.Win.ComplexBorderSide(6, Color.FromArgb(205, 205, 205)), False, False, False, True)         '스타일 재정의
                SetPreferHeight(sprUserList2, iRow, 20)

                iRow += 1

            Next

        End With

        Me.sprUserList2.ResumeLayout()

        lTable = Nothing

    End Sub

End Class
