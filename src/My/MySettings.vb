' Provides one shared settings object with three user-scoped string values. Each value is stored
' in the ApplicationSettingsBase property bag under its own name, with an empty default. The
' module property Settings hands out that shared instance through Default. In a Windows Forms
' build, the first read of Default also hooks the application's Shutdown event, so the values are
' saved at exit when save-on-exit is enabled.
Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so access to its property bag is locked, which lets
        ''' every caller share this one object across threads.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Saving happens only when the application's save-on-exit option is on; otherwise,
            ' changes made since the last explicit Save are lost at exit.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' The outer check skips the lock once the handler is attached. The inner check
                   ' under the lock stops two first callers from both adding it, which would run
                   ' the save twice at shutdown.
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
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SFolder() As String
            Get
                ' The base indexer looks the value up by setting name; until something is stored,
                ' the empty-string default is returned.
                Return CType(Me("SFolder"), String)
            End Get
            Set(ByVal value As String)
                ' This only changes the value in memory; it reaches the user's configuration file
                ' when Save runs.
                Me("SFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CHKUPDSTRT() As String
            Get
                Return CType(Me("CHKUPDSTRT"), String)
            End Get
            Set(ByVal value As String)
                Me("CHKUPDSTRT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SName() As String
            Get
                Return CType(Me("SName"), String)
            End Get
            Set(ByVal value As String)
                Me("SName") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.OTRestarter.My.MySettings
            Get
                ' Going through Default rather than the shared field ensures the shutdown hook
                ' gets attached on first use.
                Return Global.OTRestarter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
