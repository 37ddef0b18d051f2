Imports System.Reflection

''' <summary>
''' What the tests share: the log text a job writes, and a call to a member the program keeps private.
''' </summary>
Module Yardimci
    Function YeniLog(ByVal islem As Action) As String
        Dim dosya As String = UygulamaYolu & "yenileme.log"
        Dim once As Integer = If(File.Exists(dosya), File.ReadAllText(dosya).Length, 0)
        islem()
        Return If(File.Exists(dosya), File.ReadAllText(dosya).Substring(once), "")
    End Function

    Function Cagir(ByVal nesne As Object, ByVal ad As String, ByVal ParamArray argumanlar() As Object) As Object
        Return nesne.GetType().GetMethod(ad, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(nesne, argumanlar)
    End Function
End Module
