Imports System.ServiceProcess
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class SrvEMK
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Errors are only logged, not rethrown, so the service reports as started even when no timer
    ''' was set up.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        Try
            Dim Suresi As Integer = CInt(Val(A.ModGenel.Ayar.Oku(A.ModGenel.Psure)))
            ' Düzenli zaman aralığında Mükellef Listesini yenileyecek servis
            A.ModGenel.YenilemeZamanlayici = New Timers.Timer
            ' The setting is in hours and Interval is in milliseconds, so 2 hours gives 7,200,000.
            ' An empty or non-numeric setting gives 0, which Interval rejects. Above 596 hours the
            ' Integer product overflows.
            A.ModGenel.YenilemeZamanlayici.Interval = 60 * 60 * 1000 * Suresi
            ' Elapsed fires on a thread-pool thread, and the first refresh comes only after one
            ' full interval.
            AddHandler A.ModGenel.YenilemeZamanlayici.Elapsed, AddressOf ClsEbFonk.E_MukullefYenile
            A.ModGenel.YenilemeZamanlayici.Enabled = True
            ' Dosyaya son çalışma zamanını yaz        
            A.ModGenel.Ayar.Yaz(A.ModGenel.Psaat, Now.AddHours(Suresi).ToString(A.StringPool.GetString(552)))
        Catch ex As Exception
            ClsEbFonk.HataLog(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub OnStop()
        Try
            ' The module creates this timer when it is declared, so it is never Nothing here, even
            ' if OnStart failed.
            A.ModGenel.YenilemeZamanlayici.Enabled = False
            ' Dosyaya son çalışma zamanını yaz        
            A.ModGenel.Ayar.Yaz(A.ModGenel.Psaat, "")
        Catch ex As Exception
            ClsEbFonk.HataLog(ex.Message)
        End Try
    End Sub

    'UserService overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' The main entry point for the process
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '
        '   ServicesToRun = New System.ServiceProcess.ServiceBase () {New Service1, New MySecondUserService}
        '
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New SrvEMK}

        ' Run blocks until every service in the array has stopped.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'SrvEMK
        '
        Me.ServiceName = "E-MukellefKontrol"

    End Sub

End Class
