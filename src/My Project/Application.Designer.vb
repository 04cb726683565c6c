Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RaceProfiler.Form_Main
        End Sub
    End Class
End Namespace
