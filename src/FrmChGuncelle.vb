' Writes the edited current-account fields of this form back to one te_Cari row, matched by its
' account code. The save button opens a connection from the loaded settings, binds every field as
' a typed parameter and builds the UPDATE text in SqlStr. The form closes only after the update
' succeeds; on error it stays open and shows the message.
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmChGuncelle
    Private Sub btGuncelle_Click(sender As Object, e As EventArgs) Handles btGuncelle.Click
        Dim baglanti As New SqlConnection
        Dim komut As New SqlCommand
        Try
            LoadSettings()
            ShowWaitCursor()
            ' The server, database, login and password come from values read after LoadSettings
            ' runs, and the assembly name is sent as the application name.
            baglanti.ConnectionString = "Data Source=" & SqlSunucu & ";Initial Catalog=" & SqlVeritabani & ";uid='" & SqlKullanici & "';pwd='" & SqlSifre & "';Application Name='" & My.Application.Info.AssemblyName & "'"
            baglanti.Open()
            komut.Connection = baglanti
            ' Allows the update up to 3600 seconds, one hour.
            komut.CommandTimeout = 3600
            komut.Parameters.Add("@p0", SqlDbType.VarChar) ' ChKod
            komut.Parameters.Add("@p1", SqlDbType.VarChar) ' Unvan1
            komut.Parameters.Add("@p2", SqlDbType.SmallInt) ' sahıs Firması
            komut.Parameters.Add("@p3", SqlDbType.VarChar) ' vergi no
            komut.Parameters.Add("@p4", SqlDbType.VarChar) ' tc kimlik no
            komut.Parameters.Add("@p5", SqlDbType.VarChar) ' Adı
            komut.Parameters.Add("@p6", SqlDbType.VarChar) ' Soyadı
            komut.Parameters.Add("@p7", SqlDbType.VarChar) ' Ülke kodu
            komut.Parameters.Add("@p8", SqlDbType.VarChar) ' Ülkeİsmi
            komut.Parameters("@p0").Value = lbChKod.Text ' ChKod
            komut.Parameters("@p1").Value = txtChUnvan.Text.Trim ' Unvan1
            ' The checkbox is stored as a SmallInt flag, 1 when checked and 0 otherwise.
            If cbSahis.Checked Then ' sahıs Firması
                komut.Parameters("@p2").Value = 1
            Else
                komut.Parameters("@p2").Value = 0
            End If
            komut.Parameters("@p3").Value = txtVKN.Text.Trim ' vergi no
            komut.Parameters("@p4").Value = txtTCKNO.Text.Trim ' tc kimlik no
            komut.Parameters("@p5").Value = txtAdi.Text.Trim ' Adı
            komut.Parameters("@p6").Value = txtSoyadi.Text ' Soyadı
            komut.Parameters("@p7").Value = txtUlkeKodu.Text.Trim ' Ülke kodu
            komut.Parameters("@p8").Value = txtUlke.Text.Trim ' Ülkeİsmi
            SqlStr.Clear()
            SqlStr.AppendLine("Update te_Cari Set ")
            ' Frm is set only when lbFrmVt has text; otherwise its stored value stays unchanged.
            ' Each SET fragment ends with a comma, so this optional one can be inserted without
            ' breaking the list.
            If Not lbFrmVt.Text = "" Then
                komut.Parameters.Add("@p9", SqlDbType.VarChar).Value = lbFrmVt.Text
                SqlStr.AppendLine("Frm = @p9,") ' bireysel müşteri için tanımlanmış firma no
            End If
            ' VD2 is always written, even with an empty label.
            komut.Parameters.Add("@p10", SqlDbType.VarChar).Value = lbFrmNr.Text
            SqlStr.AppendLine("VD2 = @p10,") ' firma numarası
            SqlStr.AppendLine("ChKodu = @p0, Unvan1 = @p1, SahisFirma = @p2,") ' Cari Kodu, Cari Ünvanı, Sahıs Firması Mı?
            SqlStr.AppendLine("VergiNu = @p3, TcKN = @p4, SahisAdi = @p5,") ' Vergi Numarası, Tc Kimlik No, Adı
            SqlStr.AppendLine("SahisSoyadi = @p6, AdresUlkeKodu = @p7,") ' Soyadı, Ülke Kodu
            ' ChKodu is both set and matched by @p0, so the code itself never changes, and every
            ' row with that code is updated.
            SqlStr.AppendLine("Ulke = @p8 Where ChKodu = @p0") ' Ülke
            komut.CommandText = SqlStr.ToString
            komut.ExecuteNonQuery()
            komut.Dispose()
            baglanti.Dispose()
            ResetCursor()
            ' Reached only after ExecuteNonQuery succeeds.
            Close()
        Catch ex As Exception
            ' Both objects are disposed here too, so a failed open or update releases the
            ' connection.
            komut.Dispose()
            baglanti.Dispose()
            ResetCursor()
            ShowMessage(ex.Message, "Hata")
        End Try
    End Sub

    Private Sub btVazgec_Click(sender As Object, e As EventArgs) Handles btVazgec.Click
        ' Closes without writing anything.
        Close()
    End Sub


End Class
