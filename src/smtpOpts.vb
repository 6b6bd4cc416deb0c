''' <summary>
''' Form for editing one of two SMTP server settings (host, port, SSL flag) kept in AppConfig: the
''' constructor picks the set, Load fills the controls from it, and Save writes them back and closes
''' the form.
''' </summary>
Public Class smtpOpts
    ''' <summary>
    ''' A value of 1 selects the AppConfig properties without a suffix, and 2 selects the ones
    ''' ending in 2; any other value loads and saves nothing.
    ''' </summary>
    Friend numSmtp As Integer
    Sub New(ByVal numS As Integer)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        numSmtp = numS

    End Sub

    Private Sub smtp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If numSmtp = 1 Then
            t_smtpUrl.Text = AppConfig.p_smtpUrl
            t_smtpPort.Text = AppConfig.p_smtpPort
            ' CBool converts the stored string, so "True" checks the box.
            isSsl.Checked = CBool(AppConfig.p_isSsl)
        End If
        If numSmtp = 2 Then
            t_smtpUrl.Text = AppConfig.p_smtpUrl2
            t_smtpPort.Text = AppConfig.p_smtpPort2
            isSsl.Checked = CBool(AppConfig.p_isSsl2)
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If numSmtp = 1 Then
            AppConfig.p_smtpUrl = t_smtpUrl.Text
            AppConfig.p_smtpPort = t_smtpPort.Text
            ' CStr stores "True" or "False", the format that CBool reads back in Load.
            AppConfig.p_isSsl = CStr(isSsl.Checked)
        End If
        If numSmtp = 2 Then
            AppConfig.p_smtpUrl2 = t_smtpUrl.Text
            AppConfig.p_smtpPort2 = t_smtpPort.Text
            AppConfig.p_isSsl2 = CStr(isSsl.Checked)
        End If
        Me.Close()
    End Sub

    Private Sub afficheAide()
        '---- affichage d'infos :
        LabelPort.Text = "-"
        ' Only an exact host match shows a suggested port; any other text leaves "-".
        If t_smtpUrl.Text = "smtp.live.com" Then
            LabelPort.Text = "587"
        End If
        If t_smtpUrl.Text = "smtp.orange.fr" Then
            LabelPort.Text = "25"
        End If
        If t_smtpUrl.Text = "smtp.planet-work.com" Then
            LabelPort.Text = "2025"
        End If
        If t_smtpUrl.Text = "smtp.gmail.com" Then
            LabelPort.Text = "587"
        End If

    End Sub

    ''' <summary>
    ''' The hint updates only when a list entry is selected, not while text is typed.
    ''' </summary>
    Private Sub t_smtpUrl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_smtpUrl.SelectedIndexChanged
        afficheAide()
    End Sub

End Class
