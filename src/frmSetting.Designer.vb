<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetting))
        Me.ChkChatAlert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnClose = New DevComponents.DotNetBar.ButtonX()
        Me.ChkMemoAlert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkAlertChatMsg = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMultipleAlert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuspendLayout()
        '
        'ChkChatAlert
        '
        Me.ChkChatAlert.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkChatAlert.Location = New System.Drawing.Point(12, 34)
        Me.ChkChatAlert.Name = "ChkChatAlert"
        Me.ChkChatAlert.Size = New System.Drawing.Size(193, 23)
        Me.ChkChatAlert.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkChatAlert.TabIndex = 0
        Me.ChkChatAlert.Text = "채팅 알림소리 설정"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(3, 2)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(118, 26)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "▣ 클릭톡 설정"
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClose.Location = New System.Drawing.Point(241, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "종료"
        '
        'ChkMemoAlert
        '
        Me.ChkMemoAlert.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkMemoAlert.Location = New System.Drawing.Point(12, 63)
        Me.ChkMemoAlert.Name = "ChkMemoAlert"
        Me.ChkMemoAlert.Size = New System.Drawing.Size(193, 23)
        Me.ChkMemoAlert.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkMemoAlert.TabIndex = 6
        Me.ChkMemoAlert.Text = "메모 알림소리 설정"
        '
        'ChkAlertChatMsg
        '
        Me.ChkAlertChatMsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkAlertChatMsg.Location = New System.Drawing.Point(12, 92)
        Me.ChkAlertChatMsg.Name = "ChkAlertChatMsg"
        Me.ChkAlertChatMsg.Size = New System.Drawing.Size(193, 23)
        Me.ChkAlertChatMsg.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkAlertChatMsg.TabIndex = 7
        Me.ChkAlertChatMsg.Text = "채팅 알림창에 메시지 보이기"
        '
        'ChkMultipleAlert
        '
        Me.ChkMultipleAlert.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkMultipleAlert.Location = New System.Drawing.Point(12, 121)
        Me.ChkMultipleAlert.Name = "ChkMultipleAlert"
        Me.ChkMultipleAlert.Size = New System.Drawing.Size(193, 23)
        Me.ChkMultipleAlert.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkMultipleAlert.TabIndex = 8
        Me.ChkMultipleAlert.Text = "알림창을 리스트로 보기"
        '
        'frmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 176)
        Me.Controls.Add(Me.ChkMultipleAlert)
        Me.Controls.Add(Me.ChkAlertChatMsg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ChkMemoAlert)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.ChkChatAlert)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetting"
        Me.Text = "클릭톡 설정"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ChkChatAlert As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnClose As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ChkMemoAlert As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkAlertChatMsg As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMultipleAlert As DevComponents.DotNetBar.Controls.CheckBoxX

End Class
