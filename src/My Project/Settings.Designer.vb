Namespace My

    ''' <summary>
    ''' The user's settings of the options window and the floater, kept between runs.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        ' Written to disk when the application shuts down, if SaveMySettingsOnExit is set.
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property settextbox1() As String
            Get
                Return CType(Me("settextbox1"), String)
            End Get
            Set(ByVal value As String)
                Me("settextbox1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("160")> _
        Public Property settextbox2() As String
            Get
                Return CType(Me("settextbox2"), String)
            End Get
            Set(ByVal value As String)
                Me("settextbox2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property settextbox3() As String
            Get
                Return CType(Me("settextbox3"), String)
            End Get
            Set(ByVal value As String)
                Me("settextbox3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property setchkbox1() As Boolean
            Get
                Return CType(Me("setchkbox1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("setchkbox1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property setchkbox2() As Boolean
            Get
                Return CType(Me("setchkbox2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("setchkbox2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property setchkbox3() As Boolean
            Get
                Return CType(Me("setchkbox3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("setchkbox3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property fltleft() As Integer
            Get
                Return CType(Me("fltleft"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("fltleft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property flttop() As Integer
            Get
                Return CType(Me("flttop"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("flttop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")> _
        Public Property bgcol() As Global.System.Drawing.Color
            Get
                Return CType(Me("bgcol"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("bgcol") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.learnr.My.MySettings
            Get
                Return Global.learnr.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
