Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '<summary>
    '  Returns the cached ResourceManager instance used by this module.
    '</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RalvaLia.Resources", GetType(ImageResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function
    
    '<summary>
    '  Gets or sets the culture used for all resource lookups of this module.
    '</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function
    
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub
    
    Friend Function GetBitmap01() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("status_online", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap02() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Pencil", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap03() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("package", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap04() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("setup", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap05() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("bug", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap06() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("monitor", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap07() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("lightbulb", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap08() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("comment", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap09() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("home", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("user", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap11() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("book", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap12() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_text", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap13() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_gear", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap14() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_powerpoint", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap15() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_picture", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap16() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_database", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap17() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_white_code", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
    
    Friend Function GetBitmap18() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("page_copy", resourceCulture)
        Return CType(obj,System.Drawing.Bitmap)
    End Function
End Module
