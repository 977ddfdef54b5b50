Option Strict On
Option Explicit On

Namespace My

    'メモ: このファイルは自動生成されたものと同じ形式です。起動フォームを指定します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.UnitACC.frmMain
        End Sub
    End Class

End Namespace
