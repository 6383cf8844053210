Namespace My
    ' El arranque: gpa es la ventana principal.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.gpa
        End Sub
    End Class
End Namespace
