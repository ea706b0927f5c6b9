Namespace My

    'Kept in step with Settings.settings.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                'Mono saves a StringCollection only when the property is set, and the port list
                'is changed in place, so it is set to itself before the save.
                My.Settings.CmbPort = My.Settings.CmbPort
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

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>
        Public Property CmbPort() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CmbPort"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CmbPort") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property CmbPortLastSelect() As Integer
            Get
                Return CType(Me("CmbPortLastSelect"), Integer)
            End Get
            Set
                Me("CmbPortLastSelect") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ConnectionStatus() As Integer
            Get
                Return CType(Me("ConnectionStatus"), Integer)
            End Get
            Set
                Me("ConnectionStatus") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.NanoConfigurator.My.MySettings
            Get
                Return Global.NanoConfigurator.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
