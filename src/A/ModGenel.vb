Imports E_MukellefKontrol
Namespace Global.A
Module ModGenel
    Public SqlSunucu As String
    Public SqlVeritabani As String
    Public SqlKullanici As String
    Public SqlSifre As String
    ' The SQL Server name, database, user and password above are what LoadSettings reads; below are
    ' the extra connection options, and EbFid the company id the refresh deletes by.
    Public SqlBaglantiEki As String = ""
    Public EbFid As String
    ' Ends with a separator, since file names are joined to it (under mono-service it has none).
    Public UygulamaYolu As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
    Public DosyaYolu As String = UygulamaYolu & (StringPool.GetString(36997))

    Public Ayar As E_MukellefKontrol.Ayarlar = New E_MukellefKontrol.Ayarlar
    Public MesajMetni As New Text.StringBuilder("")
    ''' <summary>
    ''' The one builder every SQL batch is written into; each batch clears it first.
    ''' </summary>
    Public SqlStr As New Text.StringBuilder("")

    ' Settings keys. Where another file reads the same setting under a literal or pool key, that key.
    Public Const Pkey As String = "LisansAnahtari"
    Public Const Psunucu As String = "DBSunucu"
    Public Const Pvt As String = "DBKullanici"
    Public Const Pp As String = "DBPass"
    Public Const PSvt As String = "DBVeriAdi"
    Public Const Pdis As String = "1036"
    Public Const PwsUser As String = "1035"
    Public Const PwsPass As String = "1037"
    Public Const PenAz As String = "1008"
    Public Const PBaslama As String = "TarihOnceki"
    Public Const Pfr As String = "AktifKullanicilar"
    Public ReadOnly Psure As String = StringPool.GetString(547)
    Public ReadOnly Psaat As String = StringPool.GetString(534)
    ''' <summary>
    ''' Set once a trial or the taxpayer list has expired; nothing sets it back.
    ''' </summary>
    Public Kilitli As Boolean = False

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
            ' Mono never reports UserInteractive; there the window opens in the first AppDomain, while
            ' mono-service runs Main in a second one.
            LoadSettings()
            If Environment.UserInteractive() OrElse (Type.GetType("Mono.Runtime") IsNot Nothing AndAlso AppDomain.CurrentDomain.IsDefaultAppDomain()) Then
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
