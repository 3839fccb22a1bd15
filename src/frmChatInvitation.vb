' Declares a designer-built form that holds two FarPoint spreadsheets, a two-tab spread area,
' panels, buttons, a search text box and two context menus, plus plain state fields. The
' constructor builds the controls, and Dispose releases the designer's component container before
' handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChatInvitation
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method declared with a Handles clause on these fields attach to their
    ''' events when a control is assigned.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BtnOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtUserSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SprUserlist As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprUserlist_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SprInvitelist As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprInvitelist_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents FpSpread3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BtnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblText As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmsMenu As ContextMenuStrip
    Friend WithEvents 전체선택 As ToolStripMenuItem
    Friend WithEvents 전체취소 As ToolStripMenuItem
    Friend WithEvents 전체이동 As ToolStripMenuItem
    Friend WithEvents 선택이동 As ToolStripMenuItem
    Friend WithEvents CmsList As ContextMenuStrip
    Friend WithEvents 초대목록전체삭제 As ToolStripMenuItem
    Friend WithEvents TabControlList As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView5 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView6 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents SprUserlistbuseo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprUserlistbuseo_현재사용중 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SprUserlistbuseo_중지 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' These state fields are plain Friend fields, so they keep their default values (Nothing, 0 or
    ''' False) until something in the same assembly assigns them.
    ''' </summary>
    Friend CurrentUser As pelnodexVarSetup.clsVarSetup.userRecord
    Friend CurrentComputer As modChat.ComputerRecord
    Friend ExistAuto As Integer
    ''' <summary>
    ''' Arrays stay Nothing until assigned, so reading ExistUserID or ExistUserName before then
    ''' throws.
    ''' </summary>
    Friend ExistUserID() As String
    Friend ExistUserName() As String
    Friend ComChatGubun As Boolean
    Friend GroupChatting As Boolean
    Friend InviteAdd As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field is Nothing until it
    ''' is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False, managed objects must not be touched, and components stays
            ' Nothing when no designer component needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
