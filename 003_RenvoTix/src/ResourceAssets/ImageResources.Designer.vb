Option Strict On
Option Explicit On

Imports RenvoTix
Imports System

Namespace Global.ResourceAssets
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ImageResources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(Resources2.StringTable.GetString(0), GetType(ImageResources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BraveLioLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(40), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BravelioSplash_525x300() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(74), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrowLeftRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(128), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrowLeftRedSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(156), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrowRightGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(194), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrowRightGreenSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(228), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BackGroundOval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(272), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BackGroundOval_Trans() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(304), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BallGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(348), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BallRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(370), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Camera() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(388), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property CameraOutline() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(404), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Employee() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(434), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EmployeeAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(454), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EmployeeDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(480), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EmployeeEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(512), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EmployeeNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(540), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KeyboardKey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(566), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Menu_Up_Arrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(592), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property RenleTro() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(622), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RenleTroLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(650), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NukeSymbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(686), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NukeSymbol2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(710), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property nukesymbol3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(736), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NukeSymbolTrans() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(762), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property radioactive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(796), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property Resources___Shortcut() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(822), resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Tool() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(866), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ToolAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(878), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ToolDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(896), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ToolEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(920), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ToolNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(940), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property update2_00() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Resources2.StringTable.GetString(958), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
