'''<summary>
'''  A strongly-typed resource module, for looking up embedded images and streams.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module AppResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this module.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            resourceMan = New Global.System.Resources.ResourceManager(StringResolver.ResolveString(-1776959653), GetType(AppResources).Assembly)
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups in this module.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture for all
    '''  resource lookups in this module.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource1() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776959660), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource2() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776959677), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Function GetAlarmSound() As System.IO.UnmanagedMemoryStream
        Return GetResourceManager().GetStream(StringResolver.ResolveString(-1776959632), resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Function GetGoBeepSound() As System.IO.UnmanagedMemoryStream
        Return GetResourceManager().GetStream(StringResolver.ResolveString(-1776959636), resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Function GetCountdownBeepSound() As System.IO.UnmanagedMemoryStream
        Return GetResourceManager().GetStream(StringResolver.ResolveString(-1776959717), resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBannerImage() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776959722), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Function GetLinkClickSound() As System.IO.UnmanagedMemoryStream
        Return GetResourceManager().GetStream(StringResolver.ResolveString(-1776959690), resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource4() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776959705), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetExpandImage() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960309), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource6() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960261), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource7() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960265), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmapResource8() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960281), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Function GetChimeSound() As System.IO.UnmanagedMemoryStream
        Return GetResourceManager().GetStream(StringResolver.ResolveString(-1776960371), resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetCollapseImage() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960323), resourceCulture), System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskIconImage() As System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject(StringResolver.ResolveString(-1776960341), resourceCulture), System.Drawing.Bitmap)
    End Function
End Module
