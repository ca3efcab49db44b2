'------------------------------------------------------------------------------
' My.Settings, as set in Settings.settings.
'------------------------------------------------------------------------------
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)
        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        'Saves the settings when the application shuts down, if SaveMySettingsOnExit is set
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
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

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Configuration.DefaultSettingValue("True")> _
        Public Property maximized() As Boolean
            Get
                Return CType(Me("maximized"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("maximized") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), _
         Global.System.Configuration.DefaultSettingValue("<!DOCTYPE html><html>")> _
        Public ReadOnly Property htmlstart() As String
            Get
                Return CType(Me("htmlstart"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.photopage.My.MySettings
            Get
                Return Global.photopage.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
