''' <summary>
''' Typed access to the pictures in Resources.resx that Form1.Designer.vb shows.
''' </summary>
Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("wspolczynnik_janusowy.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property janusowy30() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("janusowy30"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property janusowy31() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("janusowy31"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
