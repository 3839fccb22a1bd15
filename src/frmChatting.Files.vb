' Handles stored chat attachments and the chat grid's mouse and context-menu actions. Moving the
' mouse over the SprChat grid sets the sheet's active row and column, and underlines rows whose
' Tag or ReplyAuto cell is not blank. The download and delete menu handlers then act on that
' active cell, reading the row's numeric Tag as the attachment key. Downloading loads the chatfile
' row by that key, asks for a save path and writes the decompressed bytes there. The remaining
' handlers open frmChatSo in search or register mode, and copy or paste TxtChat text through the
' clipboard.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Imports renmeNo.modChat
Imports System.Timers
Imports pelnodexClickDemon.clsHTTP
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.Runtime.CompilerServices

Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm



    ''' <summary>
    ''' FileAuto is matched against chf_auto; only the first returned row is used, and no row at all
    ''' is reported as an expired or deleted file.
    ''' </summary>
    Private Sub ChatFileDownload(FileAuto As Integer)
        Dim mFilter As New List(Of String)

        Dim SQL As String = String.Format(" SELECT * FROM chatfile WHERE chf_auto = '{0}' ", FileAuto)

        Dim mDt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)

        If mDt.Rows.Count > 0 Then
            Dim tExtension As String = Trim($"{mDt.Rows(0).Item("chf_extension")}")
            Dim tFullFileName As String = mDt.Rows(0).Item("chf_filename")

            Dim bFileData As Object = mDt.Rows(0).Item("chf_filedata")
            ' A DBNull chf_filedata becomes Nothing, so a row whose data column was emptied is
            ' reported the same way as a missing row.
            Dim mByteData() As Byte = If(IsDBNull(bFileData), Nothing, bFileData)
            If mByteData Is Nothing Then
                Msg("해당 파일이 만료되었거나 삭제되었습니다.", MessageBoxButtons.OK, 1, "")
                ' The table is disposed before this early exit as well as at the end, so every
                ' path releases it.
                mDt.Dispose() : Exit Sub
            End If

            ' For an extension value X, the joined filter reads "*X|*X|All Files(*.*)|*.*".
            If tExtension <> "" Then mFilter.Add($"*{tExtension}|*{tExtension}")

            mFilter.Add("All Files(*.*)|*.*")

            ' The lambda returns True only after DecompressFile_FromByte finishes without
            ' throwing. Cancelling the dialog also returns False, but it shows no message.
            Dim SaveFileDialogEx = Function(tFileName As String) As Boolean
                                       Using mDialog As New SaveFileDialog
                                           mDialog.Title = "첨부파일 저장..."
                                           mDialog.Filter = Join(mFilter.ToArray, "|")
                                           mDialog.FileName = tFileName

                                           If mDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                                               Try
                                                   If mByteData IsNot Nothing Then
                                                       DecompressFile_FromByte(mByteData, mDialog.FileName)
                                                   Else
                                                       Msg("파일이 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
                                                       Return False
                                                   End If
                                               Catch ex As Exception
                                                   Msg("파일을 저장하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
                                                   Return False
                                               End Try
                                           Else
                                               Return False
                                           End If

                                           Return True
                                       End Using

                                   End Function

            ' The stored chf_filename is offered as the default name in the dialog.
            If SaveFileDialogEx(tFullFileName) Then
                Msg("파일이 저장되었습니다.", MessageBoxButtons.OK, 1, "")
            End If

        Else
            Msg("해당 파일이 만료되었거나 삭제되었습니다.", MessageBoxButtons.OK, 1, "")
        End If

        mDt.Dispose() : mDt = Nothing

    End Sub

    ''' <summary>
    ''' The thresholds are tested from largest to smallest, so each size gets the largest unit it
    ''' reaches. For example, 1536 is below 1048576 and at least 1024, so it gives 1536/1024 = 1.5,
    ''' formatted by "##.##" as "1.5 KB". 500 gives "500 Bytes", and zero or negative input keeps "0
    ''' Bytes".
    ''' </summary>
    Private Function GetFileSize(ByVal ByteSize As Double) As String
        Dim SizeStr As String = "0 Bytes"

        If ByteSize >= 1073741824 Then 'GB    1,073,741,824
            SizeStr = $"{(ByteSize / 1073741824):##.##}" & " GB"
        ElseIf ByteSize >= 1048576 Then 'MB
            SizeStr = $"{(ByteSize / 1048576):##.##}" & " MB"
        ElseIf ByteSize >= 1024 Then 'KB
            SizeStr = $"{(ByteSize / 1024):##.##}" & " KB"
        ElseIf ByteSize > 0 AndAlso ByteSize < 1024 Then
            SizeStr = ByteSize.ToString & " Bytes"
        End If

        Return SizeStr
    End Function

    ''' <summary>
    ''' Holds the last row underlined by SprChat_MouseMove, so the next move can restore its font; 0
    ''' means no row has been underlined yet.
    ''' </summary>
    Dim HoverRow As Integer
    Dim HoverColumn As Integer
    Private Sub SprChat_MouseMove(sender As Object, e As MouseEventArgs) Handles SprChat.MouseMove
        If FormOpen = False Then : Exit Sub : End If
        With SprChat.Sheets(0)
            ' DRow must be above 0, so row 0 and pointer positions that fall outside any cell are
            ' skipped.
            Dim mCellRange As CellRange = SprChat.GetCellFromPixel(0, 0, e.X, e.Y)
            Dim DRow As Integer = mCellRange.Row

            If DRow > 0 Then
                ' Making the hovered cell active is what lets tsmFileDelete_Click and
                ' tsmFileDownload_Click know which row the context menu refers to.
                .ActiveRowIndex = mCellRange.Row
                .ActiveColumnIndex = mCellRange.Column

                ' A new regular font and a new underlined font are built on every move, both at
                ' the size from My.Settings.ChatFontsize.
                Dim tFontSize As Integer = My.Settings.ChatFontsize
                Dim fStyle As FontStyle = FontStyle.Regular
                Dim BeforeFont As New Font("굴림", tFontSize, fStyle)

                fStyle = FontStyle.Underline
                Dim AfterFont As New Font("굴림", tFontSize, fStyle)

                If HoverRow > 0 Then
                    ' Undo the underline on the row highlighted by the previous move. HoverRow
                    ' holds that row index (HoverColumn its column), and 0 means nothing has been
                    ' highlighted yet.
                    If .Rows(HoverRow).Tag <> "" Or Trim(.Cells(HoverRow, .Columns("ReplyAuto").Index).Value) <> "" Then
                        ' Only the chat column spanning three columns holds the message text, so
                        ' that cell's font is the one changed.
                        If .Cells(HoverRow, .Columns("내채팅").Index).ColumnSpan = 3 Then
                            .Cells(HoverRow, .Columns("내채팅").Index).Font = BeforeFont
                        ElseIf .Cells(HoverRow, .Columns("상대채팅").Index).ColumnSpan = 3 Then
                            .Cells(HoverRow, .Columns("상대채팅").Index).Font = BeforeFont
                        End If
                    End If
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, Cursors.Arrow)
                End If

                ' A non-blank Tag marks a file row. A row cleared by DeleteFileMsg no longer gets
                ' underlined here.
                If .Rows(DRow).Tag <> "" Then
                    If .Cells(DRow, .Columns("내채팅").Index).ColumnSpan = 3 Then
                        .Cells(DRow, .Columns("내채팅").Index).Font = AfterFont
                    ElseIf .Cells(DRow, .Columns("상대채팅").Index).ColumnSpan = 3 Then
                        .Cells(DRow, .Columns("상대채팅").Index).Font = AfterFont
                    End If
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Hand)
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, Cursors.Hand)
                    HoverRow = mCellRange.Row
                    HoverColumn = mCellRange.Column
                End If

                ' A non-blank ReplyAuto cell is also underlined and given a hand cursor, even when
                ' the row's Tag is blank.
                If Trim(.Cells(DRow, .Columns("ReplyAuto").Index).Value) <> "" Then
                    If .Cells(DRow, .Columns("내채팅").Index).ColumnSpan = 3 Then
                        .Cells(DRow, .Columns("내채팅").Index).Font = AfterFont
                    ElseIf .Cells(DRow, .Columns("상대채팅").Index).ColumnSpan = 3 Then
                        .Cells(DRow, .Columns("상대채팅").Index).Font = AfterFont
                    End If
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Hand)
                    SprChat.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, Cursors.Hand)
                    HoverRow = mCellRange.Row
                    HoverColumn = mCellRange.Column
                End If
            End If
        End With
    End Sub

    Private Sub tsmFileDelete_Click(sender As Object, e As EventArgs) Handles tsmFileDelete.Click
        With SprChat.Sheets(0)
            If Msg("해당 파일을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.Yes Then
                ' The Tag must be numeric, so rows whose Tag has been cleared to "" are ignored.
                ' Val then CInt turns a Tag of "42" into the key 42.
                If .Rows(.ActiveRowIndex).Tag IsNot Nothing AndAlso IsNumeric(.Rows(.ActiveRowIndex).Tag) = True Then
                    ' Only clicks in column 1 or 2 act on the file.
                    If .ActiveColumnIndex = 1 Or .ActiveColumnIndex = 2 Then
                        ' The row's Tag is passed to FileDelete as the file key, together with
                        ' "1", _localUserId and True.
                        FileDelete(CInt(Val(.Rows(.ActiveRowIndex).Tag)), "1", _localUserId, True)
                        DeleteFileMsg(.ActiveRowIndex)
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' The deleted-file text is written to the 내채팅 column, the cell is greyed, and the Tag is
    ''' cleared so that later hovers and menu commands skip this row. The row height is then
    ''' recalculated because the cell text has changed.
    ''' </summary>
    Private Sub DeleteFileMsg(Row As Integer)
        With SprChat.Sheets(0)
            .Cells(Row, .Columns("내채팅").Index).Value = "파일이 삭제되었습니다."
            .Cells(Row, .Columns("내채팅").Index).BackColor = Color.LightGray

            .Rows(Row).Tag = "" 'Tag삭제

            SetPreferHeight(SprChat, Row, 0) '다시 계산한다.

        End With
    End Sub
    Private Sub tsmFileDownload_Click(sender As Object, e As EventArgs) Handles tsmFileDownload.Click
        With SprChat.Sheets(0)
            ' Uses the same numeric-Tag and column 1/2 checks as the delete handler before
            ' starting the download.
            If .Rows(.ActiveRowIndex).Tag IsNot Nothing AndAlso IsNumeric(.Rows(.ActiveRowIndex).Tag) = True Then
                If .ActiveColumnIndex = 1 Or .ActiveColumnIndex = 2 Then
                    ChatFileDownload(CInt(Val(.Rows(.ActiveRowIndex).Tag)))
                End If
            End If
        End With
    End Sub

    Private Sub TsmSoSearch_Click(sender As Object, e As EventArgs) Handles TsmSoSearch.Click
        Dim frmchatso As New frmChatSo
        With frmchatso
            .lComR = Me.LocalComputerRecord
            .RegisterMode = False

            ' The dialog opens 250 pixels left of and 50 pixels above this form.
            frmchatso.Location = New Point(Me.Location.X - 250, Me.Location.Y - 50)
            .ShowDialog()

            ' The SoText chosen in the dialog is appended to TxtChat, and the caret moves to the
            ' end.
            If .SoText <> "" Then
                TxtChat.Text &= .SoText
                TxtChat.SelectionStart = TxtChat.Text.Length
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens frmChatSo in register mode; nothing is read back from the dialog after it closes.
    ''' </summary>
    Private Sub TsmSoReg_Click(sender As Object, e As EventArgs) Handles TsmSoReg.Click
        Dim frmchatso As New frmChatSo
        With frmchatso
            .lComR = Me.LocalComputerRecord
            .RegisterMode = True

            frmchatso.Location = New Point(Me.Location.X - 250, Me.Location.Y - 50)
            .ShowDialog()
        End With
    End Sub

    Private Sub TsmCopy_Click(sender As Object, e As EventArgs) Handles TsmCopy.Click
        ' Text that is only whitespace is not copied, but otherwise the whole TxtChat text is
        ' copied, not just the selection.
        If Trim(TxtChat.Text) <> "" Then
            System.Windows.Clipboard.SetText(TxtChat.Text)
        End If

    End Sub

    Private Sub TsmPaste_Click(sender As Object, e As EventArgs) Handles TsmPaste.Click
        ' Uses the System.Windows clipboard; the pasted text is appended to the end of TxtChat
        ' instead of being inserted at the caret.
        Dim tString As String = System.Windows.Clipboard.GetText()

        If tString <> "" Then
            TxtChat.Text &= tString
            TxtChat.SelectionStart = TxtChat.Text.Length
        End If
    End Sub


End Class
