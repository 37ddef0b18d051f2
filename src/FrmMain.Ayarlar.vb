' Drives the settings side of the main form. On load it puts the build date in the title, and the
' deployment version too when network deployed. It then compares a downloaded version text with
' LbPV to decide whether to show the update button, fills the text boxes from Ayar keys, and
' refreshes the service panel through WinSrvDurum. BtKaydet_Click writes the same keys back.
' FrmMain_Closing stores the firm rows flagged EN_AZ = 1 under Pfr and aborts t. WinSrvDurum sets
' KurmaYetki and the service buttons from UygulamaYolu and the installed service's status.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.ServiceProcess

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Dim t As Thread

    ''' <summary>
    ''' Set only by WinSrvDurum: False when UygulamaYolu holds a double backslash or sits on a
    ''' network drive, True once those checks pass.
    ''' </summary>
    Dim KurmaYetki As Boolean

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim verisyon As DateTime
        ' If GetLastWriteTime throws, verisyon keeps the DateTime default value, and that default
        ' is what the title shows.
        Try
            verisyon = System.IO.File.GetLastWriteTime(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Catch ex As Exception
        End Try

        If My.Application.IsNetworkDeployed Then
            ' CurrentDeployment is only available when network deployed, hence the check above. The
            ' lambda is compiled only here, so FrmMain_Load runs where ApplicationDeployment is missing.
            Me.Text = Me.Text & " - Sürüm : " & (Function() System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString())() & " Oluşturma : " + verisyon.ToString("dd/MM/yyyy")
        Else
            Me.Text = Me.Text & " Oluşturma : " & verisyon.ToString("dd/MM/yyyy")
        End If


        ' Any download or network error is swallowed, which leaves LbVerisyon and BtGuncelle in
        ' their designer state. The comparison is an exact string match, so any difference in the
        ' downloaded text, including whitespace, shows the update button.
        Try
            Dim w As New WebClient()
            Dim s As String = ""
            s = w.DownloadString("http://updates.example/ok/version.txt")
            If LbPV.Text <> s Then
#If Debug Then
                ' Only in Debug builds is the remote version also appended to the window title.
                Me.Text = Me.Text & " " & "Versiyon:" & s
#End If
                LbVerisyon.Text = "Versiyon:" & s
                LbVerisyon.Visible = True

                BtGuncelle.Visible = True
            End If
        Catch ex As Exception

        End Try




        ' Values are read by key into their boxes. The two passwords pass through DecodeChars,
        ' which pairs with the EncodeChars calls in BtKaydet_Click.
        Ayar.OkuT(Pkey, TxtLsKey)
        Ayar.OkuT(Psunucu, TxtSunucu)
        Ayar.OkuT(Pvt, TxtKul)
        TxtSif.Text = DecodeChars(Ayar.Oku(Pp))
        Ayar.OkuT(PSvt, TxtVT)

        Ayar.OkuT(Pdis, TxtWsUrl)
        ' An empty stored web service URL falls back to a fixed default, so the box is never blank
        ' after loading.
        If TxtWsUrl.Text = "" Then TxtWsUrl.Text = "http://updates.example/ok/eb.asmx"
        Ayar.OkuT(PwsUser, TxtWsUser)
        TxtWsPass.Text = DecodeChars(Ayar.Oku(PwsPass))


        ' An empty Psure value gives 6. Otherwise Val reads the leading number, so "8" gives 8 and
        ' "abc" gives 0.
        If Ayar.Oku(Psure) = "" Then
            NduSaat.Value = 6
        Else
            NduSaat.Value = Val(Ayar.Oku(Psure))
        End If

        ' Only the exact text "Evet" checks the box. Any other value leaves it in its designer
        ' state.
        If Ayar.Oku(PenAz) = "Evet" Then
            CbAlternatif.Checked = True
        End If

        ' For this one key value, the age of DosyaYolu decides Kilitli. For example, a file
        ' created 31 days ago gives 31 > 30, which shows the message and locks, while 30 days does
        ' not. If the creation time cannot be read, Kilitli is also set.
        If TxtLsKey.Text = "KVKIadesk" Then

            Try
                Dim creation = IO.File.GetCreationTime(DosyaYolu)
                If (DateDiff(DateInterval.Day, creation, Now, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) > 30) Then 'Sure Dolmus
                    Dim s As MsgBoxResult
                    s = MsgBox("Kurulum 30 gün sonra tamamlanacak ve İzdeşlik Ayarlarına Değiştirilecektir" & vbCrLf & "Bu Yapılmamışsa Yapınız", MsgBoxStyle.OkOnly)
                    Kilitli = True
                End If
            Catch ex As Exception
                Kilitli = True
            End Try
        End If
        ' Runs last, so the service panel reflects the settings just loaded.
        WinSrvDurum()

    End Sub

    Private Sub BtKaydet_Click(sender As Object, e As EventArgs) Handles BtKaydet.Click
        ' Every field FrmMain_Load reads goes back under its key; passwords through EncodeChars.
        Try
            Ayar.YazT(Pkey, TxtLsKey)
            Ayar.YazT(Psunucu, TxtSunucu)
            Ayar.YazT(Pvt, TxtKul)
            Ayar.Yaz(Pp, EncodeChars(TxtSif.Text))
            Ayar.YazT(PSvt, TxtVT)
            Ayar.YazT(Pdis, TxtWsUrl)
            Ayar.YazT(PwsUser, TxtWsUser)
            Ayar.Yaz(PwsPass, EncodeChars(TxtWsPass.Text))
            ' Reached only if every write succeeded. An exception shows its message and skips the
            ' remaining writes, so earlier keys may already be stored.
            LoadSettings()
        Catch ex As Exception
            ShowMessage(ex.Message, "Hata")
        End Try
    End Sub

    Private Sub FrmMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            ' Each selected row is added as "NR,DBNAME;". For example, NR 5 with DBNAME ABC gives
            ' "5,ABC;". No matching rows writes an empty string, and any error skips the write
            ' silently.
            Dim fL() As dsEB.dtFirmaLstRow = dtFirmaLst.Select("EN_AZ = 1")
            Dim s As String = ""
            For I As Integer = 0 To fL.Length - 1
                s = s + fL(I).NR.ToString + "," + fL(I).DBNAME.ToString + ";"
            Next
            Ayar.Yaz(Pfr, s)
        Catch ex As Exception

        End Try


        Try
            ' Exceptions from Abort are ignored so the form still closes.
            t.Abort()
        Catch ex As Exception

        End Try
    End Sub
    Sub WinSrvDurum()
        ' These defaults stay on screen when an early exit or the catch below skips the status
        ' checks; the catch, where no service is found, offers to install it.
        LbDurum.Text = "Güncelleniyor..."
        LbDurum.ForeColor = Color.DarkCyan

        btSrvIslem.Text = "Başlat"
        btSrvIslem.Enabled = True
        BtServisiKaldir.Visible = False

        ' Both labels show the stored texts as they are, even when empty.
        LbLstRun.Text = "Son Gönderim : " & Ayar.Oku(PBaslama)
        LbNxtRun.Text = "Gönderim Saati : " & Ayar.Oku(Psaat)
        Try
            ' Service start and remove stay disabled when UygulamaYolu holds a double backslash or
            ' names a network drive.
            If UygulamaYolu.Contains("\\") Then
                btSrvIslem.Enabled = False
                BtServisiKaldir.Enabled = False
                KurmaYetki = False
                Exit Sub
            ElseIf UygulamaYolu.Contains(":\") Then
                ' The first three characters, such as "D:\", match the format of DriveInfo.Name,
                ' which is what the loop compares against.
                Dim drv As String = Mid(UygulamaYolu, 1, 3)
                Dim allDrives() As DriveInfo = DriveInfo.GetDrives()
                For Each Dri In allDrives
                    If Dri.Name = drv Then
                        If (Dri.DriveType = DriveType.Network) Then
                            btSrvIslem.Enabled = False
                            BtServisiKaldir.Enabled = False
                            KurmaYetki = False
                            Exit Sub
                        End If
                    End If
                Next
                'Ag paylaşımı yoksa bak bakalım

            End If
            ' Reached for local drives and also for paths that contain neither "\\" nor ":\".
            KurmaYetki = True
            btSrvIslem.Enabled = True
            BtServisiKaldir.Enabled = True
            ' The service name comes from the installer's ServiceInstaller1, so renaming it there
            ' changes which service is queried.
            Dim i As New ProjectInstaller
            Dim sController As New ServiceController(i.ServiceInstaller1.ServiceName)
            If sController.Status = ServiceProcess.ServiceControllerStatus.Running Then
                LbDurum.Text = "Çalışıyor"
                LbDurum.ForeColor = Color.Green
                btSrvIslem.Text = "Durdur"
                btSrvIslem.Enabled = True
                BtServisiKaldir.Visible = False
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                LbDurum.Text = "Durdu"
                LbDurum.ForeColor = Color.Red
                btSrvIslem.Text = "Başlat"
                btSrvIslem.Enabled = True
                BtServisiKaldir.Visible = True
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.ContinuePending Then
                LbDurum.Text = "Bekliyor"
                LbDurum.ForeColor = Color.Blue
                btSrvIslem.Text = "Lütfen Bekleyin"
                btSrvIslem.Enabled = False
                BtServisiKaldir.Visible = False
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.Paused Then
                LbDurum.Text = "Ara Verildi"
                LbDurum.ForeColor = Color.Gray
                btSrvIslem.Text = "Başlat"
                btSrvIslem.Enabled = True
                BtServisiKaldir.Visible = True
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.PausePending Then
                LbDurum.Text = "Durduruluyor"
                LbDurum.ForeColor = Color.Gold
                btSrvIslem.Text = "Lütfen Bekleyin"
                btSrvIslem.Enabled = False
                BtServisiKaldir.Visible = False
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.StartPending Then
                LbDurum.Text = "Başlatılıyor"
                LbDurum.ForeColor = Color.Aqua
                btSrvIslem.Text = "Lütfen Bekleyin"
                btSrvIslem.Enabled = False
                BtServisiKaldir.Visible = False
            ElseIf sController.Status = ServiceProcess.ServiceControllerStatus.StopPending Then
                LbDurum.Text = "Durduruluyor"
                LbDurum.ForeColor = Color.Orange
                btSrvIslem.Text = "Lütfen Bekleyin"
                btSrvIslem.Enabled = False
                BtServisiKaldir.Visible = False
            End If
            ' Skipped when reading Status throws, since control then jumps straight to the catch.
            sController.Dispose()

        Catch ex As Exception
            'Hata Aldıysak zaten kurulu değildir.
            btSrvIslem.Text = "Servisi Kur ve Çalıştır"
        End Try

    End Sub


End Class
