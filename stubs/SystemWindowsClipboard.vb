' Stand-in for System.Windows.Clipboard (WPF, PresentationCore), which Mono does not have.
' frmChatting.MenusAndReply.vb and frmChatting.Files.vb call its SetText and GetText; both hand on to
' System.Windows.Forms.Clipboard, so the calling lines stay as they are.
Namespace Global.System.Windows

    Public NotInheritable Class Clipboard

        Private Sub New()
        End Sub

        Public Shared Sub SetText(ByVal text As String)
            System.Windows.Forms.Clipboard.SetText(text)
        End Sub

        Public Shared Function GetText() As String
            Return System.Windows.Forms.Clipboard.GetText()
        End Function

    End Class

End Namespace
