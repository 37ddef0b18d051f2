' Keeps key/value settings in an XML file at DosyaYolu and creates that file from five pooled
' lines if it is missing. Every read, write or delete loads the whole document again. It then
' finds one element with an XPath built around the key and reads or sets a single attribute on it.
' Writers create the element, and its parent container if needed, then save the whole document
' back. Readers give an empty result when the file cannot be loaded or the key is absent.
Imports System.IO
Imports System.Xml

Public Class Ayarlar
    ''' <summary>
    ''' Runs in the constructor so the Load calls in the other methods find a file to open.
    ''' </summary>
    Sub New()
        KontrolVeOlustur()
    End Sub

    Private Sub KontrolVeOlustur()
        ' Only a missing file is created; an existing one is never overwritten here.
        If IO.File.Exists(DosyaYolu) = False Then
            Dim sw As New StreamWriter(File.Open(DosyaYolu, FileMode.Create))
            sw.WriteLine(StringPool.GetString(69))
            sw.WriteLine(StringPool.GetString(146))
            sw.WriteLine(StringPool.GetString(165))
            sw.WriteLine(StringPool.GetString(188))
            sw.WriteLine(StringPool.GetString(213))
            sw.Close()
        End If
    End Sub
    Function GetConfigFileLocation() As String
        Return DosyaYolu
    End Function
    ''' <summary>
    ''' Returns an empty string both when loading fails and when the key is absent, so a caller
    ''' cannot tell these cases apart.
    ''' </summary>
    Function Oku(key As String) As String
        'Xml dosyasında istenilen bir değeri okur.
        Dim d As New System.Xml.XmlDocument
        Dim b As System.Xml.XmlNode
        Try
            d.Load(DosyaYolu)
        Catch ex As Exception
            Return ""
        End Try
        ' The key is placed between two pooled XPath fragments exactly as given. The same lookup
        ' is repeated in every method below.
        b = d.DocumentElement.SelectSingleNode(StringPool.GetString(234) & key & StringPool.GetString(289))
        If Not b Is Nothing Then
            Return b.Attributes.GetNamedItem(StringPool.GetString(294)).Value
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Updates the attribute of an existing element or adds a new one. Unlike Oku, this Load is not
    ''' wrapped in Try, so a load error reaches the caller.
    ''' </summary>
    Sub Yaz(key As String, value As String)
        Dim doc As New System.Xml.XmlDocument
        Dim node As System.Xml.XmlElement
        Dim nodeI As System.Xml.XmlNode
        doc.Load(DosyaYolu)
        nodeI = doc.DocumentElement.SelectSingleNode(StringPool.GetString(234) & key & StringPool.GetString(289))
        If Not nodeI Is Nothing Then
            node = CType(nodeI, System.Xml.XmlElement)
            node.Attributes.GetNamedItem(StringPool.GetString(294)).Value = value
        Else
            ' A new element gets the key and the value as two attributes, so the lookup above can
            ' find it next time.
            node = doc.CreateElement(StringPool.GetString(305))
            node.SetAttribute(StringPool.GetString(312), key)
            node.SetAttribute(StringPool.GetString(294), value)
            Dim nodeRoot As System.Xml.XmlNode
            nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(319))
            If Not nodeRoot Is Nothing Then
                nodeRoot.AppendChild(node)
            Else
                ' When the container is missing, an empty one is created under another node and
                ' then looked up again before appending. Any failure is rethrown with the original
                ' error as its inner exception.
                Try
                    'Child yoksa oluştur.
                    nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(352))
                    nodeRoot.AppendChild(doc.CreateElement(StringPool.GetString(369)))
                    'İlgili node'u yaz.
                    nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(319))
                    nodeRoot.AppendChild(node)
                Catch ex As Exception
                    Throw New Exception(StringPool.GetString(384), ex)
                End Try
            End If
        End If
        ' Saving rewrites the whole file, including the unchanged settings.
        doc.Save(DosyaYolu)
    End Sub
    ''' <summary>
    ''' Same lookup as Oku, but the trimmed value goes into the text box, and the box is cleared on
    ''' any miss.
    ''' </summary>
    Sub OkuT(key As String, txtB As TextBox)
        'Xml dosyasında istenilen bir değeri okur.
        Dim d As New System.Xml.XmlDocument
        Dim b As System.Xml.XmlNode
        Try
            d.Load(DosyaYolu)
        Catch ex As Exception
            txtB.Text = ""
            Exit Sub
        End Try
        b = d.DocumentElement.SelectSingleNode(StringPool.GetString(234) & key & StringPool.GetString(289))
        If Not b Is Nothing Then
            txtB.Text = b.Attributes.GetNamedItem(StringPool.GetString(294)).Value.ToString.Trim
        Else
            txtB.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same as Yaz, except the value comes from the text box with surrounding spaces trimmed.
    ''' </summary>
    Sub YazT(key As String, txtB As TextBox)
        Dim doc As New System.Xml.XmlDocument
        Dim node As System.Xml.XmlElement
        Dim nodeI As System.Xml.XmlNode
        doc.Load(DosyaYolu)
        nodeI = doc.DocumentElement.SelectSingleNode(StringPool.GetString(234) & key & StringPool.GetString(289))
        If Not nodeI Is Nothing Then
            node = CType(nodeI, System.Xml.XmlElement)
            node.Attributes.GetNamedItem(StringPool.GetString(294)).Value = txtB.Text.Trim
        Else
            node = doc.CreateElement(StringPool.GetString(305))
            node.SetAttribute(StringPool.GetString(312), key)
            node.SetAttribute(StringPool.GetString(294), txtB.Text.Trim)
            Dim nodeRoot As System.Xml.XmlNode
            nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(319))
            If Not nodeRoot Is Nothing Then
                nodeRoot.AppendChild(node)
            Else
                Try
                    'Child yoksa oluştur.
                    nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(352))
                    nodeRoot.AppendChild(doc.CreateElement(StringPool.GetString(369)))
                    'İlgili node'u yaz.
                    nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(319))
                    nodeRoot.AppendChild(node)
                Catch ex As Exception
                    Throw New Exception(StringPool.GetString(384), ex)
                End Try
            End If
        End If
        doc.Save(DosyaYolu)
    End Sub
    ''' <summary>
    ''' Removes the matching element from the container. The file is saved even when nothing was
    ''' removed.
    ''' </summary>
    Sub [Sil](key As String)
        Dim doc As New System.Xml.XmlDocument
        Dim node As System.Xml.XmlNode
        doc.Load(DosyaYolu)
        node = doc.DocumentElement.SelectSingleNode(StringPool.GetString(234) & key & StringPool.GetString(289))
        If Not node Is Nothing Then
            Dim nodeRoot As System.Xml.XmlNode
            nodeRoot = doc.DocumentElement.SelectSingleNode(StringPool.GetString(319))
            If Not nodeRoot Is Nothing Then
                nodeRoot.RemoveChild(node)
            End If
        End If
        doc.Save(DosyaYolu)
    End Sub
End Class
