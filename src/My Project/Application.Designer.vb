Namespace My

    'アプリケーションの起動時に主フォームを作成します
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NscPad.frmPad
        End Sub

    End Class

End Namespace
