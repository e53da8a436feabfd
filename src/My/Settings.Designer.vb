Namespace My
    
    ' The user's settings, written on exit when My.Application.SaveMySettingsOnExit is set.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)
        
        Private Shared addedHandler As Boolean
        
        Private Shared addedHandlerLockObject As New Object
        
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                SyncLock addedHandlerLockObject
                    If Not addedHandler Then
                        AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                        addedHandler = True
                    End If
                End SyncLock
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property WindowPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("WindowPos"), Global.System.Drawing.Point)
            End Get
            Set
                Me("WindowPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WindowWidth() As Integer
            Get
                Return CType(Me("WindowWidth"), Integer)
            End Get
            Set
                Me("WindowWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WindowHeight() As Integer
            Get
                Return CType(Me("WindowHeight"), Integer)
            End Get
            Set
                Me("WindowHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
        Public Property Red() As Integer
            Get
                Return CType(Me("Red"), Integer)
            End Get
            Set
                Me("Red") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
        Public Property Green() As Integer
            Get
                Return CType(Me("Green"), Integer)
            End Get
            Set
                Me("Green") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
        Public Property Blue() As Integer
            Get
                Return CType(Me("Blue"), Integer)
            End Get
            Set
                Me("Blue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BrightnessEqual() As Boolean
            Get
                Return CType(Me("BrightnessEqual"), Boolean)
            End Get
            Set
                Me("BrightnessEqual") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NeedUpgrade() As Boolean
            Get
                Return CType(Me("NeedUpgrade"), Boolean)
            End Get
            Set
                Me("NeedUpgrade") = value
            End Set
        End Property
    End Class
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty
        
        Friend ReadOnly Property Settings() As Global.CCD_Flat_Screen.My.MySettings
            Get
                Return Global.CCD_Flat_Screen.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
