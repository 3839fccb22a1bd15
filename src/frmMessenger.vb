' Declares part of a form class: the buttons, panels, timers, menu item and image list it can
' handle events from (all declared WithEvents), a few state fields, and a Dispose override that
' releases the form's component container before the base form cleans up.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modVariable
Imports pelnodexModCommon.modFunction
Imports pelnodexModCommon.modMysql
Imports pelnodexModCommon.modMessage
Imports pelnodexVarSetup.clsVarSetup

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Threading
Imports System.Runtime.InteropServices
Imports renmeNo.modChat

Imports pelnodexModComSpread
Imports pelnodexModCommon.modConvert
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Imports System.Runtime.InteropServices.Marshal


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnMemoGongtongAlrim As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnMemoBuseoAlrim As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents TimerOnline As System.Windows.Forms.Timer
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents BtnComputer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Timer1minute As System.Windows.Forms.Timer
    Private WithEvents tsmSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageListTab_PNG As System.Windows.Forms.ImageList
    Private WithEvents btnLocationSave As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btnLocationClear As DevComponents.DotNetBar.ButtonItem

    Private _preUnreadCount As Integer
    Private _isShutdownCalled As Boolean
    ''' <summary>
    ''' 17 and 22 are the standard Windows message numbers WM_QUERYENDSESSION (0x11) and
    ''' WM_ENDSESSION (0x16), which Windows sends when the user logs off or the system shuts down.
    ''' Because they are Shared and not ReadOnly, every instance uses one value, and that value can
    ''' still be reassigned.
    ''' </summary>
    Private Shared WM_QUERYENDSESSION As Int32 = 17
    Private Shared WM_ENDSESSION As Int32 = 22
    Private _unreadTime As Integer
    Friend LocalComputerRecord As ComputerRecord
    Friend ComLogin As Boolean
    Public LogAuto As Double
    ''' <summary>
    ''' CurrentUserRecord is never assigned in this form, so it keeps its default value.
    ''' LocalComputerRecord is filled in Load from this computer's row in the computer table, and
    ''' stays empty when there is no such row.
    ''' </summary>
    Public CurrentUserRecord As userRecord
    Public m_AlertOnLoad As DevComponents.DotNetBar.Balloon

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs even when disposing a component
        ' throws, so the window handle and child controls are released either way.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing True), not
            ' during finalization, and the container stays Nothing when the form holds no
            ' components, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
