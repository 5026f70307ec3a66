' 替身：代替报表库的打印预览 ActiveX 控件（COM 渲染器，此处无法获得）。
' 只是一个普通 Control，提供 ReportFrm.Designer.vb 用到的 OcxState 和 ISupportInitialize。
Namespace AxgrproLib
    Public Class AxGRPrintViewer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
