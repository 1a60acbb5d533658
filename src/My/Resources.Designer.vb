Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Application_Skin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Application_Skin"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Apply_Theme() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Apply_Theme"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Check_Mark() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Check_Mark"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Control_Panel_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Control_Panel_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Counters() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Counters"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Go() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Go"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GoLtrHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GoLtrHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Index() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Index"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Install() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Install"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Report() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Report"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search_1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Technical_Support() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Technical_Support"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Update1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VistaAttention() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VistaAttention"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Disk_Defragmenter() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Disk_Defragmenter"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Internet_Security() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Internet_Security"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Internet_Security_Attention() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Internet_Security_Attention"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Internet_Security_OFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Internet_Security_OFF"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Internet_Security_ON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Internet_Security_ON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Window_Style() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Window_Style"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Theme() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Windows_Theme"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
