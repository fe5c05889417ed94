Namespace My.Resources
    ' The project's own resources, read from My Project\Resources.resx.
    Friend Module Resources
        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("LeggiDXF.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property Rokey_The_Last_Order_Candy_Desktop_128() As Bitmap
            Get
                Return CType(resourceMan.GetObject("Rokey_The_Last_Order_Candy_Desktop_128"), Bitmap)
            End Get
        End Property
    End Module
End Namespace
