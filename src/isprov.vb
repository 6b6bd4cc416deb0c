''' <summary>
''' Holds one set of SMTP settings as strings: user, password, server, port and SSL flag, each
''' exposed through a plain read/write property. Each of the four fill methods overwrites all five
''' fields, so the last one called decides which account is used. mail1 and mail2 copy the first and
''' second accounts from AppConfig, while prov1 and prov2 assign fixed values written in the class.
''' </summary>
Public Class isprov


    Private _smtpuser As String
    Public Property smtpuser() As String
        Get
            Return _smtpuser
        End Get
        Set(ByVal value As String)
            _smtpuser = value
        End Set
    End Property

    Private _smtpPassword As String
    Public Property smtpPassword() As String
        Get
            Return _smtpPassword
        End Get
        Set(ByVal value As String)
            _smtpPassword = value
        End Set
    End Property

    Private _smtpUrl As String
    Public Property smtpUrl() As String
        Get
            Return _smtpUrl
        End Get
        Set(ByVal value As String)
            _smtpUrl = value
        End Set
    End Property

    ''' <summary>
    ''' The port and the SSL flag are stored as text, for example "587" and "True", so callers must
    ''' convert them before use.
    ''' </summary>
    Private _smtpPort As String
    Public Property smtpPort() As String
        Get
            Return _smtpPort
        End Get
        Set(ByVal value As String)
            _smtpPort = value
        End Set
    End Property

    Private _isSsl As String
    Public Property isSsl() As String
        Get
            Return _isSsl
        End Get
        Set(ByVal value As String)
            _isSsl = value
        End Set
    End Property


    Sub mail1()
        _smtpuser = AppConfig.p_smtpuser
        _smtpPassword = AppConfig.p_smtpPassword
        _smtpUrl = AppConfig.p_smtpUrl
        _smtpPort = AppConfig.p_smtpPort
        _isSsl = AppConfig.p_isSsl
    End Sub
    Sub mail2()
        _smtpuser = AppConfig.p_smtpuser2
        _smtpPassword = AppConfig.p_smtpPassword2
        _smtpUrl = AppConfig.p_smtpUrl2
        _smtpPort = AppConfig.p_smtpPort2
        _isSsl = AppConfig.p_isSsl2
    End Sub

    ''' <summary>
    ''' Ignores AppConfig entirely; calling it replaces any account loaded earlier by mail1 or
    ''' mail2.
    ''' </summary>
    Sub prov1()
        _smtpuser = "sender.one@mailbox.example"
        _smtpPassword = "YOUR_SMTP_PASSWORD"
        _smtpUrl = "smtp.live.com"
        _smtpPort = "587"
        _isSsl = "True"
    End Sub

    Sub prov2()
        _smtpuser = "envoi@sender.example"
        _smtpPassword = "YOUR_SMTP_PASSWORD"
        _smtpUrl = "smtp.planet-work.com"
        _smtpPort = "2025"
        _isSsl = "True"

    End Sub

End Class
