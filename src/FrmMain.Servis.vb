' Drives the main form's Windows-service controls and its taxpayer-list refresh. Both the service
' button and the refresh button first pass a license gate, then act, then call MecburiGuncelleme
' to restore the cursor and reread the service state. The service is installed, started, stopped
' or removed through AssemblyInstaller and ServiceController. The list refresh runs
' ClsEbFonk.E_MukullefYenile on a separate thread, which marshals every control change back
' through Invoke.
Imports System.IO
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.Threading
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the most recent refresh worker; each refresh click replaces the reference with a new
    ''' thread.
    ''' </summary>
    Dim IsThread As Thread
    ''' <summary>
    ''' Chooses the license path in the refresh handler: when set, CheckLicense decides; otherwise
    ''' the typed key is compared with the stored one.
    ''' </summary>
    Dim DosyaKontrolu As Boolean

    Private Sub BtYenlie_Click(sender As System.Object, e As System.EventArgs) Handles BtYenlie.Click
        Yenile()
    End Sub

#Region "Windows Servisini Yönetme"

    ''' <summary>
    ''' Ends a service or list operation: the wait cursor goes and the service state is shown again.
    ''' </summary>
    Private Sub MecburiGuncelleme()
        ResetCursor()
        WinSrvDurum()
    End Sub

    ''' <summary>
    ''' Exceptions are swallowed so that a failing status query does not raise an error on every
    ''' timer interval.
    ''' </summary>
    Private Sub TmrSrvDurum_Tick(sender As System.Object, e As System.EventArgs) Handles TmrSrvDurum.Tick
        Try
            WinSrvDurum()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btSrvIslem_Click(sender As System.Object, e As System.EventArgs) Handles btSrvIslem.Click
        ShowWaitCursor(Nothing)
        ' With this literal key, the gate is the age of the file at DosyaYolu instead of
        ' CheckLicense. DateDiff counts day boundaries, so a file 31 days old gives 31 > 30 and
        ' locks, while 30 days passes. Any exception during the check also locks, and a Kilitli
        ' already True still blocks.
        If TxtLsKey.Text = "ANA_LISANS_ANAHTARI" Then
            Try
                If DateDiff(DateInterval.Day, File.GetCreationTime(DosyaYolu), Now) > 30 Then
                    MecburiGuncelleme()
                    MsgBox("Mükellef listesi 30 günden eski, program kilitlendi.")
                    Kilitli = True
                End If
            Catch ex As Exception
                Kilitli = True
            End Try
            If Kilitli = True Then
                MecburiGuncelleme()
                Exit Sub
            End If
        ElseIf Not CheckLicense() Then
            MecburiGuncelleme()
            Exit Sub
        End If

        Dim myReturnValues As IDictionary = New Hashtable()
        Dim myAssemblyInstaller As AssemblyInstaller
        ' The installer runs the installers in the assembly that holds SrvEMK. ProjectInstaller is
        ' created only to read the service name, so the controller targets the same service that
        ' gets installed.
        myAssemblyInstaller = New AssemblyInstaller(GetType(SrvEMK).Assembly, Nothing)
        Dim installer As ProjectInstaller = New ProjectInstaller()
        Dim Scntrl As ServiceController = New ServiceController(installer.ServiceInstaller1.ServiceName)
        btSrvIslem.Enabled = False
        ' The action comes from the button's current caption, so these literals are the captions
        ' WinSrvDurum sets. Any other caption falls through and only re-enables the button.
        Select Case btSrvIslem.Text
            Case "Servisi Kur ve Çalıştır"
                Try
                    myAssemblyInstaller.UseNewContext = True
                    ' Install and Commit share myReturnValues as their saved state, and Rollback
                    ' reuses it on failure. Rollback errors are ignored so that the first error
                    ' message is the one shown.
                    myAssemblyInstaller.Install(myReturnValues)
                    myAssemblyInstaller.Commit(myReturnValues)
                Catch ex As Exception
                    Try
                        myAssemblyInstaller.Rollback(myReturnValues)
                    Catch exept As Exception
                    End Try
                    ShowMessage(ex.Message, "Hata")
                End Try
            Case "Başlat"
                Try
                    Scntrl.Start()
                Catch ex As Exception
                    ShowMessage(ex.Message, "Hata")
                End Try
            Case "Durdur"
                Try
                    Scntrl.[Stop]()
                Catch ex As Exception
                    ShowMessage(ex.Message, "Hata")
                End Try
        End Select
        ' Runs after every branch, then the refresh makes the caption match the new service state.
        Scntrl.Dispose()
        btSrvIslem.Enabled = True
        MecburiGuncelleme()
    End Sub

    Private Sub BtServisiKaldir_Click(sender As System.Object, e As System.EventArgs) Handles BtServisiKaldir.Click
        ShowWaitCursor(Nothing)
        Dim myReturnValues As IDictionary = New Hashtable()
        Dim myAssemblyInstaller As AssemblyInstaller
        myAssemblyInstaller = New AssemblyInstaller(GetType(SrvEMK).Assembly, Nothing)
        Try
            BtServisiKaldir.Enabled = False
            myAssemblyInstaller.UseNewContext = True
            ' Uninstall follows the same Commit/Rollback pattern as install, with the same state
            ' dictionary.
            myAssemblyInstaller.Uninstall(myReturnValues)
            myAssemblyInstaller.Commit(myReturnValues)
        Catch ex As Exception
            Try
                myAssemblyInstaller.Rollback(myReturnValues)
            Catch exept As Exception
            End Try
            ShowMessage(ex.Message, "Hata")
        End Try
        BtServisiKaldir.Enabled = True
        MecburiGuncelleme()
    End Sub

#End Region

#Region "Mükellef Listesini Güncelleme"

    Private Sub BtMukellefIndir_Click(sender As System.Object, e As System.EventArgs) Handles BtMukellefIndir.Click
        ShowWaitCursor(Nothing)
        If TxtLsKey.Text = "ANA_LISANS_ANAHTARI" Then
            Try
                If DateDiff(DateInterval.Day, File.GetCreationTime(DosyaYolu), Now) > 30 Then
                    MecburiGuncelleme()
                    MsgBox("Mükellef listesi 30 günden eski, program kilitlendi.")
                    Kilitli = True
                End If
            Catch ex As Exception
                Kilitli = True
            End Try
            If Kilitli = True Then
                MecburiGuncelleme()
                Exit Sub
            End If
        ElseIf DosyaKontrolu Then
            If Not CheckLicense() Then
                MecburiGuncelleme()
                Exit Sub
            End If
        Else
            If TxtLsKey.Text = "" Then
                MecburiGuncelleme()
                Exit Sub
            End If
            If Not DecodeChars(Ayar.Oku("LisansAnahtari")) = TxtLsKey.Text Then
                MecburiGuncelleme()
                Exit Sub
            End If
        End If
        IsThread = New Thread(AddressOf GuncelleIsThread)
        ' The apartment state must be set before Start.
        IsThread.SetApartmentState(ApartmentState.STA)
        IsThread.Start()

        ' Runs as soon as the thread starts, so the cursor returns before the download ends; the
        ' worker thread re-enables the button itself.
        MecburiGuncelleme()
    End Sub

    Private Sub GuncelleIsThread()
        Try
            ' Controls are changed through Invoke because this runs off the UI thread.
            BtMukellefIndir.Invoke(Sub() BtMukellefIndir.Text = "Güncelleniyor...")
            PbDownload.Invoke(Sub() PbDownload.Visible = True)
            ClsEbFonk.E_MukullefYenile()
            BtMukellefIndir.Invoke(Sub() BtMukellefIndir.Text = "Mükellef Listesini Güncelle")
        Catch ex As Exception
            ' On failure the caption becomes "GİB'ten İndir" instead of the normal caption, and
            ' the error goes to HataLog.
            PbDownload.Invoke(Sub() PbDownload.Visible = False)
            ClsEbFonk.HataLog(ex.Message)
            BtMukellefIndir.Invoke(Sub() BtMukellefIndir.Text = "GİB'ten İndir")
        End Try
        ' Reached on both the success and the failure path, so the bar is always hidden and the
        ' button always re-enabled.
        PbDownload.Invoke(Sub() PbDownload.Visible = False)
        BtMukellefIndir.Invoke(Sub() BtMukellefIndir.Enabled = True)
    End Sub

#End Region

End Class
