Namespace My.Resources

    ''' <summary>The toolbar and background images of the forms, from Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Dalnovel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property HOS_BackGr() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HOS_BackGr", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eraser() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eraser", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_continue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_continue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_remove() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_remove", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rename() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rename", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_new() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_new", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property editcopy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("editcopy", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property maximize() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("maximize", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("filter", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filesave() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("filesave", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property redo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property editdelete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("editdelete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property magnifier() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("magnifier", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
