Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.IntraSell_Buchhaltung.Main
        End Sub
    End Class
End Namespace
