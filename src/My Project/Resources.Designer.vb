Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property ResourceManager As New Global.System.Resources.ResourceManager("Passwort.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property NewUpdate() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewUpdate"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
