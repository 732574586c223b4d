Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to My Project/Resources.resx, as the resource designer writes it.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ObbeVan.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property doBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("doBack", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property doNext() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("doNext", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property doFirst() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("doFirst", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property receipt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("receipt", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _5_cents() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_5_cents", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _10_cents() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_10_cents", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _20_cents() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20_cents", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _50_cents() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_50_cents", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _1_dollar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1_dollar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _2_dollar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_2_dollar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _50Dollars() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_50Dollars", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _20Dollars() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20Dollars", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _10Dollars() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_10Dollars", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property _5Dollars() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_5Dollars", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property payCash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("payCash", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>A blank placeholder image: the art is missing.</summary>
        Friend ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
