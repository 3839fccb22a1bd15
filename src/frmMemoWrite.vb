Imports renmeNo.modChat
Imports System.Text.RegularExpressions

''' <summary>
''' 공통/부서 메모 작성과 수정 (board 테이블)
''' </summary>
Public Class frmMemoWrite

    Friend MemoWrite As Boolean                 '새 메모 작성
    Friend GongtongGubun As Boolean             'True 공통메모, False 부서메모
    Friend BdBu As String = ""                  '부서코드 (공통 "00")
    Friend lComR As ComputerRecord              '작성 컴퓨터
    Friend AuthUser As Boolean                  '수정 권한 (작성자 본인)
    Friend MemoModificate As Boolean            '저장되면 True, 호출한 쪽이 목록을 다시 읽는다
    Friend BdAuto As Integer                    'board.bd_auto
    Friend BdUserId As String = ""              '작성자 ID
    Friend MemoWriter As String = ""            'bd_userid
    Friend MemoYmd As String = ""               'bd_ymd

    Private lRtf As String

    ' Mono 의 RichTextBox 는 핸들을 만들 때 서식을 잃는다: 호출한 쪽이 넣은 Rtf 를 받아 두었다가 Load 에서 다시 넣는다.
    Private Sub frmMemoWrite_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        lRtf = MemoRtf()
    End Sub

    Private Sub frmMemoWrite_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        RtbMemo.Rtf = lRtf
        Me.Text = If(GongtongGubun, "공통메모", "부서메모") & If(MemoWrite, " 작성", " - " & MemoWriter & " (" & MemoYmd & ")")

        ' 작성자가 아니면 읽기만 한다.
        If Not AuthUser Then
            RtbMemo.ReadOnly = True
            TsMemo.Enabled = False
            BtnSave.Visible = False
        End If

    End Sub

    ' 툴바: 선택한 글자의 모양을 켜고 끈다.
    Private Sub TsbBold_Click(sender As Object, e As EventArgs) Handles TsbBold.Click, TsbItalic.Click, TsbUnderline.Click, TsbStrike.Click
        Dim lStyle As FontStyle
        Select Case sender.Name
            Case TsbBold.Name
                lStyle = FontStyle.Bold
            Case TsbItalic.Name
                lStyle = FontStyle.Italic
            Case TsbUnderline.Name
                lStyle = FontStyle.Underline
            Case TsbStrike.Name
                lStyle = FontStyle.Strikeout
        End Select

        Dim lFont As Font = If(RtbMemo.SelectionFont, RtbMemo.Font)
        RtbMemo.SelectionFont = New Font(lFont, lFont.Style Xor lStyle)
        RtbMemo.Focus()
    End Sub

    Private Sub TsbColor_Click(sender As Object, e As EventArgs) Handles TsbColor.Click, TsbBackColor.Click
        Using lDialog As New ColorDialog
            If lDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            If sender Is TsbColor Then
                RtbMemo.SelectionColor = lDialog.Color
            Else
                RtbMemo.SelectionBackColor = lDialog.Color
            End If
        End Using
        RtbMemo.Focus()
    End Sub

    ' 등록: 새 메모는 INSERT, 작성자의 수정은 UPDATE
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        If Not AuthUser Then Exit Sub

        If MemoWrite Then
            ChatExecute(" INSERT INTO board ( bd_gubun, bd_bu, bd_content, bd_rtf, bd_userid, bd_username, bd_ymd, bd_indate, bd_dc ) " &
                        " VALUES ( @p0, @p1, @p2, @p3, @p4, (SELECT IFNULL(MAX(computer_uname), '') FROM computer WHERE computer_name = @p4), " &
                        " DATE_FORMAT(now(), '%Y%m%d'), DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '0' ) ",
                        If(GongtongGubun, "0", "1"), BdBu, RtbMemo.Text, MemoRtf(), lComR.Name)
            BdAuto = ChatSelect(" SELECT LAST_INSERT_ID() ").Rows(0)(0)
        Else
            ChatExecute(" UPDATE board SET bd_content = @p0, bd_rtf = @p1 WHERE bd_auto = @p2 AND bd_dc = '0' ",
                        RtbMemo.Text, MemoRtf(), BdAuto)
        End If

        MemoModificate = True
        Me.Close()

    End Sub

    ' Mono 의 RichTextBox 는 한글처럼 &HFF 를 넘는 글자를 \'XXXX 로 써서 다시 읽지 못하고, 끝에 \par 를 붙여 읽을 때마다
    ' 줄이 하나씩 는다: 글자는 RTF 의 \uN? 으로 바꾸고 마지막 \par 는 뺀다.
    Private Function MemoRtf() As String
        Dim lText As String = Regex.Replace(RtbMemo.Rtf, "\\'([0-9A-F]{4})", Function(m) "\u" & ((Convert.ToInt32(m.Groups(1).Value, 16) Xor &H8000) - &H8000) & "?")
        Return Regex.Replace(lText, "\\par\s*}\s*$", "}")
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

End Class
