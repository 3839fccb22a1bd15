<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemoWrite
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

    Friend WithEvents TsMemo As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbStrike As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBackColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents RtbMemo As System.Windows.Forms.RichTextBox
    Friend WithEvents PnlButton As System.Windows.Forms.Panel
    Friend WithEvents BtnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCancel As DevComponents.DotNetBar.ButtonX

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TsMemo = New System.Windows.Forms.ToolStrip()
        Me.TsbBold = New System.Windows.Forms.ToolStripButton()
        Me.TsbItalic = New System.Windows.Forms.ToolStripButton()
        Me.TsbUnderline = New System.Windows.Forms.ToolStripButton()
        Me.TsbStrike = New System.Windows.Forms.ToolStripButton()
        Me.TsbColor = New System.Windows.Forms.ToolStripButton()
        Me.TsbBackColor = New System.Windows.Forms.ToolStripButton()
        Me.RtbMemo = New System.Windows.Forms.RichTextBox()
        Me.PnlButton = New System.Windows.Forms.Panel()
        Me.BtnSave = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.TsMemo.SuspendLayout()
        Me.PnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'TsMemo
        '
        Me.TsMemo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbBold, Me.TsbItalic, Me.TsbUnderline, Me.TsbStrike, Me.TsbColor, Me.TsbBackColor})
        Me.TsMemo.Location = New System.Drawing.Point(0, 0)
        Me.TsMemo.Name = "TsMemo"
        Me.TsMemo.Size = New System.Drawing.Size(484, 25)
        Me.TsMemo.TabIndex = 0
        '
        'TsbBold
        '
        Me.TsbBold.Image = My.Resources.Resources.Bold
        Me.TsbBold.Name = "TsbBold"
        Me.TsbBold.Text = "굵게"
        Me.TsbBold.ToolTipText = "굵게"
        '
        'TsbItalic
        '
        Me.TsbItalic.Image = My.Resources.Resources.italic
        Me.TsbItalic.Name = "TsbItalic"
        Me.TsbItalic.Text = "기울임"
        Me.TsbItalic.ToolTipText = "기울임"
        '
        'TsbUnderline
        '
        Me.TsbUnderline.Image = My.Resources.Resources.underline
        Me.TsbUnderline.Name = "TsbUnderline"
        Me.TsbUnderline.Text = "밑줄"
        Me.TsbUnderline.ToolTipText = "밑줄"
        '
        'TsbStrike
        '
        Me.TsbStrike.Image = My.Resources.Resources.fontstrike
        Me.TsbStrike.Name = "TsbStrike"
        Me.TsbStrike.Text = "취소선"
        Me.TsbStrike.ToolTipText = "취소선"
        '
        'TsbColor
        '
        Me.TsbColor.Image = My.Resources.Resources.color
        Me.TsbColor.Name = "TsbColor"
        Me.TsbColor.Text = "글자색"
        Me.TsbColor.ToolTipText = "글자색"
        '
        'TsbBackColor
        '
        Me.TsbBackColor.Image = My.Resources.Resources.color1
        Me.TsbBackColor.Name = "TsbBackColor"
        Me.TsbBackColor.Text = "배경색"
        Me.TsbBackColor.ToolTipText = "배경색"
        '
        'RtbMemo
        '
        Me.RtbMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbMemo.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.RtbMemo.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.RtbMemo.Location = New System.Drawing.Point(0, 25)
        Me.RtbMemo.Name = "RtbMemo"
        Me.RtbMemo.Size = New System.Drawing.Size(484, 368)
        Me.RtbMemo.TabIndex = 1
        Me.RtbMemo.Text = ""
        '
        'PnlButton
        '
        Me.PnlButton.Controls.Add(Me.BtnSave)
        Me.PnlButton.Controls.Add(Me.BtnCancel)
        Me.PnlButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButton.Location = New System.Drawing.Point(0, 393)
        Me.PnlButton.Name = "PnlButton"
        Me.PnlButton.Size = New System.Drawing.Size(484, 38)
        Me.PnlButton.TabIndex = 2
        '
        'BtnSave
        '
        Me.BtnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSave.Image = My.Resources.Resources.B_registration
        Me.BtnSave.Location = New System.Drawing.Point(316, 6)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 26)
        Me.BtnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "등록"
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCancel.Image = My.Resources.Resources.B_cancel
        Me.BtnCancel.Location = New System.Drawing.Point(400, 6)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 26)
        Me.BtnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "취소"
        '
        'frmMemoWrite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 431)
        Me.Controls.Add(Me.RtbMemo)
        Me.Controls.Add(Me.PnlButton)
        Me.Controls.Add(Me.TsMemo)
        Me.Name = "frmMemoWrite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "메모"
        Me.TsMemo.ResumeLayout(False)
        Me.TsMemo.PerformLayout()
        Me.PnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
