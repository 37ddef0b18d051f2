Imports E_MukellefKontrol
Namespace Global.A
Module ModGenel
    Public Deger1 As String
    Public Deger2 As String
    Public Deger3 As String
    Public Deger4 As String
    Public UygulamaYolu As String = AppDomain.CurrentDomain.BaseDirectory
    Public DosyaYolu As String = UygulamaYolu & (StringPool.GetString(36997))

    Public Ayar As E_MukellefKontrol.Ayarlar = New E_MukellefKontrol.Ayarlar
    Public MesajMetni As New Text.StringBuilder("")

    Public FormModu As Boolean = False
    ''' <summary>
    ''' It is created at declaration so OnStop can always disable it, even if OnStart never replaced
    ''' it.
    ''' </summary>
    Public YenilemeZamanlayici As New System.Timers.Timer
    Public IslemDevamEdiyor As Boolean = False
    Public UygulamaAnahtari As String = StringPool.GetString(40013) & (My.Application.Info.AssemblyName.ToString.Replace(StringPool.GetString(40026), StringPool.GetString(40029)))
    Public SabitMetin1 As String = StringPool.GetString(40032)
    Public SabitMetin2 As String = StringPool.GetString(40095)

    <STAThread()> _
    Sub Main()
        Try
            ' Set before any web service call. This limits outgoing connections to TLS 1.2 only.
            Net.ServicePointManager.Expect100Continue = True
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ' UserInteractive is false under the service control manager. So the same executable
            ' opens the window for a user and runs the service otherwise.
            If Environment.UserInteractive() Then
                FormModu = True
                Windows.Forms.Application.Run(New E_MukellefKontrol.FrmMain)
            Else
                FormModu = False
                E_MukellefKontrol.SrvEMK.Main()
            End If
        Catch hata As Exception
            E_MukellefKontrol.ClsEbFonk.HataLog(hata.Message)
        End Try
    End Sub

End Module
End Namespace
