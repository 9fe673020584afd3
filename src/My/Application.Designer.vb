Option Strict On
Option Explicit On

Namespace My

    'My.Application の起動設定: 常駐ウィンドウ TopForm がメインフォーム
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.My.MyProject.Forms.TopForm
        End Sub
    End Class

End Namespace
