' Stand-in for the maker's shared library pelnodexModCommon (the original can't be had here).
' It holds what src/ uses from it: the one shared MySQL connection and its settings, the database
' helpers (My_SELECT, My_EXECUTE, byteToBlobField, TableCreate for the messenger's eight tables),
' look-ups in the host site's tables (member, kt, doctor, bsbase), message box, file compression,
' saved control sizes, password hashing (modUser) and the settings-file check (CsException).
Option Strict Off

Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient

Namespace Global.pelnodexModCommon

    ' Type of WSREC. DBDir is the database (schema) name passed to every helper.
    Public Structure WSRecord
        Public DBDir As String
    End Structure

    Public Module modCommon

        Public myCon As MySqlConnection
        Public WSREC As WSRecord
        Public BasePath As String = ""
        Public COMNAME As String = ""
        Public COMIP As String = ""

        ' ---------------------------------------------------------------- connection

        ' Opens a new connection from the appSettings DbServer, DbPort, DbUser, DbPassword and
        ' DbDatabase of the program's config file and puts it in myCon (also when opening fails,
        ' so myCon is never Nothing afterwards). Returns True when it is open. Never throws.
        ' silent = False shows a message box on failure.
        Public Function DbConLoad2(ByVal silent As Boolean) As Boolean
            Dim con As MySqlConnection = Nothing
            Try
                Dim cfg As NameValueCollection = ConfigurationManager.AppSettings
                Dim csb As New MySqlConnectionStringBuilder()
                csb.Server = cfg("DbServer") & ""
                csb.Port = CUInt(If(Val(cfg("DbPort") & "") > 0, Val(cfg("DbPort") & ""), 3306))
                csb.UserID = cfg("DbUser") & ""
                csb.Password = cfg("DbPassword") & ""
                csb.Database = cfg("DbDatabase") & ""
                csb.CharacterSet = "utf8mb4"
                csb.AllowBatch = True
                csb.ConnectionTimeout = 5
                If csb.Server = "" Then Throw New ConfigurationErrorsException("appSettings DbServer is missing in " & AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)

                WSREC.DBDir = csb.Database
                If myCon IsNot Nothing Then
                    Try
                        myCon.Dispose()
                    Catch
                    End Try
                End If
                con = New MySqlConnection(csb.ConnectionString)
                myCon = con
                con.Open()
                SessionSetup(con)
                Return True
            Catch ex As Exception
                LogError("DbConLoad2", "", ex)
                If con IsNot Nothing AndAlso con.State <> ConnectionState.Closed Then
                    Try
                        con.Close()
                    Catch
                    End Try
                End If
                If Not silent Then Msg("데이터베이스에 연결할 수 없습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 3, "")
                Return False
            End Try
        End Function

        ' Session settings the messenger's SQL needs: no ONLY_FULL_GROUP_BY (the chat queries
        ' group by ch_auto while selecting *), backslash escapes allowed.
        Private Sub SessionSetup(ByVal con As MySqlConnection)
            Dim mode As String
            Using cmd As New MySqlCommand("SELECT @@SESSION.sql_mode", con)
                mode = cmd.ExecuteScalar() & ""
            End Using
            Dim keep As New List(Of String)
            For Each m As String In mode.Split(","c)
                If m <> "" AndAlso m <> "ONLY_FULL_GROUP_BY" AndAlso m <> "NO_BACKSLASH_ESCAPES" Then keep.Add(m)
            Next
            Using cmd As New MySqlCommand("SET SESSION sql_mode = @mode", con)
                cmd.Parameters.AddWithValue("@mode", String.Join(",", keep))
                cmd.ExecuteNonQuery()
            End Using
            ' MySQL 8 caches INFORMATION_SCHEMA.TABLES.AUTO_INCREMENT, which the chat code reads.
            ' MariaDB has no such variable, so an error here is ignored.
            Try
                Using cmd As New MySqlCommand("SET SESSION information_schema_stats_expiry = 0", con)
                    cmd.ExecuteNonQuery()
                End Using
            Catch
            End Try
        End Sub

        ' Opens a closed connection again and switches to dbDir when given.
        Private Sub EnsureOpen(ByVal con As MySqlConnection, ByVal dbDir As String)
            If con.State = ConnectionState.Closed Then
                con.Open()
                SessionSetup(con)
            End If
            If dbDir <> "" AndAlso Not String.Equals(con.Database, dbDir, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(dbDir)
        End Sub

        Private Sub LogError(ByVal where As String, ByVal sql As String, ByVal ex As Exception)
            Console.Error.WriteLine(Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & where & ": " & ex.Message & If(sql <> "", vbLf & "  SQL: " & sql, ""))
        End Sub

        ' ---------------------------------------------------------------- database helpers

        ' Runs a query and returns its rows. Never returns Nothing: on an error the table is empty.
        Public Function My_SELECT(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal dbDir As String = "") As DataTable
            Dim dt As New DataTable
            Try
                EnsureOpen(con, dbDir)
                Using da As New MySqlDataAdapter(sql, con)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
                LogError("My_SELECT", sql, ex)
            End Try
            Return dt
        End Function

        ' Runs INSERT / UPDATE / DELETE (also several statements separated by ";").
        ' Returns the affected row count, -1 on an error. Never throws.
        Public Function My_EXECUTE(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal dbDir As String = "") As Integer
            Try
                EnsureOpen(con, dbDir)
                Using cmd As New MySqlCommand(sql, con)
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                LogError("My_EXECUTE", sql, ex)
                Return -1
            End Try
        End Function

        ' Runs sql with its one unquoted ? bound to data as a BLOB (Nothing writes NULL).
        Public Function byteToBlobField(ByVal con As MySqlConnection, ByVal sql As String, ByVal data As Byte(), Optional ByVal dbDir As String = "") As Boolean
            Try
                Dim pos As Integer = -1
                Dim quote As Char = ChrW(0)
                Dim i As Integer = 0
                Do While i < sql.Length
                    Dim c As Char = sql(i)
                    If quote <> ChrW(0) Then
                        If c = "\"c Then
                            i += 1
                        ElseIf c = quote Then
                            quote = ChrW(0)
                        End If
                    ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                        quote = c
                    ElseIf c = "?"c Then
                        pos = i
                        Exit Do
                    End If
                    i += 1
                Loop
                If pos < 0 Then Throw New ArgumentException("no ? placeholder for the blob")

                EnsureOpen(con, dbDir)
                Using cmd As New MySqlCommand(sql.Substring(0, pos) & "@blobData" & sql.Substring(pos + 1), con)
                    cmd.Parameters.Add("@blobData", MySqlDbType.LongBlob).Value = If(data Is Nothing, CObj(DBNull.Value), data)
                    cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                LogError("byteToBlobField", sql, ex)
                Return False
            End Try
        End Function

        ' CREATE TABLE IF NOT EXISTS for one of the messenger's own tables; suffix is added to the
        ' table name ("" = the plain name). Returns True when the table exists afterwards.
        Public Function TableCreate(ByVal con As MySqlConnection, ByVal suffix As String, ByVal dbDir As String, ByVal tableName As String) As Boolean
            Dim cols As String
            Select Case LCase(Trim(tableName))
                Case "chatmessage"
                    cols = "ch_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY, ch_chlauto INT NOT NULL DEFAULT 0," &
                        " ch_gubun CHAR(1) NOT NULL DEFAULT '0', ch_groupgubun CHAR(1) NOT NULL DEFAULT '0'," &
                        " ch_id VARCHAR(50) NOT NULL DEFAULT '', ch_username VARCHAR(100) NOT NULL DEFAULT ''," &
                        " ch_content TEXT NOT NULL, ch_updatedate VARCHAR(14) NOT NULL DEFAULT ''," &
                        " ch_indate VARCHAR(14) NOT NULL DEFAULT '', ch_inuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " ch_dc CHAR(1) NOT NULL DEFAULT '0', ch_dcdate VARCHAR(14) NOT NULL DEFAULT '', ch_dcuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " ch_etc1 VARCHAR(10) NOT NULL DEFAULT '', ch_etc2 VARCHAR(20) NOT NULL DEFAULT '', ch_etc3 VARCHAR(20) NOT NULL DEFAULT ''," &
                        " ch_etc4 VARCHAR(100) NOT NULL DEFAULT '', ch_etc5 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " KEY ix_ch_room (ch_chlauto, ch_gubun, ch_groupgubun, ch_dc, ch_auto), KEY ix_ch_user (ch_username, ch_auto)"
                Case "chatlist"
                    cols = "chl_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY," &
                        " chl_gubun CHAR(1) NOT NULL DEFAULT '0', chl_groupgubun CHAR(1) NOT NULL DEFAULT '0'," &
                        " chl_name VARCHAR(1000) NOT NULL DEFAULT '', chl_createid VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chl_otherid VARCHAR(50) NOT NULL DEFAULT '', chl_updatedate VARCHAR(14) NOT NULL DEFAULT ''," &
                        " chl_dc CHAR(1) NOT NULL DEFAULT '0', chl_indate VARCHAR(14) NOT NULL DEFAULT '', chl_inuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chl_dcdate VARCHAR(14) NOT NULL DEFAULT '', chl_dcuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chl_etc1 VARCHAR(100) NOT NULL DEFAULT '', chl_etc2 VARCHAR(100) NOT NULL DEFAULT '', chl_etc3 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " chl_etc4 VARCHAR(100) NOT NULL DEFAULT '', chl_etc5 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " KEY ix_chl_ids (chl_gubun, chl_groupgubun, chl_dc, chl_createid, chl_otherid), KEY ix_chl_name (chl_name(191))"
                Case "chatuserinfo"
                    cols = "chu_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY," &
                        " chu_userid VARCHAR(50) NOT NULL DEFAULT '', chu_chlauto INT NOT NULL DEFAULT 0," &
                        " chu_gubun CHAR(1) NOT NULL DEFAULT '0', chu_groupgubun CHAR(1) NOT NULL DEFAULT '0'," &
                        " chu_bangname VARCHAR(50) NOT NULL DEFAULT '', chu_alrim CHAR(1) NOT NULL DEFAULT '0'," &
                        " chu_alrimform CHAR(1) NOT NULL DEFAULT '0', chu_focus CHAR(1) NOT NULL DEFAULT '0'," &
                        " chu_unread INT NOT NULL DEFAULT 0, chu_dc CHAR(1) NOT NULL DEFAULT '0'," &
                        " chu_indate VARCHAR(14) NOT NULL DEFAULT '', chu_inuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chu_dcdate VARCHAR(14) NOT NULL DEFAULT '', chu_dcuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chu_etc1 VARCHAR(100) NOT NULL DEFAULT '', chu_etc2 VARCHAR(100) NOT NULL DEFAULT '', chu_etc3 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " chu_etc4 VARCHAR(100) NOT NULL DEFAULT '', chu_etc5 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " KEY ix_chu_member (chu_userid, chu_chlauto, chu_gubun, chu_groupgubun, chu_dc), KEY ix_chu_room (chu_chlauto)"
                Case "chatread"
                    cols = "chr_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY," &
                        " chr_chauto INT NOT NULL DEFAULT 0, chr_chlauto INT NOT NULL DEFAULT 0, chr_userid VARCHAR(50) NOT NULL DEFAULT ''," &
                        " chr_gubun CHAR(1) NOT NULL DEFAULT '0', chr_groupgubun CHAR(1) NOT NULL DEFAULT '0'," &
                        " chr_userread CHAR(1) NOT NULL DEFAULT '0', chr_allread CHAR(1) NOT NULL DEFAULT '0'," &
                        " chr_leave CHAR(1) NOT NULL DEFAULT '0', chr_dc CHAR(1) NOT NULL DEFAULT '0'," &
                        " chr_indate VARCHAR(14) NOT NULL DEFAULT '', chr_inuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " KEY ix_chr_msg (chr_chauto), KEY ix_chr_user (chr_userid, chr_chlauto, chr_gubun, chr_groupgubun)"
                Case "chatfile"
                    cols = "chf_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY," &
                        " chf_chauto INT NOT NULL DEFAULT 0, chf_gubun CHAR(1) NOT NULL DEFAULT '0'," &
                        " chf_symd VARCHAR(8) NOT NULL DEFAULT '', chf_eymd VARCHAR(8) NOT NULL DEFAULT ''," &
                        " chf_user VARCHAR(50) NOT NULL DEFAULT '', chf_filedata LONGBLOB NULL," &
                        " chf_filename VARCHAR(255) NOT NULL DEFAULT '', chf_extension VARCHAR(20) NOT NULL DEFAULT ''," &
                        " chf_filesize INT NOT NULL DEFAULT 0," &
                        " KEY ix_chf_msg (chf_chauto), KEY ix_chf_eymd (chf_eymd)"
                Case "board"
                    cols = "bd_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY," &
                        " bd_gubun CHAR(1) NOT NULL DEFAULT '0', bd_bu VARCHAR(10) NOT NULL DEFAULT ''," &
                        " bd_content TEXT NULL, bd_rtf MEDIUMTEXT NOT NULL," &
                        " bd_userid VARCHAR(50) NOT NULL DEFAULT '', bd_username VARCHAR(100) NOT NULL DEFAULT ''," &
                        " bd_ymd VARCHAR(8) NOT NULL DEFAULT '', bd_indate VARCHAR(14) NOT NULL DEFAULT '', bd_inuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " bd_update VARCHAR(14) NOT NULL DEFAULT '', bd_upuser VARCHAR(50) NOT NULL DEFAULT ''," &
                        " bd_dc CHAR(1) NOT NULL DEFAULT '0', bd_dcuser VARCHAR(50) NOT NULL DEFAULT '', bd_dcdate VARCHAR(14) NOT NULL DEFAULT ''," &
                        " bd_etc1 VARCHAR(100) NOT NULL DEFAULT '', bd_etc2 VARCHAR(100) NOT NULL DEFAULT '', bd_etc3 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " bd_etc4 VARCHAR(100) NOT NULL DEFAULT '', bd_etc5 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " KEY ix_bd (bd_gubun, bd_bu, bd_dc, bd_auto)"
                Case "computer"
                    cols = "computer_name VARCHAR(50) NOT NULL PRIMARY KEY," &
                        " computer_uname VARCHAR(100) NOT NULL DEFAULT '', computer_bigo VARCHAR(100) NOT NULL DEFAULT ''," &
                        " computer_etc1 VARCHAR(100) NOT NULL DEFAULT '', computer_etc2 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " computer_etc3 VARCHAR(10) NOT NULL DEFAULT '', computer_etc4 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " computer_etc5 VARCHAR(100) NOT NULL DEFAULT ''"
                Case "chatso"
                    cols = "cs_id VARCHAR(50) NOT NULL, cs_socode VARCHAR(50) NOT NULL, cs_soname VARCHAR(100) NOT NULL," &
                        " cs_so TEXT NOT NULL," &
                        " cs_etc1 VARCHAR(100) NOT NULL DEFAULT '', cs_etc2 VARCHAR(100) NOT NULL DEFAULT '', cs_etc3 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " cs_etc4 VARCHAR(100) NOT NULL DEFAULT '', cs_etc5 VARCHAR(100) NOT NULL DEFAULT ''," &
                        " PRIMARY KEY (cs_id, cs_socode, cs_soname)"
                Case Else
                    LogError("TableCreate", "", New ArgumentException("unknown table " & tableName))
                    Return False
            End Select
            Dim sql As String = "CREATE TABLE IF NOT EXISTS `" & LCase(Trim(tableName)) & suffix & "` (" & cols & ") ENGINE=InnoDB DEFAULT CHARSET=utf8mb4"
            Return My_EXECUTE(con, sql, dbDir) >= 0
        End Function

        ' Makes text safe inside single quotes of a MySQL literal. mode is not used.
        Public Function SqlStr(ByVal text As String, Optional ByVal mode As Integer = 0) As String
            If text Is Nothing Then Return ""
            Return MySqlHelper.EscapeString(text)
        End Function

        ' The database server's current time as yyyyMMddHHmmss (local time if the server can't be asked).
        Public Function ServerDateNow() As String
            Dim s As String = SeekValue("SELECT DATE_FORMAT(NOW(), '%Y%m%d%H%i%s')")
            If s.Length <> 14 Then s = Format(Now, "yyyyMMddHHmmss")
            Return s
        End Function

        ' ---------------------------------------------------------------- look-ups in the host tables

        ' First column of the first row of a query on myCon, with @p0, @p1 ... bound to values; "" if none.
        Private Function SeekValue(ByVal sql As String, ByVal ParamArray values() As Object) As String
            Try
                EnsureOpen(myCon, WSREC.DBDir)
                Using cmd As New MySqlCommand(sql, myCon)
                    For i As Integer = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    Dim o As Object = cmd.ExecuteScalar()
                    If o Is Nothing OrElse IsDBNull(o) Then Return ""
                    Return Trim(o.ToString())
                End Using
            Catch ex As Exception
                LogError("SeekValue", sql, ex)
                Return ""
            End Try
        End Function

        ' member.user_name of a user id.
        Public Function userNameSeek(ByVal userId As String) As String
            If Trim(userId & "") = "" Then Return ""
            Return SeekValue("SELECT user_name FROM member WHERE user_id = @p0 LIMIT 1", Trim(userId))
        End Function

        ' Department name of a 2-character department code (kt_code '18' + code).
        Public Function BuseoSeek(ByVal buCode As String) As String
            If Trim(buCode & "") = "" Then Return ""
            Return SeekValue("SELECT kt_myung FROM kt WHERE kt_code = @p0 LIMIT 1", "18" & Trim(buCode))
        End Function

        ' Department code and name, e.g. "06 내과" (only the code when kt has no name for it).
        Public Function buCodeNameSeek(ByVal buCode As String) As String
            If Trim(buCode & "") = "" Then Return ""
            Return Trim(Trim(buCode) & " " & BuseoSeek(buCode))
        End Function

        ' Name of a sub-department: a doctor for department 06, a station (bsbase index 1) for
        ' department 11, otherwise kt_code '19' + code.
        Public Function sebuCodeNameSeek(ByVal bu As String, ByVal jinchal As String) As String
            If Trim(jinchal & "") = "" Then Return ""
            Select Case Trim(bu & "")
                Case "06"
                    Return JinchalMyungSeek(jinchal)
                Case "11"
                    Return bsBaseNameSeek("1", jinchal)
                Case Else
                    Return SeekValue("SELECT kt_myung FROM kt WHERE kt_code = @p0 LIMIT 1", "19" & Trim(jinchal))
            End Select
        End Function

        ' Doctor name of a doctor code: the newest row that is valid today.
        Public Function JinchalMyungSeek(ByVal code As String) As String
            If Trim(code & "") = "" Then Return ""
            Return SeekValue("SELECT doctor_myung FROM doctor WHERE doctor_code = @p0" &
                             " AND doctor_ymd <= DATE_FORMAT(NOW(), '%Y%m%d')" &
                             " AND (doctor_jungji = '' OR doctor_jungji >= DATE_FORMAT(NOW(), '%Y%m%d'))" &
                             " ORDER BY doctor_ymd DESC LIMIT 1", Trim(code))
        End Function

        ' bsbase station name of a station code in list index (always "1" in src/).
        Public Function bsBaseNameSeek(ByVal index As String, ByVal code As String) As String
            If Trim(code & "") = "" Then Return ""
            Return SeekValue("SELECT bsb_stationname FROM bsbase WHERE bsb_index = @p0 AND bsb_station = @p1 LIMIT 1", Trim(index & ""), Trim(code))
        End Function

        ' IPv4 address of a computer name: through DNS, else (for this computer) the first
        ' address of a network card; "" when none is found.
        Public Function ComputerIPSeek(ByVal computerName As String) As String
            Try
                For Each a As IPAddress In Dns.GetHostAddresses(computerName)
                    If a.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a) Then Return a.ToString()
                Next
            Catch
            End Try
            If String.Equals(computerName, Environment.MachineName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(computerName, Dns.GetHostName(), StringComparison.OrdinalIgnoreCase) Then
                Try
                    For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        If nic.OperationalStatus = OperationalStatus.Up AndAlso nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                            For Each ua As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                                If ua.Address.AddressFamily = AddressFamily.InterNetwork Then Return ua.Address.ToString()
                            Next
                        End If
                    Next
                Catch
                End Try
            End If
            Return ""
        End Function

        ' ---------------------------------------------------------------- UI helpers

        ' MessageBox.Show with the program's caption. kind: 1 information, 2 warning, 3 error,
        ' 4 question, other values no icon. title "" gives the default caption.
        Public Function Msg(ByVal prompt As String, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal kind As Integer = 1, Optional ByVal title As String = "") As DialogResult
            Dim icon As MessageBoxIcon = MessageBoxIcon.None
            Select Case kind
                Case 1 : icon = MessageBoxIcon.Information
                Case 2 : icon = MessageBoxIcon.Warning
                Case 3 : icon = MessageBoxIcon.Error
                Case 4 : icon = MessageBoxIcon.Question
            End Select
            If title = "" Then title = "알림"
            Return MessageBox.Show(prompt, title, buttons, icon)
        End Function

        ' Lets the window process its pending messages (once per call; n is not a wait time).
        Public Sub DoEvents(Optional ByVal n As Integer = 0)
            Application.DoEvents()
        End Sub

        ' Sets a row of the active sheet to its preferred height plus extra pixels.
        Public Sub SetPreferHeight(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal row As Integer, Optional ByVal extra As Integer = 0)
            Dim sh As FarPoint.Win.Spread.SheetView = spread.ActiveSheet
            If sh Is Nothing OrElse row < 0 OrElse row >= sh.RowCount Then Exit Sub
            sh.SetRowHeight(row, CInt(Math.Ceiling(sh.GetPreferredRowHeight(row))) + extra)
        End Sub

        ' Stores "name|left|top|width|height" of the form and of every named control on it.
        Public Sub ControlsSize_MakeCollection(ByVal frm As Form, ByRef store As StringCollection)
            If store Is Nothing Then store = New StringCollection Else store.Clear()
            Dim b As Rectangle = If(frm.WindowState = FormWindowState.Normal, frm.Bounds, frm.RestoreBounds)
            store.Add(frm.Name & "|" & b.Left & "|" & b.Top & "|" & b.Width & "|" & b.Height)
            AddControlSizes(frm, store)
        End Sub

        Private Sub AddControlSizes(ByVal parent As Control, ByVal store As StringCollection)
            For Each c As Control In parent.Controls
                If c.Name <> "" Then store.Add(c.Name & "|" & c.Left & "|" & c.Top & "|" & c.Width & "|" & c.Height)
                If c.HasChildren Then AddControlSizes(c, store)
            Next
        End Sub

        ' Puts back what ControlsSize_MakeCollection stored; nothing happens for an empty store.
        Public Sub ControlsSize_Load(ByVal frm As Form, ByVal store As StringCollection)
            If store Is Nothing Then Exit Sub
            For Each line As String In store
                Dim p() As String = (line & "").Split("|"c)
                If p.Length <> 5 OrElse p(0) = "" Then Continue For
                Dim c As Control = Nothing
                If p(0) = frm.Name Then
                    c = frm
                Else
                    Dim found() As Control = frm.Controls.Find(p(0), True)
                    If found.Length > 0 Then c = found(0)
                End If
                If c Is Nothing OrElse Val(p(3)) <= 0 OrElse Val(p(4)) <= 0 Then Continue For
                If c Is frm Then frm.StartPosition = FormStartPosition.Manual
                c.SetBounds(CInt(Val(p(1))), CInt(Val(p(2))), CInt(Val(p(3))), CInt(Val(p(4))))
            Next
        End Sub

        ' ---------------------------------------------------------------- files

        ' Reads a file and returns its bytes compressed with GZip.
        Public Function CompressByte(ByVal path As String) As Byte()
            Dim raw() As Byte = File.ReadAllBytes(path)
            Using ms As New MemoryStream()
                Using gz As New GZipStream(ms, CompressionMode.Compress, True)
                    gz.Write(raw, 0, raw.Length)
                End Using
                Return ms.ToArray()
            End Using
        End Function

        ' Writes data made by CompressByte, uncompressed, to targetPath (data that is not GZip is
        ' written as it is).
        Public Sub DecompressFile_FromByte(ByVal data As Byte(), ByVal targetPath As String)
            Using fs As New FileStream(targetPath, FileMode.Create, FileAccess.Write)
                If data.Length >= 2 AndAlso data(0) = &H1F AndAlso data(1) = &H8B Then
                    Using gz As New GZipStream(New MemoryStream(data), CompressionMode.Decompress)
                        gz.CopyTo(fs)
                    End Using
                Else
                    fs.Write(data, 0, data.Length)
                End If
            End Using
        End Sub

    End Module

    Public Module modUser

        ' The form in which member.user_pass may hold a password: "SHA256" or "MD5" give the
        ' lower-case hex hash of the UTF-8 text, anything else the text itself.
        Public Function passwordEncryption(ByVal encType As String, ByVal plain As String) As String
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(plain & "")
            Dim hash() As Byte
            Select Case UCase(Trim(encType & ""))
                Case "SHA256"
                    Using h As SHA256 = SHA256.Create()
                        hash = h.ComputeHash(bytes)
                    End Using
                Case "MD5"
                    Using h As MD5 = MD5.Create()
                        hash = h.ComputeHash(bytes)
                    End Using
                Case Else
                    Return plain & ""
            End Select
            Dim sb As New StringBuilder()
            For Each b As Byte In hash
                sb.Append(b.ToString("x2"))
            Next
            Return sb.ToString()
        End Function

    End Module

    Public Class CsException

        ' Called when reading My.Settings failed. For a broken user settings file: tells the user,
        ' deletes the file so the next start works, and returns True (this start stops).
        ' A broken program config file (renmeNo.exe.config) is reported but not deleted.
        ' Returns False for errors that are not settings errors.
        Public Shared Function ErrorOfMySetting(ByVal ex As Exception) As Boolean
            Dim e As Exception = ex
            Dim fileName As String = ""
            Dim isConfigError As Boolean = False
            Do While e IsNot Nothing
                If TypeOf e Is ConfigurationException Then
                    isConfigError = True
                    If fileName = "" Then fileName = CType(e, ConfigurationException).Filename & ""
                End If
                e = e.InnerException
            Loop
            If Not isConfigError Then Return False

            Dim appConfig As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile & ""
            If fileName = "" OrElse (appConfig <> "" AndAlso String.Equals(Path.GetFullPath(fileName), Path.GetFullPath(appConfig), StringComparison.OrdinalIgnoreCase)) Then
                MessageBox.Show("프로그램 설정 파일을 읽을 수 없습니다." & vbCrLf & appConfig & vbCrLf & vbCrLf & ex.Message,
                                "설정 오류", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            End If

            Dim deleted As Boolean = False
            Try
                If File.Exists(fileName) Then File.Delete(fileName)
                deleted = True
            Catch
            End Try
            If deleted Then
                MessageBox.Show("사용자 설정 파일이 손상되어 삭제했습니다. 프로그램을 다시 실행해 주세요." & vbCrLf & fileName,
                                "설정 오류", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("사용자 설정 파일이 손상되었습니다. 아래 파일을 삭제한 후 다시 실행해 주세요." & vbCrLf & fileName,
                                "설정 오류", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return True
        End Function

    End Class

End Namespace
