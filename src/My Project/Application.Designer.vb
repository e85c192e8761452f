Namespace My

    'Запуск: главная форма приложения
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BacillusFileSearcher.Scaner
        End Sub
    End Class
End Namespace
