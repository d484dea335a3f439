'------------------------------------------------------------------------------
' User settings of the program (Settings.settings), stored by My.Settings.Save(). IP_Addr_0..3
' and IP_Port point by default at a controller on this machine.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono's settings provider stores a setting that was not assigned since it was loaded as
        ' an empty value, so each one is assigned its own value before saving.
        Public Overrides Sub Save()
            For Each Setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Plc() As Integer
            Get
                Return CType(Me("Plc"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Plc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LinguaPC() As Integer
            Get
                Return CType(Me("LinguaPC"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LinguaPC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Tema() As Integer
            Get
                Return CType(Me("Tema"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tema") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Icone() As Integer
            Get
                Return CType(Me("Icone"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Icone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PortaComPC() As Integer
            Get
                Return CType(Me("PortaComPC"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PortaComPC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property BaudRate() As Integer
            Get
                Return CType(Me("BaudRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BaudRate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property AddrPLC() As String
            Get
                Return CType(Me("AddrPLC"), String)
            End Get
            Set(ByVal value As String)
                Me("AddrPLC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("100")>
        Public Property VelocitaScrittura() As String
            Get
                Return CType(Me("VelocitaScrittura"), String)
            End Get
            Set(ByVal value As String)
                Me("VelocitaScrittura") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PathFileLog() As String
            Get
                Return CType(Me("PathFileLog"), String)
            End Get
            Set(ByVal value As String)
                Me("PathFileLog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DirSalvaVarie() As String
            Get
                Return CType(Me("DirSalvaVarie"), String)
            End Get
            Set(ByVal value As String)
                Me("DirSalvaVarie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DirApriVarie() As String
            Get
                Return CType(Me("DirApriVarie"), String)
            End Get
            Set(ByVal value As String)
                Me("DirApriVarie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Flg_Block_Simb() As Boolean
            Get
                Return CType(Me("Flg_Block_Simb"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Flg_Block_Simb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property NumDATA1024() As Boolean
            Get
                Return CType(Me("NumDATA1024"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NumDATA1024") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127")>
        Public Property IP_Addr_0() As String
            Get
                Return CType(Me("IP_Addr_0"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_Addr_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property IP_Addr_1() As String
            Get
                Return CType(Me("IP_Addr_1"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_Addr_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property IP_Addr_2() As String
            Get
                Return CType(Me("IP_Addr_2"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_Addr_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property IP_Addr_3() As String
            Get
                Return CType(Me("IP_Addr_3"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_Addr_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2101")>
        Public Property IP_Port() As String
            Get
                Return CType(Me("IP_Port"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_Port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2000")>
        Public Property StartLogAddr() As String
            Get
                Return CType(Me("StartLogAddr"), String)
            End Get
            Set(ByVal value As String)
                Me("StartLogAddr") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ValriLin.My.MySettings
            Get
                Return Global.ValriLin.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
