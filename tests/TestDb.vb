Imports pelnodexModCommon.modCommon

''' <summary>
''' The tests' own database access: the program's connection to the local MariaDB and the
''' messenger's tables emptied before each test.
''' </summary>
Public Module TestDb

    Private ReadOnly ChatTables As String() = {"chatmessage", "chatlist", "chatuserinfo", "chatread", "chatfile", "board", "computer", "chatso"}

    ''' <summary>Opens the program's connection (DbConLoad2) and empties the messenger's tables.</summary>
    Public Sub Reset()
        BasePath = AppDomain.CurrentDomain.BaseDirectory
        If myCon Is Nothing OrElse myCon.State <> ConnectionState.Open Then Assert.True(DbConLoad2(True))
        For Each t In ChatTables
            TableCreate(myCon, "", WSREC.DBDir, t)
            My_EXECUTE(myCon, "DELETE FROM " & t, WSREC.DBDir)
        Next
        My_EXECUTE(myCon, "DELETE FROM baselist WHERE bl_gubun = 'CLICKTALK'", WSREC.DBDir)
    End Sub

    ''' <summary>Runs a query and returns its rows.</summary>
    Public Function Rows(sql As String) As DataRowCollection
        Return My_SELECT(myCon, sql, WSREC.DBDir).Rows
    End Function

    ''' <summary>Lets the forms handle their pending messages for about the given time.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ''' <summary>
    ''' Runs an action that may show message boxes, answers each one with the given result and
    ''' returns their texts (Mono's message box keeps its text in the field msgbox_text).
    ''' </summary>
    Public Function AnswerMessages(action As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If field IsNot Nothing AndAlso f.Visible Then
                        texts.Add(CStr(field.GetValue(f)))
                        f.DialogResult = answer
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
            Pump(300)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

End Module
