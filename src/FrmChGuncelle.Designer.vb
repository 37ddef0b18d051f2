<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChGuncelle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btVazgec = New System.Windows.Forms.Button()
        Me.btGuncelle = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbChKod = New System.Windows.Forms.Label()
        Me.lbHata = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtChUnvan = New System.Windows.Forms.TextBox()
        Me.cbSahis = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVKN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTCKNO = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAdi = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSoyadi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUlkeKodu = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUlke = New System.Windows.Forms.TextBox()
        Me.lbFrmNr = New System.Windows.Forms.Label()
        Me.lbFrmVt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btVazgec
        '
        Me.btVazgec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btVazgec.Location = New System.Drawing.Point(276, 197)
        Me.btVazgec.Name = "btVazgec"
        Me.btVazgec.Size = New System.Drawing.Size(86, 30)
        Me.btVazgec.TabIndex = 6
        Me.btVazgec.Text = "Vazgeç"
        Me.btVazgec.UseVisualStyleBackColor = True
        '
        'btGuncelle
        '
        Me.btGuncelle.Location = New System.Drawing.Point(128, 197)
        Me.btGuncelle.Name = "btGuncelle"
        Me.btGuncelle.Size = New System.Drawing.Size(86, 30)
        Me.btGuncelle.TabIndex = 5
        Me.btGuncelle.Text = "Güncelle"
        Me.btGuncelle.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Cari Kodu:"
        '
        'lbChKod
        '
        Me.lbChKod.AutoSize = True
        Me.lbChKod.Location = New System.Drawing.Point(77, 13)
        Me.lbChKod.Name = "lbChKod"
        Me.lbChKod.Size = New System.Drawing.Size(47, 13)
        Me.lbChKod.TabIndex = 8
        Me.lbChKod.Text = "lbChKod"
        '
        'lbHata
        '
        Me.lbHata.AutoSize = True
        Me.lbHata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbHata.Location = New System.Drawing.Point(254, 13)
        Me.lbHata.Name = "lbHata"
        Me.lbHata.Size = New System.Drawing.Size(44, 13)
        Me.lbHata.TabIndex = 9
        Me.lbHata.Text = "lbHata"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Cari Unvanı:"
        '
        'txtChUnvan
        '
        Me.txtChUnvan.Location = New System.Drawing.Point(77, 40)
        Me.txtChUnvan.MaxLength = 200
        Me.txtChUnvan.Name = "txtChUnvan"
        Me.txtChUnvan.Size = New System.Drawing.Size(424, 20)
        Me.txtChUnvan.TabIndex = 11
        '
        'cbSahis
        '
        Me.cbSahis.AutoSize = True
        Me.cbSahis.Location = New System.Drawing.Point(417, 75)
        Me.cbSahis.Name = "cbSahis"
        Me.cbSahis.Size = New System.Drawing.Size(84, 17)
        Me.cbSahis.TabIndex = 12
        Me.cbSahis.Text = "Sahıs Firması"
        Me.cbSahis.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "VKN:"
        '
        'txtVKN
        '
        Me.txtVKN.Location = New System.Drawing.Point(77, 73)
        Me.txtVKN.MaxLength = 10
        Me.txtVKN.Name = "txtVKN"
        Me.txtVKN.Size = New System.Drawing.Size(90, 20)
        Me.txtVKN.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(184, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "TCKNO:"
        '
        'txtTCKNO
        '
        Me.txtTCKNO.Location = New System.Drawing.Point(237, 73)
        Me.txtTCKNO.MaxLength = 11
        Me.txtTCKNO.Name = "txtTCKNO"
        Me.txtTCKNO.Size = New System.Drawing.Size(100, 20)
        Me.txtTCKNO.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Adı:"
        '
        'txtAdi
        '
        Me.txtAdi.Location = New System.Drawing.Point(77, 109)
        Me.txtAdi.MaxLength = 30
        Me.txtAdi.Name = "txtAdi"
        Me.txtAdi.Size = New System.Drawing.Size(146, 20)
        Me.txtAdi.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(231, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Soyadı:"
        '
        'txtSoyadi
        '
        Me.txtSoyadi.Location = New System.Drawing.Point(276, 109)
        Me.txtSoyadi.MaxLength = 30
        Me.txtSoyadi.Name = "txtSoyadi"
        Me.txtSoyadi.Size = New System.Drawing.Size(146, 20)
        Me.txtSoyadi.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Ülke Kodu:"
        '
        'txtUlkeKodu
        '
        Me.txtUlkeKodu.Location = New System.Drawing.Point(77, 145)
        Me.txtUlkeKodu.MaxLength = 12
        Me.txtUlkeKodu.Name = "txtUlkeKodu"
        Me.txtUlkeKodu.Size = New System.Drawing.Size(59, 20)
        Me.txtUlkeKodu.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(158, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Ülke:"
        '
        'txtUlke
        '
        Me.txtUlke.Location = New System.Drawing.Point(196, 145)
        Me.txtUlke.MaxLength = 20
        Me.txtUlke.Name = "txtUlke"
        Me.txtUlke.Size = New System.Drawing.Size(151, 20)
        Me.txtUlke.TabIndex = 24
        '
        'lbFrmNr
        '
        Me.lbFrmNr.AutoSize = True
        Me.lbFrmNr.Location = New System.Drawing.Point(459, 164)
        Me.lbFrmNr.Name = "lbFrmNr"
        Me.lbFrmNr.Size = New System.Drawing.Size(43, 13)
        Me.lbFrmNr.TabIndex = 26
        Me.lbFrmNr.Text = "lbFrmNr"
        Me.lbFrmNr.Visible = False
        '
        'lbFrmVt
        '
        Me.lbFrmVt.AutoSize = True
        Me.lbFrmVt.Location = New System.Drawing.Point(459, 136)
        Me.lbFrmVt.Name = "lbFrmVt"
        Me.lbFrmVt.Size = New System.Drawing.Size(42, 13)
        Me.lbFrmVt.TabIndex = 25
        Me.lbFrmVt.Text = "lbFrmVt"
        Me.lbFrmVt.Visible = False
        '
        'FrmChGuncelle
        '
        Me.AcceptButton = Me.btGuncelle
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btVazgec
        Me.ClientSize = New System.Drawing.Size(512, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbFrmNr)
        Me.Controls.Add(Me.lbFrmVt)
        Me.Controls.Add(Me.txtUlke)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUlkeKodu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSoyadi)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAdi)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTCKNO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtVKN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cbSahis)
        Me.Controls.Add(Me.txtChUnvan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbHata)
        Me.Controls.Add(Me.lbChKod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btVazgec)
        Me.Controls.Add(Me.btGuncelle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChGuncelle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Hesap Bilgilerini Güncelle"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btVazgec As Button
    Friend WithEvents btGuncelle As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lbChKod As Label
    Friend WithEvents lbHata As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtChUnvan As TextBox
    Friend WithEvents cbSahis As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtVKN As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTCKNO As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtAdi As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtSoyadi As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtUlkeKodu As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtUlke As TextBox
    Friend WithEvents lbFrmNr As Label
    Friend WithEvents lbFrmVt As Label
End Class
