''' <summary>
''' Shows a topmost window captioned with FrmText, which callers must set before Load; closing it
''' forces a garbage collection.
''' </summary>
Public Class ReportFrm

    Public FrmText As String       '窗体名称

    Private Sub ReportFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        System.GC.Collect()
    End Sub

    Private Sub ReportFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FrmText
        Me.TopMost = True
    End Sub
End Class
