' 通过主窗体默认实例走完裁切与打印预览流程
Public Class FormsTests

    ''' <summary>
    ''' My.Forms hands out the same default instances the application code uses, including the
    ''' FrmPhoto that the program runs.
    ''' </summary>
    Private Shared ReadOnly Forms As TakePicture.My.MyProject.MyForms = TakePicture.My.MyProject.Forms
    Private Shared PhotoFile As String

    ' 显示主窗体并打开一张 640 x 480、每个像素颜色不同的照片
    Private Shared Function OpenMain() As TakePicture.FrmPhoto
        ' The photo is generated once and cached in the shared field for all tests.
        If PhotoFile Is Nothing Then
            Dim bmp As New Bitmap(640, 480)
            For x As Integer = 0 To 639
                For y As Integer = 0 To 479
                    ' Red is x mod 256, green is y mod 256, and blue is 64 * (x \ 256) + 16 * (y \
                    ' 256), so every pixel's colour is unique; (300, 10) gives (44, 10, 64). Any
                    ' crop pixel therefore pins down exactly one photo position.
                    bmp.SetPixel(x, y, Color.FromArgb(x Mod 256, y Mod 256, (x \ 256) * 64 + (y \ 256) * 16))
                Next
            Next
            PhotoFile = IO.Path.Combine(IO.Path.GetTempPath(), "takepicture_test.png")
            bmp.Save(PhotoFile, Imaging.ImageFormat.Png)
        End If
        Dim f As TakePicture.FrmPhoto = Forms.FrmPhoto
        f.Show()
        Assert.True(f.OpenPhoto(PhotoFile))
        Return f
    End Function

    Private Shared Sub Mouse(ByVal pb As PictureBox, ByVal name As String, ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        ' Calls the protected OnMouseDown or OnMouseUp through reflection, raising the mouse
        ' events without real input.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pb, New Object() {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    Private Shared Sub Drag(ByVal pb As PictureBox, ByVal dx As Integer, ByVal dy As Integer)
        ' A drag is only a left press at (200, 200) and a release shifted by dx, dy, with no move
        ' events in between.
        Mouse(pb, "OnMouseDown", MouseButtons.Left, 200, 200)
        Mouse(pb, "OnMouseUp", MouseButtons.Left, 200 + dx, 200 + dy)
    End Sub

    ' 经主窗体的「设置裁切」打开 SetPoint，在对话框显示后执行 act，返回照片框大小
    Private Shared Function InSetPoint(ByVal f As TakePicture.FrmPhoto, ByVal act As Action(Of TakePicture.SetPoint)) As Size
        Dim d As TakePicture.SetPoint = Forms.SetPoint
        Dim h As EventHandler = Nothing
        ' The handler runs the action only once the dialog is visible, and removes itself so it
        ' runs once. BeginInvoke queues the action into the modal loop that ShowDialog is running.
        h = Sub()
                If Not d.Visible Then Exit Sub
                RemoveHandler d.VisibleChanged, h
                d.BeginInvoke(Sub() act(d))
            End Sub
        AddHandler d.VisibleChanged, h
        ' The box size is read before the click, because Button2_Click disposes the dialog when it
        ' closes.
        InSetPoint = d.PictureBox1.Size
        ' PerformClick blocks until the dialog closes, so the action must press OK or Cancel.
        f.Button2.PerformClick()
    End Function

    <Fact>
    Public Sub CropDragThenOkShowsPhotoAtLInPoint()
        Dim f = OpenMain()
        Dim box As Size = InSetPoint(f, Sub(d)
            Drag(d.PictureBox1, 30, 20)
            d.Button1.PerformClick()
        End Sub)
        ' The expected corner is the frame centred in the picture box, minus the drag; dragging
        ' right by 30 moves the crop origin left by 30.
        Assert.Equal(New Point((box.Width - TakePicture.FrmPhoto.FrameWidth) / 2 - 30, (box.Height - TakePicture.FrmPhoto.FrameHeight) / 2 - 20), f.LInPoint)
        Dim crop As Bitmap = f.PictureBox1.Image
        Dim photo As New Bitmap(PhotoFile)
        Assert.Equal(New Size(TakePicture.FrmPhoto.FrameWidth, TakePicture.FrmPhoto.FrameHeight), crop.Size)
        ' The sampled points include the far corner of the crop, (357, 400).
        For Each p As Point In {New Point(0, 0), New Point(357, 400), New Point(123, 321)}
            Assert.Equal(photo.GetPixel(f.LInPoint.X + p.X, f.LInPoint.Y + p.Y).ToArgb(), crop.GetPixel(p.X, p.Y).ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub CancelKeepsShownCropAndReopenStartsCentred()
        Dim f = OpenMain()
        Dim shown As Image = f.PictureBox1.Image
        InSetPoint(f, Sub(d)
            Drag(d.PictureBox1, 30, 20)
            d.Button2.PerformClick()
        End Sub)
        ' After Cancel, the shown crop stays the same Image object.
        Assert.Same(shown, f.PictureBox1.Image)
        ' 再次打开时从居中视图开始拖动
        Dim box As Size = InSetPoint(f, Sub(d)
            Drag(d.PictureBox1, 10, 3)
            d.Button1.PerformClick()
        End Sub)
        ' Only the second drag of 10, 3 counts, so reopening starts from the centred view.
        Assert.Equal(New Point((box.Width - TakePicture.FrmPhoto.FrameWidth) / 2 - 10, (box.Height - TakePicture.FrmPhoto.FrameHeight) / 2 - 3), f.LInPoint)
    End Sub

    <Fact>
    Public Sub RightClickResetThenDragMeasuresFromCentredView()
        Dim f = OpenMain()
        Dim box As Size = InSetPoint(f, Sub(d)
            Drag(d.PictureBox1, 100, 50)
            ' The expectation subtracts only the later 10, 3 drag, which means this right click
            ' discards the earlier 100, 50 drag.
            Mouse(d.PictureBox1, "OnMouseDown", MouseButtons.Right, 10, 10)
            Mouse(d.PictureBox1, "OnMouseUp", MouseButtons.Right, 10, 10)
            Drag(d.PictureBox1, 10, 3)
            d.Button1.PerformClick()
        End Sub)
        Assert.Equal(New Point((box.Width - TakePicture.FrmPhoto.FrameWidth) / 2 - 10, (box.Height - TakePicture.FrmPhoto.FrameHeight) / 2 - 3), f.LInPoint)
    End Sub

    <Fact>
    Public Sub FileThatIsNoImageChangesNothing()
        Dim f = OpenMain()
        Dim shown As Image = f.PictureBox1.Image
        Dim bad As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(bad, "不是图片")
        ' A text file fails to load, so OpenPhoto returns False and leaves the shown crop
        ' unchanged.
        Assert.False(f.OpenPhoto(bad))
        Assert.Same(shown, f.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub PrintShowsTitledTopmostPreview()
        Dim f = OpenMain()
        f.Button3.PerformClick()
        Dim r As TakePicture.ReportFrm = Forms.ReportFrm
        Assert.True(r.Visible)
        Assert.Equal("照片打印预览", r.Text)
        Assert.True(r.TopMost)
        Assert.Equal(DockStyle.Fill, r.AxGRPrintViewer1.Dock)
        r.Close()
    End Sub
End Class
