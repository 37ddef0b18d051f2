Imports System.Text
Imports System.Xml

''' <summary>
''' The rules the jobs rest on: stored passwords, the packed SQL text, the log block and the list
''' file the licence-service branch reads.
''' </summary>
Public Class KurallarTests

    <Fact>
    Public Sub Sifre_UcHaneyleSaklanir_VeGeriGelir()
        ' Each character is stored as its three-digit character code, so "a" (97) and "b" (98)
        ' become "097" and "098".
        Assert.Equal("097098", EncodeChars("ab"))
        Assert.Equal("ab", DecodeChars(EncodeChars("ab")))
    End Sub

    <Fact>
    Public Sub Sikistirilan_MetinDosyayaAcilir_BozukMetinGunlugeYazilir()
        Dim hedef As String = Path.Combine(Path.GetTempPath(), "emk_sikistir")
        ' DecompressToFile adds ".sql" to the path it is given and writes the text as UTF-16,
        ' which is why the read below uses Encoding.Unicode.
        Assert.True(DecompressToFile(New StringBuilder(CompressToBase64("SELECT 1")), hedef))
        Assert.Equal("SELECT 1", File.ReadAllText(hedef & ".sql", Encoding.Unicode))
        ' "bozuk!" holds a character outside the Base64 alphabet, so the unpacking fails; the test
        ' expects False and a log entry, not a thrown exception.
        Dim log As String = YeniLog(Sub() Assert.False(DecompressToFile(New StringBuilder("bozuk!"), hedef)))
        Assert.Contains("UnZipString Hata Kodu", log)
    End Sub

    <Fact>
    Public Sub HataLog_ZamanMesajVeAyiriciYazar()
        Dim log As String = YeniLog(Sub() ClsEbFonk.HataLog("deneme mesajı"))
        ' The pattern allows a bare LF after the header and after the message, but requires CRLF
        ' after the row of 67 asterisks.
        Assert.Matches("^Zaman: .+ -\r\n\r?\ndeneme mesajı\r?\n\*{67}\r\n", log)
    End Sub

    <Fact>
    Public Sub ListeDosyasi_dtGIBEFATaOkunur()
        Dim klasor As String = Path.GetTempPath()
        XMLYaz(New StringBuilder("<NewDataSet><dtGIBEFAT><VKN_TCKN>1234567890</VKN_TCKN><pk_alias>urn:mail:pk</pk_alias></dtGIBEFAT></NewDataSet>"), klasor)
        ' Read as ClsEbFonk.E_MukullefYenile reads it.
        Dim tablo As New dsEB.dtGIBEFATDataTable
        Dim belge As New XmlDocument With {.XmlResolver = Nothing}
        ' XMLYaz writes under this fixed name inside the folder it is given.
        belge.Load(klasor & "GIB_EFAT.xml")
        tablo.ReadXml(New XmlNodeReader(belge))
        Assert.Equal(1, tablo.Rows.Count)
        Assert.Equal("urn:mail:pk", tablo.Rows(0)("pk_alias"))
    End Sub
End Class
