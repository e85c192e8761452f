Namespace My.Resources

    'Ресурсы проекта: база сигнатур
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BacillusFileSearcher.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        'MD5-хэши зловредов, по одному в строке
        Friend ReadOnly Property mlv() As String
            Get
                Return ResourceManager.GetString("mlv")
            End Get
        End Property
    End Module
End Namespace
