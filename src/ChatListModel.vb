''' <summary>
''' Holds one chatlist row, filled by the DataRow constructor from the matching chl_-prefixed
''' columns. A column missing from the row's table yields Nothing, so callers that select only some
''' columns still get a value for every field. The string fields are concatenated with "" before
''' Trim, so a missing column gives an empty string rather than Nothing. auto takes the value as it
''' is, so a missing chl_auto gives 0. IsGroupChatting is true when createid equals otherid,
''' including when both are empty.
''' </summary>
Public Structure ChatListModel
    Public auto As Long
    Public gubun As String
    Public groupgubun As String
    Public name As String
    Public createid As String
    Public otherid As String
    Public updatedate As String
    Public dc As String
    Public indate As String
    Public inuser As String
    Public dcdate As String
    Public dcuser As String
    Public etc1 As String
    Public etc2 As String
    Public etc3 As String
    Public etc4 As String
    Public etc5 As String

    Public ReadOnly Property IsGroupChatting As Boolean
        Get
            Return createid = otherid
        End Get
    End Property

    Sub New(dRc As DataRow)
        Dim GetColumnValue = Function(colNm) If(dRc.Table.Columns.Contains(colNm), dRc(colNm),
                                                Nothing)

        auto = GetColumnValue("chl_auto")
        gubun = Trim(GetColumnValue("chl_gubun") & "")
        groupgubun = Trim(GetColumnValue("chl_groupgubun") & "")
        name = Trim(GetColumnValue("chl_name") & "")
        createid = Trim(GetColumnValue("chl_createid") & "")
        otherid = Trim(GetColumnValue("chl_otherid") & "")
        updatedate = Trim(GetColumnValue("chl_updatedate") & "")
        dc = Trim(GetColumnValue("chl_dc") & "")
        indate = Trim(GetColumnValue("chl_indate") & "")
        inuser = Trim(GetColumnValue("chl_inuser") & "")
        dcdate = Trim(GetColumnValue("chl_dcdate") & "")
        dcuser = Trim(GetColumnValue("chl_dcuser") & "")
        etc1 = Trim(GetColumnValue("chl_etc1") & "")
        etc2 = Trim(GetColumnValue("chl_etc2") & "")
        etc3 = Trim(GetColumnValue("chl_etc3") & "")
        etc4 = Trim(GetColumnValue("chl_etc4") & "")
        etc5 = Trim(GetColumnValue("chl_etc5") & "")
    End Sub

End Structure
