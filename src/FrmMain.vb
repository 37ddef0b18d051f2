Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Created but not started here. A Thread can be started only once, so running the check again
    ''' needs a new Thread instance.
    ''' </summary>
    Dim kontrolTh As New Thread(AddressOf GuncelleIsThread)
    ''' <summary>
    ''' A separate table instance, not the one held by the DsEB component.
    ''' </summary>
    Dim dtFirmaLst As New dsEB.dtFirmaLstDataTable
    Dim blGRIDdok As Boolean = True
    Dim dtHaricler As New dsEB.dtHariclerDataTable
    Dim ds As New DataSet

    ''' <summary>
    ''' Field initializers above run before this body, so they exist before any control is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The exclusions grid edits this table, which the exclusions tab's Kaydet writes.
        DgvH.DataSource = dtHaricler
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
