Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("scController.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bak_Controller_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bak_Controller_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bak_Controller_config() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bak_Controller_config", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bak_Controller_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bak_Controller_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Controller_knappbild_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Controller_knappbild_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Controller_knappbild_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Controller_knappbild_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Controller_panelWS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Controller_panelWS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_Controller_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_Controller_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_down_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_down_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_down_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_down_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_next_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_next_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_next_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_next_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_objectI_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_objectI_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_objectIO_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_objectIO_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_objectO_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_objectO_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_prev_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_prev_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_prev_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_prev_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_rain_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_rain_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_rain_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_rain_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_sun_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_sun_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_sun_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_sun_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_temp_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_temp_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_temp_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_temp_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_up_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_up_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_up_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_up_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_wind_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_wind_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Icon_wind_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_wind_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp130x22_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp130x22_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp130x22_indOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp130x22_indOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp130x22_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp130x22_over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp130x22_std() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp130x22_std", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp22x22_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp22x22_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp22x22_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp22x22_over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp260x44_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp260x44_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp260x44_indOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp260x44_indOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp260x44_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp260x44_over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp260x44_std() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp260x44_std", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp44x44_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp44x44_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A bitmap image similar to System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Knapp44x44_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Knapp44x44_over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
