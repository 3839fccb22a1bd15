Imports pelnodexModCommon.modCommon

''' <summary>ChatListData reads chatlist rows into ChatListModel records.</summary>
Public Class ChatListDataTests

    ''' <summary>
    ''' Room 7 is one-to-one with a name padded by spaces. Room 8 is a group, since its creator and
    ''' other id are both COM-A.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        My_EXECUTE(myCon, "INSERT INTO chatlist (chl_auto, chl_gubun, chl_groupgubun, chl_name, chl_createid, chl_otherid, chl_dc) VALUES " &
                   "(7, '1', '0', ' 상담 ', 'COM-A', 'COM-B', '0'), (8, '1', '1', '단체방', 'COM-A', 'COM-A', '0')", WSREC.DBDir)
    End Sub

    <Fact>
    Public Sub RowsAreReadBackWithTheirFields()
        ' GetList takes the column list and a condition that begins with AND.
        Dim list = ChatListData.GetList("*", " AND chl_auto = 7")

        Assert.Single(list)
        Assert.Equal(7L, list(0).auto)
        ' The padded name " 상담 " comes back trimmed.
        Assert.Equal("상담", list(0).name)
        Assert.Equal("COM-B", list(0).otherid)
        Assert.False(list(0).IsGroupChatting)
    End Sub

    <Fact>
    Public Sub ARoomWhoseTwoIdsMatchIsAGroupChat()
        ' Only the id columns are selected because IsGroupChatting compares createid with otherid.
        Assert.True(ChatListData.GetModel("chl_auto, chl_createid, chl_otherid", " AND chl_auto = 8").IsGroupChatting)
    End Sub

    <Fact>
    Public Sub NoMatchingRowGivesTheDefaultRecord()
        ' With no row the record keeps its defaults: auto 0 and name Nothing.
        Dim model = ChatListData.GetModel("*", " AND chl_auto = 99")

        Assert.Equal(0L, model.auto)
        Assert.Null(model.name)
    End Sub

End Class
