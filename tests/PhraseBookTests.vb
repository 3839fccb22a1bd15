Imports System.Reflection
Imports pelnodexModCommon.modCommon
Imports renmeNo.modChat

''' <summary>
''' The phrase book (frmChatSo, table chatso) opened from COM-A's chat window: TsmSoReg to register, TsmSoSearch to pick.
''' </summary>
Public Class PhraseBookTests

    ''' <summary>
    ''' The COM-A computer chat window that opens the phrase book; WithPhraseBook closes it at the
    ''' end of each test.
    ''' </summary>
    Private ReadOnly _chat As frmChatting

    Public Sub New()
        TestDb.Reset()
        ' COM-A owns A1 and A2 and COM-B owns B1, so the lists can show this computer's phrases
        ' apart from everyone's.
        My_EXECUTE(myCon, "INSERT INTO chatso (cs_id, cs_socode, cs_soname, cs_so) VALUES " &
                   "('COM-A', 'A1', '인사', '안녕하세요, 접수입니다.'), ('COM-A', 'A2', '마감', '오늘 접수는 마감되었습니다.'), ('COM-B', 'B1', '대기', '잠시만 기다려 주세요.')", WSREC.DBDir)
        ' A computer chat with COM-A as the local computer makes COM-A the owner whose phrases the
        ' book lists.
        _chat = New frmChatting With {.ComChatGubun = True, .LocalComputerRecord = New ComputerRecord With {.Name = "COM-A"},
                                      .OtherComputerRecord = New ComputerRecord With {.Name = "COM-B"}}
        _chat.Show()
        TestDb.Pump(200)
    End Sub

    ''' <summary>Clicks a chat window menu that opens the phrase book modally, and works the open phrase book meanwhile.</summary>
    Private Sub WithPhraseBook(menu As ToolStripMenuItem, work As Action(Of frmChatSo))
        ' An assert failing inside the tick is caught and kept, then rethrown on the test's own
        ' stack once menu.PerformClick returns.
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim so = Application.OpenForms.OfType(Of frmChatSo).FirstOrDefault()
                ' Waits until the book is shown, not only created.
                If so Is Nothing OrElse Not so.Visible Then Return
                timer.Stop()
                Try
                    work(so)
                Catch ex As Exception
                    failure = ex
                End Try
                ' Closes the book if the work left it open, so the modal click can return.
                If Not so.IsDisposed AndAlso so.Visible Then so.Close()
            End Sub
        timer.Start()
        Try
            menu.PerformClick()
            ' The chat takes input again once the book is closed.
            Assert.True(_chat.Enabled)
        Finally
            timer.Stop()
            TestDb.Pump(100)
            ' Closing the chat in Finally keeps a failed test from leaving it open for the next
            ' one.
            _chat.Close()
            ' Mono may drop a Close sent just after a modal dialog ends.
            If Not _chat.IsDisposed Then _chat.Dispose()
        End Try
        ' The original failure is kept as InnerException.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>A double click on a row of the list, as the mouse gives it (press, then double click).</summary>
    Private Shared Sub DoubleClickRow(so As frmChatSo, row As Integer)
        Dim spr = so.SprList
        Dim col = spr.Sheets(0).Columns("약속내용").Index
        ' Scans the grid every 2 pixels down and 4 across until GetCellFromPixel names the wanted
        ' row in the 약속내용 column, so the click lands on a shown cell.
        For y = 0 To spr.Height - 1 Step 2
            For x = 0 To spr.Width - 1 Step 4
                Dim cr = spr.GetCellFromPixel(0, 0, x, y)
                If cr.Row = row AndAlso cr.Column = col Then
                    ' OnMouseDown and OnMouseDoubleClick are protected members of Control, so they
                    ' are invoked by reflection with click counts 1 and 2 at that pixel.
                    GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                    GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, {New MouseEventArgs(MouseButtons.Left, 2, x, y, 0)})
                    Return
                End If
            Next
        Next
        ' No scanned pixel fell on the row, so it is outside the shown area.
        Throw New InvalidOperationException("row " & row & " is not shown")
    End Sub

    Private Shared Function Column(so As frmChatSo, name As String) As List(Of String)
        Dim list As New List(Of String)
        With so.SprList.Sheets(0)
            For r = 0 To .RowCount - 1
                ' Each row's cell in the named column as text, top to bottom.
                list.Add(.Cells(r, .Columns(name).Index).Value & "")
            Next
        End With
        Return list
    End Function

    Private Shared Function Phrases() As String
        ' Every phrase as id/code/name/text, ordered by id then code and joined by commas, so a
        ' whole table can be compared as one string.
        Return String.Join(",", TestDb.Rows("SELECT cs_id, cs_socode, cs_soname, cs_so FROM chatso ORDER BY cs_id, cs_socode").Cast(Of DataRow).Select(Function(r) r(0) & "/" & r(1) & "/" & r(2) & "/" & r(3)))
    End Function

    <Fact>
    Public Sub SearchListsThisComputersPhrasesOrEveryonesAndHandsThePickedOneToTheChat()
        _chat.TxtChat.Text = "네, "
        WithPhraseBook(_chat.TsmSoSearch,
            Sub(so)
                ' The search menu opens on tab 1 without the register tab, listing only COM-A's
                ' codes.
                Assert.False(so.TabReg.Visible)
                Assert.Equal(1, so.TabSo.SelectedTabIndex)
                Assert.True(so.ChkAll.Visible)
                Assert.Equal({"A1", "A2"}, Column(so, "약속코드"))

                so.ChkAll.Checked = True
                ' With ChkAll every computer's phrases are listed and the 등록자 column appears;
                ' unchecking restores both.
                Assert.Equal({"COM-A", "COM-A", "COM-B"}, Column(so, "등록자"))
                Assert.True(so.SprList.Sheets(0).Columns("등록자").Visible)
                so.ChkAll.Checked = False
                Assert.Equal({"A1", "A2"}, Column(so, "약속코드"))
                Assert.False(so.SprList.Sheets(0).Columns("등록자").Visible)

                ' Row 1 is A2; the double click picks it and the book closes.
                DoubleClickRow(so, 1)
                Assert.True(so.IsDisposed OrElse Not so.Visible)
            End Sub)
        ' The picked phrase is appended to what the chat box already held.
        Assert.Equal("네, 오늘 접수는 마감되었습니다.", _chat.TxtChat.Text)
    End Sub

    <Fact>
    Public Sub SavingNeedsCodeNameAndTextAndAsksBeforeOverwriting()
        WithPhraseBook(_chat.TsmSoReg,
            Sub(so)
                Assert.True(so.TabReg.Visible)
                Assert.Equal(0, so.TabSo.SelectedTabIndex)
                Assert.False(so.ChkAll.Visible)
                ' Each missing field gives its own message, in the order code, name, text.
                Assert.Equal({"약속코드를 입력하세요."}, TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick()))
                so.TxtCode.Text = "A3"
                Assert.Equal({"약속명칭을 입력하세요."}, TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick()))
                so.TxtName.Text = "감사"
                Assert.Equal({"약속내용을 입력하세요."}, TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick()))
                ' The trailing quote is saved as given, as the final table shows.
                so.TxtSo.Text = "고맙습니다'"
                Assert.Empty(TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick()))
                Assert.Equal("", so.TxtCode.Text & so.TxtName.Text & so.TxtSo.Text)
                ' After saving, the fields are emptied and the new A3 heads the list.
                Assert.Equal({"A3", "A1", "A2"}, Column(so, "약속코드"))

                so.TxtCode.Text = "A1" : so.TxtName.Text = "인사" : so.TxtSo.Text = "바뀐 인사"
                ' No on the overwrite question keeps A1's old text.
                Assert.Equal({"약속코드를 덮어쓰시겠습니까?"}, TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick(), DialogResult.No))
                Assert.Contains("COM-A/A1/인사/안녕하세요, 접수입니다.", Phrases())
                TestDb.AnswerMessages(Sub() so.BtnSave.PerformClick(), DialogResult.Yes)
            End Sub)
        Assert.Equal("COM-A/A1/인사/바뀐 인사,COM-A/A2/마감/오늘 접수는 마감되었습니다.,COM-A/A3/감사/고맙습니다',COM-B/B1/대기/잠시만 기다려 주세요.", Phrases())
    End Sub

    <Fact>
    Public Sub ARowIsLoadedForEditingThenDeletedClearedAndTheBookClosed()
        WithPhraseBook(_chat.TsmSoReg,
            Sub(so)
                ' Double-clicking on the search tab loads the row into the fields and switches
                ' back to tab 0.
                so.TabSo.SelectedTabIndex = 1
                Assert.True(so.ChkAll.Visible)
                DoubleClickRow(so, 1)
                Assert.Equal(0, so.TabSo.SelectedTabIndex)
                Assert.False(so.ChkAll.Visible)
                Assert.Equal("A2|마감|오늘 접수는 마감되었습니다.", so.TxtCode.Text & "|" & so.TxtName.Text & "|" & so.TxtSo.Text)

                ' Deletes the loaded A2, empties the fields and reloads the list.
                so.BtnDelete.PerformClick()
                Assert.Equal("", so.TxtCode.Text & so.TxtName.Text & so.TxtSo.Text)
                Assert.Equal({"A1"}, Column(so, "약속코드"))

                so.TxtCode.Text = "A1" : so.TxtName.Text = "인사"
                ' Code and name, without text, are enough to delete A1.
                so.BtnDelete.PerformClick()
                Assert.Equal(0, so.SprList.Sheets(0).RowCount)

                so.TxtCode.Text = "X" : so.TxtSo.Text = "Y"
                so.BtnCancel.PerformClick()
                ' Cancel empties the fields without saving.
                Assert.Equal("", so.TxtCode.Text & so.TxtName.Text & so.TxtSo.Text)
                so.BtnExit.PerformClick()
                Assert.False(so.Visible)
            End Sub)
        ' Only COM-B's phrase is left: COM-A's A1 and A2 were deleted.
        Assert.Equal("COM-B/B1/대기/잠시만 기다려 주세요.", Phrases())
    End Sub

End Class
