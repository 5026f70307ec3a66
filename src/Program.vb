Module Program

    '程序入口：以默认实例运行主窗体，SetPoint 通过 FrmPhoto 默认实例回写裁切位置
    Sub Main()
        Application.Run(FrmPhoto)
    End Sub
End Module
