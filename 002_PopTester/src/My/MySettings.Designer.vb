Option Strict On
Option Explicit On


Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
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
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DirectMX() As Boolean
            Get
                Return CType(Me("DirectMX"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DirectMX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CustomDNS() As Boolean
            Get
                Return CType(Me("CustomDNS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CustomDNS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CustomDNSServer() As String
            Get
                Return CType(Me("CustomDNSServer"), String)
            End Get
            Set(ByVal value As String)
                Me("CustomDNSServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("poptester help.chm")> _
        Public Property HelpLocation() As String
            Get
                Return CType(Me("HelpLocation"), String)
            End Get
            Set(ByVal value As String)
                Me("HelpLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("poptester@localhost")> _
        Public Property FromAddress() As String
            Get
                Return CType(Me("FromAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("FromAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PopTester test message")> _
        Public Property FromSubject() As String
            Get
                Return CType(Me("FromSubject"), String)
            End Get
            Set(ByVal value As String)
                Me("FromSubject") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("This is a test message sent by PopTester on ")> _
        Public Property FromMessage() As String
            Get
                Return CType(Me("FromMessage"), String)
            End Get
            Set(ByVal value As String)
                Me("FromMessage") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Sent by PopTester, the POP3, IMAP and SMTP server tester.")> _
        Public ReadOnly Property Copywrite() As String
            Get
                Return CType(Me("Copywrite"), String)
            End Get
        End Property

        ''' <summary>
        ''' Mono saves a setting that still holds its default as an empty value, which the next start
        ''' reads in place of the default. Assigning each value to itself has it saved as it is.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
        End Sub
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.PopTester.My.MySettings
            Get
                Return Global.PopTester.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
