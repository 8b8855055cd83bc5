Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("OPENXCOM_Trainer.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_blau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_blau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_dunkelblau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_dunkelblau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_gelb() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_gelb", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_grau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_grau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_red() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_red", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Icon_16_rot() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_16_rot", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_blau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_blau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_blau_gelb() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_blau_gelb", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_blau_rot() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_blau_rot", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_darkgrey() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_darkgrey", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_dunkelblau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_dunkelblau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_gelb() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_gelb", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_gelb2() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_gelb2", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_grau_blau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_grau_blau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_grey() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_grey", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_hellblau() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_hellblau", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_hellgruen() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_hellgruen", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_orange() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_orange", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_red() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_red", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_rot_gelb() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_rot_gelb", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property IconNew_16_rot_weiss() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconNew_16_rot_weiss", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Changelog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Changelog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Enhanced() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Enhanced", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Menu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Menu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_ReOpen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_ReOpen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_SaveAs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_SaveAs", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Settings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Settings2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Settings2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Shutdown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Shutdown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Undo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Menu_Undo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pic_Splash_Screenshot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pic_Splash_Screenshot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pic_XCOM1_SCREENSHOT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pic_XCOM1_SCREENSHOT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pic_XCOM2_SCREENSHOT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pic_XCOM2_SCREENSHOT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Sound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property UnknownVersion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UnknownVersion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_0M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_0M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_10M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_10M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_11M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_11M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_12M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_12M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_13F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_13F", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_13M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_13M", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_14M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_14M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_1M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_1M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_2M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_2M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_3M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_3M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_5M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_5M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM1_MAN_9M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM1_MAN_9M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_0M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_0M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_1M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_1M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_2M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_2M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3F0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3F0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3F1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3F1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3F2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3F2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3F3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3F3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3M0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3M0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3M1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3M1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3M2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3M2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property XCOM2_MAN_3M3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("XCOM2_MAN_3M3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
