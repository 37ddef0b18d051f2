Imports System.Linq

''' <summary>
''' The program's jobs, each run through its own forms, service and refresh as the program joins them.
''' The settings file cannot be read or written here (its names are hidden strings), so each job
''' shows the path it takes then; errors go to the log, as they do outside the window.
''' </summary>
Public Class IslerTests

    <Fact>
    Public Sub AnaPencere_UcSekmesiyle_Acilir()
        Using f As New FrmMain
            f.Show()
            Assert.Equal({"Ana Sayfa", "Sistem ve Servis Ayarları", "Hariç Bırakılacaklar"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(s) s.Text).ToArray)
            Assert.Equal(6D, f.NduSaat.Value)
            Assert.Contains("Oluşturma : ", f.Text)
            ' No service manager answers here, so no service is found and the button offers to install it.
            Assert.Equal("Güncelleniyor...", f.LbDurum.Text)
            Assert.Equal("Servisi Kur ve Çalıştır", f.btSrvIslem.Text)
            ' An hour stepped with the keys is saved as a click saves it: the settings file cannot be
            ' written here, so the save shows by its failure.
            Assert.ThrowsAny(Of Exception)(Sub() f.NduSaat.UpButton())
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_Yazilamayinca_HatayiBildirir()
        Using f As New FrmMain
            f.Show()
            f.TabControl1.SelectedIndex = 1
            f.TxtSif.Text = "ab"
            Assert.Contains("Zaman: ", YeniLog(Sub() f.BtKaydet.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub ServisDugmesi_LisansYokken_Reddeder()
        Using f As New FrmMain
            f.Show()
            f.TxtLsKey.Text = ""
            Dim log As String = YeniLog(Sub() f.btSrvIslem.PerformClick())
            Assert.Contains("Cari adı Ayarlar Dosyasında Olmalı", log)
            Assert.True(f.btSrvIslem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ServisDugmesi_DenemeAnahtariylaDosyaYokken_Kilitler()
        Using f As New FrmMain
            f.Show()
            f.TxtLsKey.Text = "ANA_LISANS_ANAHTARI"
            File.Delete(DosyaYolu)
            ' The lock message is modal; its own message loop runs this timer, which closes it.
            Dim kapat As New Timer With {.Interval = 300}
            AddHandler kapat.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(k) k IsNot f).ToList.ForEach(Sub(k) k.Close())
            kapat.Start()
            f.btSrvIslem.PerformClick()
            kapat.Dispose()
            Assert.True(Kilitli)
            Kilitli = False
        End Using
    End Sub

    <Fact>
    Public Sub SimdiYenile_AnahtarYokVeyaUyusmazsa_Baslamaz()
        Using f As New FrmMain
            f.Show()
            For Each anahtar As String In {"", "BASKA"}
                f.TxtLsKey.Text = anahtar
                f.BtMukellefIndir.PerformClick()
                Assert.Null(GetType(FrmMain).GetField("IsThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Guncelleme_IndirmeBasarisizOlunca_EskiProgramDosyalariGeriGelir()
        ' The four program files are named by hidden strings, here their ids.
        Dim exeler() As String = {"36808", "36865", "36908", "36951"}
        For Each exe As String In exeler
            File.WriteAllText(UygulamaYolu & exe, "eski " & exe)
        Next
        Using f As New FrmMain
            f.Show()
            ' No update server answers here, so the first download fails.
            Assert.Contains("Zaman: ", YeniLog(Sub() Cagir(f, "ProgramGuncelleIsThread")))
        End Using
        For Each exe As String In exeler
            Assert.Equal("eski " & exe, File.ReadAllText(UygulamaYolu & exe))
            File.Delete(UygulamaYolu & exe)
        Next
    End Sub

    <Fact>
    Public Sub Servis_SaatYokkenNedeniniYazar_DuruncaZamanlayiciKapanir()
        Dim servis As New SrvEMK
        Assert.Contains("Interval", YeniLog(Sub() Cagir(servis, "OnStart", New Object() {New String() {}})))
        YenilemeZamanlayici.Enabled = True
        Cagir(servis, "OnStop")
        Assert.False(YenilemeZamanlayici.Enabled)
    End Sub

    <Fact>
    Public Sub Yenileme_AdimBasarisizOlunca_GunlugeYazar()
        Assert.Contains("Bir Hata Meydana Geldi.", YeniLog(Sub() ClsEbFonk.E_MukullefYenile()))
    End Sub

    <Fact>
    Public Sub CariListesi_BosHucreliSatirda_GuncellemePenceresiAcilir()
        CariData = New dsEB.dtHCariDataTable
        ' DURUM, the first value the dialog takes, is empty in the database.
        CariData.Rows.Add("1", "K1", "ÜNVAN", "SAHIS", "1234567890", "", "", "", "TR", "Türkiye", DBNull.Value)
        Dim unvan As String = Nothing
        ' The list reloads after the dialog and finds no server here; a short timeout keeps that quick.
        SqlBaglantiEki = ";connection timeout=1"
        Using f As New FrmHC
            f.Show()
            Dim kapat As New Timer With {.Interval = 300}
            AddHandler kapat.Tick, Sub()
                                       For Each d As FrmChGuncelle In Application.OpenForms.OfType(Of FrmChGuncelle).ToList
                                           unvan = d.txtChUnvan.Text
                                           d.Close()
                                       Next
                                   End Sub
            kapat.Start()
            f.mnuCariGuncelle.PerformClick()
            kapat.Dispose()
        End Using
        SqlBaglantiEki = ""
        Assert.Equal("ÜNVAN", unvan)
    End Sub

    <Fact>
    Public Sub CariGuncelle_SunucuYokken_HataKullaniciyaUlasir_PencereAcikKalir()
        Using f As New FrmChGuncelle
            f.Show()
            Assert.Contains("Zaman: ", YeniLog(Sub() f.btGuncelle.PerformClick()))
            Assert.True(f.Visible)
        End Using
    End Sub
End Class
