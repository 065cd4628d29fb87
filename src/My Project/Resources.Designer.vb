Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's images, read from Resources.resx (blank placeholders where the art is missing).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DRANENIX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Planner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Planner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property runningman() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("runningman", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property runningman2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("runningman2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property map() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("map", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DORVANEX() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DORVANEX", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DORVANEX_transp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DORVANEX_transp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back212() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back212", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FORWARD212() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FORWARD212", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GAPS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GAPS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pie", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Clipboard1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clipboard1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sign_left_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sign_left_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sign_right_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sign_right_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
