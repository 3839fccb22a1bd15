' Manages saved text entries in the chatso table, each keyed by the current record's Name (cs_id),
' a code and a name. Load fills the spread grid through ChatSoRead, and every save and delete
' calls it again after executing its SQL so the grid matches the table. In register mode the edit
' fields feed SoSave and BtnDelete_Click; otherwise a double-click returns the row's text in
' SoText and closes. FormLoadChk stays False until Load finishes, so the checkbox and tab handlers
' do nothing while the form is being set up.
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.SpreadActions
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Public Class frmChatSo
    Private FormLoadChk As Boolean = False
    ''' <summary>
    ''' Must be set before the form loads, because ChatSoRead filters on lComR.Name unless ChkAll is
    ''' checked.
    ''' </summary>
    Friend lComR As ComputerRecord
    Friend RegisterMode As Boolean
    ''' <summary>
    ''' Stays unset if the form is closed without double-clicking a row.
    ''' </summary>
    Friend SoText As String

    Private Sub frmChatSo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
        ChatSoRead()

        ' Without RegisterMode only the browse tab is offered, and the show-all checkbox is visible
        ' from the start.
        If RegisterMode = False Then
            TabReg.Visible = False
            ChkAll.Visible = True
        Else
            TxtCode.Focus()
        End If

        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Value &amp; "" turns Nothing into an empty string; backslashes are doubled, then single
    ''' quotes, so O'Brien\x becomes O''Brien\\x.
    ''' </summary>
    Private Function SqlEscape(Value As String) As String
        Return Replace(Replace(Value & "", "\", "\\"), "'", "''")
    End Function

    Private Sub ChatSoRead()
        Dim SelectSql As String = vbCrLf & "SELECT cs_id, cs_socode, cs_soname, cs_so FROM chatso "

        ' Unchecked limits the list to the current owner's rows; checked lists every owner's rows.
        If ChkAll.Checked = False Then
            SelectSql += String.Format(" " & vbCrLf & "WHERE cs_id = '{0}' ", SqlEscape(lComR.Name))
        End If

        SelectSql += " ORDER BY cs_so ASC "

        Dim DbRecord As DataTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)

        ' RowCount is set before filling so the cell indices below exist; a result with no rows
        ' leaves the grid empty.
        SprList.Sheets(0).RowCount = DbRecord.Rows.Count
        If DbRecord.Rows.Count > 0 Then
            With SprList.Sheets(0)

                Dim i = 0

                For Each row As DataRow In DbRecord.Rows
                    .Cells(i, .Columns("등록자").Index).Value = row("cs_id")
                    .Cells(i, .Columns("약속코드").Index).Value = row("cs_socode")
                    .Cells(i, .Columns("약속이름").Index).Value = row("cs_soname")
                    .Cells(i, .Columns("약속내용").Index).Value = row("cs_so")
                    ' Each row is made 10% taller than its preferred height, for example 20
                    ' becomes 22 after CInt.
                    .SetRowHeight(i, CInt(.GetPreferredRowHeight(i) * 1.1))
                    i += 1
                Next
            End With
        End If

        DbRecord.Dispose()
        DbRecord = Nothing
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If FormLoadChk = True Then
            ChatSoRead()
            ' The 등록자 column only matters when several owners are listed, so it is shown only when
            ' ChkAll is checked.
            With SprList.Sheets(0)
                If ChkAll.Checked = False Then
                    .Columns(.Columns("등록자").Index).Visible = False
                Else
                    .Columns(.Columns("등록자").Index).Visible = True
                End If
            End With
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        SoSave()
    End Sub

    Private Sub SoSave()
        Dim Code = Trim(TxtCode.Text & "")
        Dim Name = Trim(TxtName.Text & "")
        Dim So = Trim(TxtSo.Text & "")

        If So <> "" Then
            ' The text goes through SqlStr rather than SqlEscape and is placed in the SQL
            ' unchanged below, so it is not escaped a second time.
            So = SqlStr(So, 0)
        End If

        Dim SaveSql As String = ""

        If Code = "" Then
            Msg("약속코드를 입력하세요.", MessageBoxButtons.OK, 1, "")
            TxtCode.Focus()
            Exit Sub
        End If

        If Name = "" Then
            Msg("약속명칭을 입력하세요.", MessageBoxButtons.OK, 1, "")
            TxtName.Focus()
            Exit Sub
        End If

        If So = "" Then
            Msg("약속내용을 입력하세요.", MessageBoxButtons.OK, 1, "")
            TxtSo.Focus()
            Exit Sub
        End If

        ' A new owner, code and name combination is written with REPLACE INTO and blank cs_etc
        ' columns. An existing one asks for confirmation and then changes only cs_so.
        If SoDupChk(Code, Name) = False Then
            SaveSql = String.Format(vbCrLf & "REPLACE INTO chatso (cs_id, cs_socode, cs_soname, cs_so, cs_etc1, cs_etc2, cs_etc3, cs_etc4, cs_etc5) VALUES " & vbCrLf & "('{0}', '{1}', '{2}', '{3}', '', '', '', '', '') ", SqlEscape(lComR.Name), SqlEscape(Code), SqlEscape(Name), So)
        Else
            If Msg("약속코드를 덮어쓰시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Exit Sub
            End If

            SaveSql = String.Format(" " & vbCrLf & "UPDATE chatso SET " & vbCrLf & "cs_so = '{0}' " & vbCrLf & "WHERE cs_id = '{1}' " & vbCrLf & "AND cs_socode = '{2}' " & vbCrLf & "AND cs_soname = '{3}' ", So, SqlEscape(lComR.Name), SqlEscape(Code), SqlEscape(Name))
        End If

        ' After the write, the fields are cleared and the grid is reloaded, so the saved entry
        ' shows at once.
        My_EXECUTE(myCon, SaveSql, WSREC.DBDir)
        Clear()
        ChatSoRead()
    End Sub

    ''' <summary>
    ''' Returns True when at least one row has this owner, code and name.
    ''' </summary>
    Private Function SoDupChk(Code As String, Name As String) As Boolean
        Dim Result As Boolean
        Dim SelectSql As String = String.Format(vbCrLf & "SELECT cs_socode FROM chatso " & vbCrLf & "WHERE cs_id = '{0}' " & vbCrLf & "AND cs_socode = '{1}' " & vbCrLf & "AND cs_soname = '{2}' ", SqlEscape(lComR.Name), SqlEscape(Code), SqlEscape(Name))

        Dim DbRecord As DataTable = My_SELECT(myCon, SelectSql, WSREC.DBDir)

        If DbRecord.Rows.Count > 0 Then
            Result = True
        Else
            Result = False
        End If

        DbRecord.Dispose()
        Return Result
    End Function

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim Code = Trim(TxtCode.Text & "")
        Dim Name = Trim(TxtName.Text & "")

        ' Both code and name are needed to find the row; if either is blank it returns without a
        ' message.
        If Code = "" Or Name = "" Then
            Exit Sub
        End If

        ' The delete has no confirmation. It is limited to the current owner, so rows from other
        ' owners listed under ChkAll never match.
        Dim DeleteSql As String = String.Format(" DELETE FROM chatso WHERE cs_id = '{0}' AND cs_socode = '{1}' AND cs_soname = '{2}' ", SqlEscape(lComR.Name), SqlEscape(Code), SqlEscape(Name))

        My_EXECUTE(myCon, DeleteSql, WSREC.DBDir)
        Clear()
        ChatSoRead()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Clear()
    End Sub

    Private Sub Clear()
        TxtCode.Text = ""
        TxtName.Text = ""
        TxtSo.Text = ""
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Mono: Dispose inside ShowDialog leaves the owner disabled; Close ends the dialog.
        Me.Close()
    End Sub

    Private Sub SprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprList.CellDoubleClick
        With SprList.Sheets(0)
            ' Guards against double-clicks on an empty grid or when no row is active.
            If .RowCount = 0 Or .ActiveRowIndex < 0 Then
                Exit Sub
            End If

            ' With RegisterMode set, a double-click loads the row into the edit fields and switches to
            ' the first tab. Cancel keeps Spread from starting its own cell edit.
            If RegisterMode = True Then
                TxtCode.Text = Trim(.Cells(e.Row, .Columns("약속코드").Index).Value & "")
                TxtName.Text = Trim(.Cells(e.Row, .Columns("약속이름").Index).Value & "")
                TxtSo.Text = Trim(.Cells(e.Row, .Columns("약속내용").Index).Value & "")
                TabSo.SelectedTabIndex = 0
                e.Cancel = True
            Else
                ' Without RegisterMode the form acts as a picker: SoText holds the chosen text once the
                ' form closes.
                SoText = Trim(.Cells(e.Row, .Columns("약속내용").Index).Value & "")
                Me.Close()
            End If
        End With
    End Sub

    ''' <summary>
    ''' ChkAll is visible only on tabs after the first, which is the edit tab in register mode.
    ''' </summary>
    Private Sub TabSo_SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs) Handles TabSo.SelectedTabChanged
        If FormLoadChk = True Then
            If TabSo.SelectedTabIndex > 0 Then
                ChkAll.Visible = True
            Else
                ChkAll.Visible = False
            End If
        End If
    End Sub

End Class
