''' <summary>
''' Starts the app: Main reads the AlertChat setting once, and if that read throws and the common
''' handler reports an error, it exits before running frmMessenger.
''' </summary>
Module Program
    ''' <summary>
    ''' 내 설정에 문제가 있는지 확인합니다.
    ''' </summary>
    Private Function ErrorOfMySetting() As Boolean
        Dim isError As Boolean

        Try
            Dim alertChat = My.MySettings.Default.AlertChat

        Catch ex As Exception
            isError = pelnodexModCommon.CsException.ErrorOfMySetting(ex)

        End Try

        Return isError
    End Function

    Public Sub Main()
        If ErrorOfMySetting() Then Exit Sub

        Application.Run(frmMessenger)
    End Sub
End Module
