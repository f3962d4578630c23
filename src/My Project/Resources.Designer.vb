Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GarlaRen.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_edit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_del() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_del"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Person() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Person"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property verschieben() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("verschieben"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Var1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Var1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Var2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Var2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Var3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Var3"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Var4() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Var4"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Var5() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Var5"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
