Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoUpdateCheck() As Global.System.Boolean
            Get
                Return CType(Me("AutoUpdateCheck"),Global.System.Boolean)
            End Get
            Set
                Me("AutoUpdateCheck") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PromptFavName() As Global.System.Boolean
            Get
                Return CType(Me("PromptFavName"),Global.System.Boolean)
            End Get
            Set
                Me("PromptFavName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PromptFavRemoval() As Global.System.Boolean
            Get
                Return CType(Me("PromptFavRemoval"),Global.System.Boolean)
            End Get
            Set
                Me("PromptFavRemoval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseFlipSettings() As Global.System.Boolean
            Get
                Return CType(Me("UseFlipSettings"),Global.System.Boolean)
            End Get
            Set
                Me("UseFlipSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseRotateSettings() As Global.System.Boolean
            Get
                Return CType(Me("UseRotateSettings"),Global.System.Boolean)
            End Get
            Set
                Me("UseRotateSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoSize() As Global.System.Boolean
            Get
                Return CType(Me("AutoSize"),Global.System.Boolean)
            End Get
            Set
                Me("AutoSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExtendedInfo() As Global.System.Boolean
            Get
                Return CType(Me("ExtendedInfo"),Global.System.Boolean)
            End Get
            Set
                Me("ExtendedInfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExtendedCommands() As Global.System.Boolean
            Get
                Return CType(Me("ExtendedCommands"),Global.System.Boolean)
            End Get
            Set
                Me("ExtendedCommands") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gradient")>  _
        Public Property PanelThemeMode() As Global.System.String
            Get
                Return CType(Me("PanelThemeMode"),Global.System.String)
            End Get
            Set
                Me("PanelThemeMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gradient")>  _
        Public Property TabThemeMode() As Global.System.String
            Get
                Return CType(Me("TabThemeMode"),Global.System.String)
            End Get
            Set
                Me("TabThemeMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property CurrentPanelGradient() As Global.System.String
            Get
                Return CType(Me("CurrentPanelGradient"),Global.System.String)
            End Get
            Set
                Me("CurrentPanelGradient") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property CurrentTabGradient() As Global.System.String
            Get
                Return CType(Me("CurrentTabGradient"),Global.System.String)
            End Get
            Set
                Me("CurrentTabGradient") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentPanelBackground() As Global.System.String
            Get
                Return CType(Me("CurrentPanelBackground"),Global.System.String)
            End Get
            Set
                Me("CurrentPanelBackground") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentTabBackground() As Global.System.String
            Get
                Return CType(Me("CurrentTabBackground"),Global.System.String)
            End Get
            Set
                Me("CurrentTabBackground") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property CurrentPanelColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CurrentPanelColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CurrentPanelColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property CurrentTabColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CurrentTabColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CurrentTabColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CurrentLabelColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CurrentLabelColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CurrentLabelColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UpdateUrl() As Global.System.String
            Get
                Return CType(Me("UpdateUrl"),Global.System.String)
            End Get
            Set
                Me("UpdateUrl") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Boot_Animation_Factory.My.MySettings
            Get
                Return Global.Boot_Animation_Factory.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
