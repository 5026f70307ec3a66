''' <summary>
''' Lets the user slide an image behind a fixed frame of FrameWidth by FrameHeight centred in
''' PictureBox1, and records the frame's top-left corner in image coordinates as FrmPhoto.LInPoint.
''' A non-right press records the start point. The release shifts the image offset m_Leftx/m_Lefty
''' by the drag distance, redraws the image there and recomputes LInPoint; a right release recentres
''' the image and resets the offset. Because all drawing goes through CreateGraphics and is not
''' kept, HuaJu redraws the frame after showing and on every mouse move. FrameWidth and FrameHeight
''' must be set before the form is shown.
''' </summary>
Public Class SetPoint

    Private m_Leftx As Integer
    Private m_Lefty As Integer
    Private m_MousePosX As Integer
    Private m_MousePosY As Integer
    Private m_DriftX As Integer
    Private m_DriftY As Integer
    Public FrameWidth As Integer
    Public FrameHeight As Integer

    Private Sub SetPoint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        PictureBox1.Image = Nothing
        System.GC.Collect()
    End Sub

    Private Sub SetPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

    '打开时画框
    Private Sub SetPoint_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Processes pending paint messages first so the form's own repaint does not wipe out the
        ' frame drawn next.
        Application.DoEvents()
        HuaJu()
    End Sub

    '确定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FrmPhoto.SetLpoint()
        Me.Close()
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            Me.Cursor = Cursors.SizeAll
            m_MousePosX = e.X
            m_MousePosY = e.Y
        End If

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        HuaJu()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Try
            If e.Button <> Windows.Forms.MouseButtons.Right Then
                ' Drift is start minus end, so subtracting it moves the offset by the drag:
                ' pressed at 100 and released at 130 gives drift -30 and offset +30.
                m_DriftX = m_MousePosX - e.X
                m_DriftY = m_MousePosY - e.Y
                m_Leftx = m_Leftx - m_DriftX
                m_Lefty = m_Lefty - m_DriftY
                Dim bmp As New Bitmap(PictureBox1.Image)
                Dim g As Graphics = PictureBox1.CreateGraphics
                g.Clear(PictureBox1.BackColor)
                g.DrawImageUnscaled(bmp, m_Leftx, m_Lefty)
                bmp.Dispose()
                g.Dispose()
                Me.Cursor = Cursors.Arrow
                ' Frame corner relative to the moved image: box 640 wide, FrameWidth 400, image moved
                ' 30 right gives 120 - 30 = 90.
                FrmPhoto.LInPoint.X = (PictureBox1.Width - FrameWidth) / 2 - m_Leftx '鼠标松开后判断位置
                FrmPhoto.LInPoint.Y = (PictureBox1.Height - FrameHeight) / 2 - m_Lefty
                HuaJu()
            Else '复位
                PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
                PictureBox1.Refresh()
                HuaJu()
                ' Frame corner for a centred image: image 800 wide, frame 400 gives X = 200.
                FrmPhoto.LInPoint.X = (PictureBox1.Image.Width - FrameWidth) / 2
                FrmPhoto.LInPoint.Y = (PictureBox1.Image.Height - FrameHeight) / 2
                m_Leftx = 0
                m_Lefty = 0
            End If
        Catch ex As Exception
        End Try
        
    End Sub
    '画框
    Private Sub HuaJu()
        If IsNothing(PictureBox1) Then Exit Sub
        Dim g As Graphics = PictureBox1.CreateGraphics
        Dim r_line As Pen
        Dim rect As Rectangle
        rect.Height = FrameHeight
        rect.Width = FrameWidth
        ' The / yields a Double, rounded to even on assignment: box 641 and frame 400 give 120.5,
        ' stored as 120.
        rect.X = (PictureBox1.Width - FrameWidth) / 2
        rect.Y = (PictureBox1.Height - FrameHeight) / 2
        r_line = New Pen(Color.DarkOrchid, 2)
        g.DrawRectangle(r_line, rect)
        r_line.Dispose()
        g.Dispose()
    End Sub
    '取消
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
