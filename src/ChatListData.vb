' Loads chatlist rows as ChatListModel values: GetList builds the SELECT, appends the caller's
' condition text and wraps each row, and GetModel returns GetList's first row or Nothing.
Imports pelnodexModCommon

Public Class ChatListData

    Shared Function GetModel(Optional selectColumns As String = "*", Optional whereQuery As String = Nothing) As ChatListModel
        Dim listResult = GetList(selectColumns, whereQuery)
        If listResult.Count > 0 Then
            Return listResult(0)
        Else
            Return Nothing
        End If
    End Function

    Shared Function GetList(Optional selectColumns As String = "*", Optional whereQuery As String = Nothing) As List(Of ChatListModel)
        Dim result As New List(Of ChatListModel)

        ' The fixed WHERE 1 = 1 lets whereQuery begin with AND, e.g. " AND chl_gubun = 'A'",
        ' without checking whether a condition came first.
        Dim nQuery As String = String.Format(vbCrLf & "    SELECT {0} FROM chatlist" & vbCrLf & "WHERE 1 = 1 ", selectColumns)

        ' In VB an empty string compares equal to Nothing here, so both skip the append.
        If whereQuery <> Nothing Then
            nQuery += whereQuery
        End If

        Dim dt As DataTable = modCommon.My_SELECT(myCon, nQuery, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each dRc As DataRow In dt.Rows
                result.Add(New ChatListModel(dRc))
            Next
        End If

        dt.Dispose()

        Return result
    End Function

End Class
