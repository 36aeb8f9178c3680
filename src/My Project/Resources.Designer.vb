Namespace My.Resources

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SyreVik.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property methodoutlookAdd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookAdd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methodoutlookAddMask() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookAddMask", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methodoutlookSync() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookSync", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methodoutlookSyncMask() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookSyncMask", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methodoutlookSetup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookSetup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methodoutlookSetupMask() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("methodoutlookSetupMask", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
