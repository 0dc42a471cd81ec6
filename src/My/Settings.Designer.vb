Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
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
        Public Property TreeView_ndFaction() As Boolean
            Get
                Return CType(Me("TreeView_ndFaction"),Boolean)
            End Get
            Set
                Me("TreeView_ndFaction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TreeView_ndUseOnlyClans() As Boolean
            Get
                Return CType(Me("TreeView_ndUseOnlyClans"),Boolean)
            End Get
            Set
                Me("TreeView_ndUseOnlyClans") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TreeView_ndPlayersNicks() As Boolean
            Get
                Return CType(Me("TreeView_ndPlayersNicks"),Boolean)
            End Get
            Set
                Me("TreeView_ndPlayersNicks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TreeView_ndAddPlus() As Boolean
            Get
                Return CType(Me("TreeView_ndAddPlus"),Boolean)
            End Get
            Set
                Me("TreeView_ndAddPlus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TreeView_ndIncludeTag() As Boolean
            Get
                Return CType(Me("TreeView_ndIncludeTag"),Boolean)
            End Get
            Set
                Me("TreeView_ndIncludeTag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TreeView_ndFullMonth() As Boolean
            Get
                Return CType(Me("TreeView_ndFullMonth"),Boolean)
            End Get
            Set
                Me("TreeView_ndFullMonth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TreeView_ndDayOfWeek() As Boolean
            Get
                Return CType(Me("TreeView_ndDayOfWeek"),Boolean)
            End Get
            Set
                Me("TreeView_ndDayOfWeek") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NotifyAutosaveChange() As Boolean
            Get
                Return CType(Me("NotifyAutosaveChange"),Boolean)
            End Get
            Set
                Me("NotifyAutosaveChange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Autosave_Flag() As Boolean
            Get
                Return CType(Me("Autosave_Flag"),Boolean)
            End Get
            Set
                Me("Autosave_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ReplaysFolderPath() As String
            Get
                Return CType(Me("ReplaysFolderPath"),String)
            End Get
            Set
                Me("ReplaysFolderPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MoveTo_UseAdvanced_Flag() As Boolean
            Get
                Return CType(Me("MoveTo_UseAdvanced_Flag"),Boolean)
            End Get
            Set
                Me("MoveTo_UseAdvanced_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MoveTo_TheFolder_Path() As String
            Get
                Return CType(Me("MoveTo_TheFolder_Path"),String)
            End Get
            Set
                Me("MoveTo_TheFolder_Path") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NotifyWhenDone() As Boolean
            Get
                Return CType(Me("NotifyWhenDone"),Boolean)
            End Get
            Set
                Me("NotifyWhenDone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseStandartNotify() As Boolean
            Get
                Return CType(Me("UseStandartNotify"),Boolean)
            End Get
            Set
                Me("UseStandartNotify") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UserNotifyPath() As String
            Get
                Return CType(Me("UserNotifyPath"),String)
            End Get
            Set
                Me("UserNotifyPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseTrayIcon() As Boolean
            Get
                Return CType(Me("UseTrayIcon"),Boolean)
            End Get
            Set
                Me("UseTrayIcon") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StartWithWindows() As Boolean
            Get
                Return CType(Me("StartWithWindows"),Boolean)
            End Get
            Set
                Me("StartWithWindows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StartMinimized() As Boolean
            Get
                Return CType(Me("StartMinimized"),Boolean)
            End Get
            Set
                Me("StartMinimized") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RepFileAssociation() As Boolean
            Get
                Return CType(Me("RepFileAssociation"),Boolean)
            End Get
            Set
                Me("RepFileAssociation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Hotkey_Flag() As Boolean
            Get
                Return CType(Me("Hotkey_Flag"),Boolean)
            End Get
            Set
                Me("Hotkey_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CopyPath_CopyText_Flag() As Boolean
            Get
                Return CType(Me("CopyPath_CopyText_Flag"),Boolean)
            End Get
            Set
                Me("CopyPath_CopyText_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Hotkey_Control() As Boolean
            Get
                Return CType(Me("Hotkey_Control"),Boolean)
            End Get
            Set
                Me("Hotkey_Control") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Hotkey_Shift() As Boolean
            Get
                Return CType(Me("Hotkey_Shift"),Boolean)
            End Get
            Set
                Me("Hotkey_Shift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Hotkey_Alt() As Boolean
            Get
                Return CType(Me("Hotkey_Alt"),Boolean)
            End Get
            Set
                Me("Hotkey_Alt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NumPad0")>  _
        Public Property Hotkey_TheHotkey() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("Hotkey_TheHotkey"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("Hotkey_TheHotkey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Autosave_EvenIfSize() As Boolean
            Get
                Return CType(Me("Autosave_EvenIfSize"),Boolean)
            End Get
            Set
                Me("Autosave_EvenIfSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Autosave_SizeCheck() As Boolean
            Get
                Return CType(Me("Autosave_SizeCheck"),Boolean)
            End Get
            Set
                Me("Autosave_SizeCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CopyPath_Flag() As Boolean
            Get
                Return CType(Me("CopyPath_Flag"),Boolean)
            End Get
            Set
                Me("CopyPath_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("%gt% [%gd%, %gm%] %ar% [%mn%]")>  _
        Public Property Autosave_Mask() As String
            Get
                Return CType(Me("Autosave_Mask"),String)
            End Get
            Set
                Me("Autosave_Mask") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MainWindowAlwaysOnTop() As Boolean
            Get
                Return CType(Me("MainWindowAlwaysOnTop"),Boolean)
            End Get
            Set
                Me("MainWindowAlwaysOnTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property MinimumReplaySizeToSave() As Integer
            Get
                Return CType(Me("MinimumReplaySizeToSave"),Integer)
            End Get
            Set
                Me("MinimumReplaySizeToSave") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ReplaysRenamedCounter() As Integer
            Get
                Return CType(Me("ReplaysRenamedCounter"),Integer)
            End Get
            Set
                Me("ReplaysRenamedCounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("700, 500")>  _
        Public Property ReplayViewer_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("ReplayViewer_Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("ReplayViewer_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property ReplayViewer_State() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("ReplayViewer_State"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("ReplayViewer_State") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastRenamedReplay() As String
            Get
                Return CType(Me("LastRenamedReplay"),String)
            End Get
            Set
                Me("LastRenamedReplay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Player_StartPlayImmediatly() As Boolean
            Get
                Return CType(Me("Player_StartPlayImmediatly"),Boolean)
            End Get
            Set
                Me("Player_StartPlayImmediatly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Player_CloseAfterStop() As Boolean
            Get
                Return CType(Me("Player_CloseAfterStop"),Boolean)
            End Get
            Set
                Me("Player_CloseAfterStop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Player_UseCloseHotkey() As Boolean
            Get
                Return CType(Me("Player_UseCloseHotkey"),Boolean)
            End Get
            Set
                Me("Player_UseCloseHotkey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Player_RunGameInWindow() As Boolean
            Get
                Return CType(Me("Player_RunGameInWindow"),Boolean)
            End Get
            Set
                Me("Player_RunGameInWindow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MoveTo_AdvFolders_Flag() As Boolean
            Get
                Return CType(Me("MoveTo_AdvFolders_Flag"),Boolean)
            End Get
            Set
                Me("MoveTo_AdvFolders_Flag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("%gt%")>  _
        Public Property MoveTo_AdvFolders_Mask() As String
            Get
                Return CType(Me("MoveTo_AdvFolders_Mask"),String)
            End Get
            Set
                Me("MoveTo_AdvFolders_Mask") = value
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
        Friend ReadOnly Property Settings() As Global.EvdeLix.My.MySettings
            Get
                Return Global.EvdeLix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
