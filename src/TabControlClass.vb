''' <summary>
''' 왼쪽 세로 탭 (아이콘만 표시)
''' </summary>
Public Class TabControlClass
    Inherits System.Windows.Forms.TabControl

    Public Sub New()
        SizeMode = TabSizeMode.Fixed
        DrawMode = TabDrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        Dim page As TabPage = TabPages(e.Index)
        e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        If ImageList IsNot Nothing AndAlso page.ImageIndex >= 0 AndAlso page.ImageIndex < ImageList.Images.Count Then
            Dim img As Image = ImageList.Images(page.ImageIndex)
            e.Graphics.DrawImage(img, e.Bounds.X + (e.Bounds.Width - img.Width) \ 2, e.Bounds.Y + (e.Bounds.Height - img.Height) \ 2)
        End If
        MyBase.OnDrawItem(e)
    End Sub

    ''' <summary>
    ''' Mono는 선택된 탭을 지워도 그 자리에 온 탭을 보이지 않으므로, 지운 뒤 선택된 탭을 보인다.
    ''' </summary>
    Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
        MyBase.OnControlRemoved(e)
        If SelectedTab IsNot Nothing Then SelectedTab.Show()
    End Sub
End Class
