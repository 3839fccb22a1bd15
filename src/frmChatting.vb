' Partial designer half of a chat form built on the DotNetBar OfficeForm base: it disposes the
' designer component container, declares the reply box and context-menu items, and adjusts the
' chat box's menu after setup.
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only on explicit disposal, and only when the designer created a container, are its
            ' components released.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally makes the base form dispose even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsmChatReply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtReply As System.Windows.Forms.RichTextBox
    Friend WithEvents CmsSo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsmSoSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsmSoReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsmPaste As System.Windows.Forms.ToolStripMenuItem

    Friend LocalUserRecord As pelnodexVarSetup.clsVarSetup.userRecord

    Dim FormOpen As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because TxtChat exists only after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mono: the TextBox's own ContextMenu wins over CmsSo (the ContextMenuStrip).
        TxtChat.ContextMenu = Nothing
    End Sub

End Class
