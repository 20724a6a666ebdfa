Option Strict On
Option Explicit On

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

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Boot_Animation_Factory.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property archive() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("archive", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_down_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_down_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_up_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_up_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property blue_panel_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("blue_panel_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property blue_tab_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("blue_tab_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cross_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download_64", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download_modern_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download_modern_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exclamation_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exclamation_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favories_161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("favories_161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favorites() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("favorites", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favorites_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("favorites_64", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grey_panel_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grey_panel_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grey_tab_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grey_tab_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property home() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("home", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property htc_evo_3d_gsm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("htc_evo_3d_gsm", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property panel_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("panel_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pause_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pictures_folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pictures_folder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pictures_folder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pictures_folder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play_16_black() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play_16_black", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play_modern_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play_modern_64", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property red_panel_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("red_panel_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property red_tab_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("red_tab_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property replay_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("replay_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_gradient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tab_gradient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tick", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tick_16_modern() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tick_16_modern", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property video_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("video_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xda() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xda", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
