Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Gibt die zwischengespeicherte ResourceManager-Instanz zur√ºck, die von dieser Klasse verwendet wird.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Evrilor.LNS.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  √úberschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads f√ºr alle
        '  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property AboutScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AboutScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NodeObject_General() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NodeObject_General", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NodeObject_Keys() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NodeObject_Keys", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Offline_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Offline_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Offnet_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Offnet_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Online_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Online_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Onnet_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Onnet_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property parameter_copy_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parameter_copy_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property read() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("read", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property SensorObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SensorObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property SplashScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SplashScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property TransmitterObject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitterObject", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property write() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("write", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
