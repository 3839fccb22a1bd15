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

    ' --- 채팅방 (frmChatting) ---

    ' --- 메모 (게시판) ---

End Module
