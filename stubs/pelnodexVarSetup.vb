' Stand-in for the maker's shared library pelnodexVarSetup (the original can't be had here):
' the user record that src/ keeps for the logged-in and listed users, and its reader from a
' row of the host site's member table.
Option Strict Off

Namespace Global.pelnodexVarSetup
    Public Class clsVarSetup

        ' One member row. A Structure, so an unset record reads as fields that are Nothing.
        Public Structure userRecord
            Public ID, Name, Bu, Jinchal, Part, Jungji, Ymd, inDate, inManager, reDate, upManager, pwDate As String
        End Structure

        ' Fills a userRecord from a row of SELECT * FROM member (missing or NULL columns give "").
        Public Shared Function userReadFromRs(ByVal row As DataRow) As userRecord
            Dim u As New userRecord
            u.ID = Field(row, "user_id")
            u.Name = Field(row, "user_name")
            u.Bu = Field(row, "user_bu")
            u.Jinchal = Field(row, "user_jinchal")
            u.Part = Field(row, "user_part")
            u.Jungji = Field(row, "user_jungji")
            u.Ymd = Field(row, "user_ymd")
            u.inDate = Field(row, "user_indate")
            u.inManager = Field(row, "user_inmanager")
            u.reDate = Field(row, "user_redate")
            u.upManager = Field(row, "user_upmanager")
            u.pwDate = Field(row, "user_pwdate")
            Return u
        End Function

        Private Shared Function Field(ByVal row As DataRow, ByVal column As String) As String
            If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return ""
            Return row(column) & ""
        End Function

    End Class
End Namespace
