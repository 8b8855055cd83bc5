Namespace My
    ''' <summary>
    ''' The user settings the program reads and writes; saved on exit by the application framework.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        ' Saves the settings when the program ends, as My.Application.SaveMySettingsOnExit asks.
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        ' Mono's settings provider writes a setting that was never assigned in the run as an empty
        ' value; assigning each one its own value first keeps it.
        Public Overrides Sub Save()
            For Each Eintrag As Global.System.Configuration.SettingsProperty In Properties
                Me(Eintrag.Name) = Me(Eintrag.Name)
            Next
            MyBase.Save()
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_OpenXCom() As String
            Get
                Return CType(Me("Path_OpenXCom"), String)
            End Get
            Set
                Me("Path_OpenXCom") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_GuiLanguage() As String
            Get
                Return CType(Me("Path_GuiLanguage"), String)
            End Get
            Set
                Me("Path_GuiLanguage") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_GameLanguage_XCOM1() As String
            Get
                Return CType(Me("Path_GameLanguage_XCOM1"), String)
            End Get
            Set
                Me("Path_GameLanguage_XCOM1") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_GameLanguage_XCOM2() As String
            Get
                Return CType(Me("Path_GameLanguage_XCOM2"), String)
            End Get
            Set
                Me("Path_GameLanguage_XCOM2") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_GameLanguage_Settings() As String
            Get
                Return CType(Me("Path_GameLanguage_Settings"), String)
            End Get
            Set
                Me("Path_GameLanguage_Settings") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_Image_XCOM1() As String
            Get
                Return CType(Me("Path_Image_XCOM1"), String)
            End Get
            Set
                Me("Path_Image_XCOM1") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_Image_XCOM2() As String
            Get
                Return CType(Me("Path_Image_XCOM2"), String)
            End Get
            Set
                Me("Path_Image_XCOM2") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_Image_VersionUnknown() As String
            Get
                Return CType(Me("Path_Image_VersionUnknown"), String)
            End Get
            Set
                Me("Path_Image_VersionUnknown") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Path_Savefile() As String
            Get
                Return CType(Me("Path_Savefile"), String)
            End Get
            Set
                Me("Path_Savefile") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Game_Language_XCOM1() As String
            Get
                Return CType(Me("Game_Language_XCOM1"), String)
            End Get
            Set
                Me("Game_Language_XCOM1") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Game_Language_XCOM2() As String
            Get
                Return CType(Me("Game_Language_XCOM2"), String)
            End Get
            Set
                Me("Game_Language_XCOM2") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Gui_Language() As String
            Get
                Return CType(Me("Gui_Language"), String)
            End Get
            Set
                Me("Gui_Language") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property CreateBackup() As Boolean
            Get
                Return CType(Me("CreateBackup"), Boolean)
            End Get
            Set
                Me("CreateBackup") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property OverwriteBackup() As Boolean
            Get
                Return CType(Me("OverwriteBackup"), Boolean)
            End Get
            Set
                Me("OverwriteBackup") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property PlayMusic() As Boolean
            Get
                Return CType(Me("PlayMusic"), Boolean)
            End Get
            Set
                Me("PlayMusic") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SupressMessageBoxes() As Boolean
            Get
                Return CType(Me("SupressMessageBoxes"), Boolean)
            End Get
            Set
                Me("SupressMessageBoxes") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property AppIcon() As Integer
            Get
                Return CType(Me("AppIcon"), Integer)
            End Get
            Set
                Me("AppIcon") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Automatisch")>
        Public Property ChangeDisplayedName() As String
            Get
                Return CType(Me("ChangeDisplayedName"), String)
            End Get
            Set
                Me("ChangeDisplayedName") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.OPENXCOM_Trainer.My.MySettings
            Get
                Return Global.OPENXCOM_Trainer.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
