Namespace My.Resources

    ' The images of the forms' tool buttons, each a blank placeholder (Resources/blank.png).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Registras.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Refresh_16x() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh_16x", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StockChart_16x() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StockChart_16x", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferJob_16x() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TransferJob_16x", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Assign_16x() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Assign_16x", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExcelWorksheetView_16x() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExcelWorksheetView_16x", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Assign_16x1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Assign_16x1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search_16x1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search_16x1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
