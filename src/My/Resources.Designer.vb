Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Fractal.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The default fractal: a Mandelbrot set script with the four filter marks.
        '''</summary>
        Friend ReadOnly Property DefaultCode() As String
            Get
                Return ResourceManager.GetString("DefaultCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mandelbrot() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Mandelbrot", resourceCulture), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
