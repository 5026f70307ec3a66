''' <summary>
''' Loads a photo into a private copy and shows a fixed 358 x 441 crop of it, whose top-left corner
''' on the photo is LInPoint. OpenPhoto centres LInPoint and renders the crop through SetLpoint. The
''' crop button recentres LInPoint, passes the photo and frame size to the SetPoint default
''' instance, shows it modally and then disposes it. The print button sets the title of the
''' ReportFrm default instance and shows it.
''' </summary>
Public Class FrmPhoto

    Public Const FrameWidth As Integer = 358  '裁切框宽度（学籍照片）
    Public Const FrameHeight As Integer = 441 '裁切框高度
    Public LInPoint As Point                  '裁切框左上角在照片上的位置，SetPoint 回写
    Private m_Photo As Bitmap                 '打开的照片

    '打开照片
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Not OpenPhoto(OpenFileDialog1.FileName) Then MsgBox("所选文件不是图片。", MsgBoxStyle.Exclamation)
    End Sub

    '载入照片副本（文件不被锁定）并显示居中裁切，不是图片时返回 False，不作改动
    Public Function OpenPhoto(ByVal FileName As String) As Boolean
        Try
            Using img As Image = Image.FromFile(FileName)
                m_Photo = New Bitmap(img)
            End Using
        Catch ex As Exception
            Return False
        End Try
        CenterLpoint()
        SetLpoint()
        Return True
    End Function

    '裁切位置居中
    Private Sub CenterLpoint()
        ' "/" yields a Double that is rounded half-to-even when stored: a 640 x 480 photo gives X
        ' = 141 and Y = 19.5, stored as 20. A photo smaller than the frame gives a negative
        ' offset.
        LInPoint.X = (m_Photo.Width - FrameWidth) / 2
        LInPoint.Y = (m_Photo.Height - FrameHeight) / 2
    End Sub

    '设置裁切
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If m_Photo Is Nothing Then
            MsgBox("请先打开照片。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        SetPoint.PictureBox1.Image = m_Photo
        SetPoint.FrameWidth = FrameWidth
        SetPoint.FrameHeight = FrameHeight
        CenterLpoint()
        SetPoint.ShowDialog()
        ' 关闭后释放，下次打开时拖动偏移从零开始
        SetPoint.Dispose()
    End Sub

    '按 LInPoint 裁切照片并显示，照片以外的部分留空
    Public Sub SetLpoint()
        Dim bmp As New Bitmap(FrameWidth, FrameHeight)
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' Shifting by minus LInPoint puts photo pixel LInPoint at crop pixel (0,0), so (141, 20)
        ' lands at (0,0); frame pixels beyond the photo stay transparent.
        g.DrawImageUnscaled(m_Photo, -LInPoint.X, -LInPoint.Y)
        g.Dispose()
        PictureBox1.Image = bmp
    End Sub

    '打印
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ReportFrm.FrmText = "照片打印预览"
        ReportFrm.Show()
    End Sub
End Class
