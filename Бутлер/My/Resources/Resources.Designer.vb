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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Бутлер.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property grubinst() As Byte()
            Get
                Return CType(ResourceManager.GetObject("grubinst", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property bootsect() As Byte()
            Get
                Return CType(ResourceManager.GetObject("bootsect", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property setup() As Byte()
            Get
                Return CType(ResourceManager.GetObject("setup", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property MNT() As Byte()
            Get
                Return CType(ResourceManager.GetObject("MNT", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property setupWST() As Byte()
            Get
                Return CType(ResourceManager.GetObject("setupWST", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property chablon1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("chablon1", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property chablon11() As Byte()
            Get
                Return CType(ResourceManager.GetObject("chablon11", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property chablon2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("chablon2", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property chablon5() As Byte()
            Get
                Return CType(ResourceManager.GetObject("chablon5", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property setup1() As String
            Get
                Return ResourceManager.GetString("setup1", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
