Namespace My
    'запуск: главная форма программы - Form1
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.B707FlightTablet_v1_0.Form1
        End Sub
    End Class
End Namespace
