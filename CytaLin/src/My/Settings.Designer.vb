Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DataSource=CytaLin.mfdb")> _
        Public Property CytaLinConnectionString() As String
            Get
                Return CType(Me("CytaLinConnectionString"), String)
            End Get
            Set(ByVal value As String)
                Me("CytaLinConnectionString") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property LVStyle() As Short
            Get
                Return CType(Me("LVStyle"), Short)
            End Get
            Set(ByVal value As Short)
                Me("LVStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastFile() As String
            Get
                Return CType(Me("LastFile"), String)
            End Get
            Set(ByVal value As String)
                Me("LastFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OpenLastFile() As Boolean
            Get
                Return CType(Me("OpenLastFile"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OpenLastFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile1() As String
            Get
                Return CType(Me("RecentFile1"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile2() As String
            Get
                Return CType(Me("RecentFile2"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile3() As String
            Get
                Return CType(Me("RecentFile3"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile4() As String
            Get
                Return CType(Me("RecentFile4"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile5() As String
            Get
                Return CType(Me("RecentFile5"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFile6() As String
            Get
                Return CType(Me("RecentFile6"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFile6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.homefinance.example/version.txt")> _
        Public Property UpdateCheckUrl() As String
            Get
                Return CType(Me("UpdateCheckUrl"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdateCheckUrl") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CytaLin.My.MySettings
            Get
                Return Global.CytaLin.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
