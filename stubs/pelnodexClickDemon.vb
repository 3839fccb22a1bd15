' Stand-in for the maker's shared library pelnodexClickDemon (the original can't be had here):
' frmComputer, the dialog that registers this computer in the messenger's computer table
' (computer_name = COMNAME, computer_uname = the person at this computer, computer_bigo =
' department code in characters 1-2 and up to three sub-unit codes in 3-4, 5-6 and 7-8).
Option Strict Off

Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon

Namespace Global.pelnodexClickDemon
    Public Class frmComputer
        Inherits DevComponents.DotNetBar.OfficeForm

        Private ReadOnly txtName As New TextBox
        Private ReadOnly txtUname As New TextBox
        Private ReadOnly cboBu As New ComboBox
        Private ReadOnly cboSebu(2) As ComboBox
        Private ReadOnly btnSave As New DevComponents.DotNetBar.ButtonX
        Private ReadOnly btnClose As New DevComponents.DotNetBar.ButtonX

        Public Sub New()
            Text = "컴퓨터 등록"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(360, 250)

            Dim labels() As String = {"컴퓨터이름", "사용자", "부서", "세부부서 1", "세부부서 2", "세부부서 3"}
            For i As Integer = 0 To labels.Length - 1
                Controls.Add(New Label With {.Text = labels(i), .Location = New Point(12, 15 + i * 32), .Size = New Size(90, 20)})
            Next
            txtName.SetBounds(105, 12, 240, 22)
            txtName.ReadOnly = True
            txtUname.SetBounds(105, 44, 240, 22)
            txtUname.MaxLength = 100
            cboBu.SetBounds(105, 76, 240, 22)
            cboBu.DropDownStyle = ComboBoxStyle.DropDownList
            Controls.AddRange(New Control() {txtName, txtUname, cboBu})
            For i As Integer = 0 To 2
                cboSebu(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                cboSebu(i).SetBounds(105, 108 + i * 32, 240, 22)
                Controls.Add(cboSebu(i))
            Next
            btnSave.Text = "저장"
            btnSave.SetBounds(185, 210, 75, 28)
            btnClose.Text = "닫기"
            btnClose.SetBounds(270, 210, 75, 28)
            btnClose.DialogResult = DialogResult.Cancel
            Controls.AddRange(New Control() {btnSave, btnClose})
            AcceptButton = btnSave
            CancelButton = btnClose

            AddHandler Load, AddressOf frmComputer_Load
            AddHandler cboBu.SelectedIndexChanged, AddressOf cboBu_SelectedIndexChanged
            AddHandler btnSave.Click, AddressOf btnSave_Click
        End Sub

        ' The computer name this dialog edits.
        Public ReadOnly Property ComputerName As String
            Get
                Return If(Trim(COMNAME & "") <> "", Trim(COMNAME), Environment.MachineName)
            End Get
        End Property

        Private Sub frmComputer_Load(ByVal sender As Object, ByVal e As EventArgs)
            txtName.Text = ComputerName

            ' Departments: kt codes '18' + 2-character code.
            cboBu.Items.Clear()
            cboBu.Items.Add("")
            For Each r As DataRow In Query("SELECT MID(kt_code, 3, 2) AS code, kt_myung AS name FROM kt WHERE LEFT(kt_code, 2) = '18' AND LENGTH(kt_code) = 4 ORDER BY kt_code").Rows
                cboBu.Items.Add(Trim(r("code") & "") & " " & Trim(r("name") & ""))
            Next

            Dim bigo As String = ""
            Dim t As DataTable = Query("SELECT computer_uname, computer_bigo FROM computer WHERE computer_name = @p0", ComputerName)
            If t.Rows.Count > 0 Then
                txtUname.Text = Trim(t.Rows(0)("computer_uname") & "")
                bigo = Trim(t.Rows(0)("computer_bigo") & "")
            End If
            SelectCode(cboBu, Strings.Left(bigo, 2))
            FillSebuLists()
            For i As Integer = 0 To 2
                SelectCode(cboSebu(i), Trim(Mid(bigo, 3 + i * 2, 2)))
            Next
        End Sub

        Private Sub cboBu_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            FillSebuLists()
        End Sub

        ' Sub-units of the chosen department: doctors valid today for 06, bsbase stations
        ' (index 1) for 11, otherwise kt codes '19' + 2-character code.
        Private Sub FillSebuLists()
            Dim sql As String
            Select Case CodeOf(cboBu.SelectedItem)
                Case ""
                    sql = ""
                Case "06"
                    sql = "SELECT doctor_code AS code, MAX(doctor_myung) AS name FROM doctor WHERE doctor_ymd <= DATE_FORMAT(NOW(), '%Y%m%d')" &
                          " AND (doctor_jungji = '' OR doctor_jungji >= DATE_FORMAT(NOW(), '%Y%m%d')) AND LENGTH(doctor_code) <= 2 GROUP BY doctor_code ORDER BY doctor_code"
                Case "11"
                    sql = "SELECT bsb_station AS code, bsb_stationname AS name FROM bsbase WHERE bsb_index = '1' AND LENGTH(bsb_station) <= 2 ORDER BY bsb_station"
                Case Else
                    sql = "SELECT MID(kt_code, 3, 2) AS code, kt_myung AS name FROM kt WHERE LEFT(kt_code, 2) = '19' AND LENGTH(kt_code) = 4 ORDER BY kt_code"
            End Select
            Dim t As DataTable = If(sql = "", New DataTable, Query(sql))
            For i As Integer = 0 To 2
                Dim keep As String = CodeOf(cboSebu(i).SelectedItem)
                cboSebu(i).Items.Clear()
                cboSebu(i).Items.Add("")
                For Each r As DataRow In t.Rows
                    cboSebu(i).Items.Add(Trim(r("code") & "") & " " & Trim(r("name") & ""))
                Next
                SelectCode(cboSebu(i), keep)
            Next
        End Sub

        Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Trim(txtUname.Text) = "" Then
                Msg("사용자 이름을 입력하세요.", MessageBoxButtons.OK, 1, "")
                txtUname.Focus()
                Exit Sub
            End If
            Dim bu As String = CodeOf(cboBu.SelectedItem)
            If bu = "" Then
                Msg("부서를 선택하세요.", MessageBoxButtons.OK, 1, "")
                cboBu.Focus()
                Exit Sub
            End If

            ' Chosen sub-units are moved to the front: 3-4, then 5-6, then 7-8.
            Dim bigo As String = bu.PadRight(2)
            For i As Integer = 0 To 2
                If CodeOf(cboSebu(i).SelectedItem) <> "" Then bigo &= CodeOf(cboSebu(i).SelectedItem).PadRight(2)
            Next

            Try
                Using cmd As New MySqlCommand("INSERT INTO computer (computer_name, computer_uname, computer_bigo) VALUES (@name, @uname, @bigo)" &
                                              " ON DUPLICATE KEY UPDATE computer_uname = VALUES(computer_uname), computer_bigo = VALUES(computer_bigo)", myCon)
                    cmd.Parameters.AddWithValue("@name", ComputerName)
                    cmd.Parameters.AddWithValue("@uname", Trim(txtUname.Text))
                    cmd.Parameters.AddWithValue("@bigo", bigo.TrimEnd())
                    If myCon.State <> ConnectionState.Open Then myCon.Open()
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Msg("저장하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 3, "")
                Exit Sub
            End Try
            DialogResult = DialogResult.OK
            Close()
        End Sub

        ' Rows of a query on myCon with @p0, @p1 ... bound to values (an empty table on an error).
        Private Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim t As New DataTable
            Try
                If myCon.State <> ConnectionState.Open Then myCon.Open()
                Using cmd As New MySqlCommand(sql, myCon)
                    For i As Integer = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(t)
                    End Using
                End Using
            Catch ex As Exception
                Console.Error.WriteLine("frmComputer: " & ex.Message)
            End Try
            Return t
        End Function

        Private Shared Sub SelectCode(ByVal cbo As ComboBox, ByVal code As String)
            cbo.SelectedIndex = 0
            If Trim(code) = "" Then Exit Sub
            For i As Integer = 1 To cbo.Items.Count - 1
                If CodeOf(cbo.Items(i)) = Trim(code) Then cbo.SelectedIndex = i : Exit For
            Next
        End Sub

        ' The code part ("06" of "06 내과") of a list item.
        Private Shared Function CodeOf(ByVal item As Object) As String
            Dim s As String = Trim(item & "")
            Dim sp As Integer = s.IndexOf(" "c)
            Return If(sp < 0, s, s.Substring(0, sp))
        End Function

    End Class
End Namespace
