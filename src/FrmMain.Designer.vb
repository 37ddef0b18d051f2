Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Bu yordam Windows Form Tasarımcısı için gereklidir.
    Private components As System.ComponentModel.IContainer

    'Bu yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LbPV = New System.Windows.Forms.Label()
        Me.LbVerisyon = New System.Windows.Forms.Label()
        Me.BtGuncelle = New System.Windows.Forms.Button()
        Me.LbNxtRun = New System.Windows.Forms.Label()
        Me.LbLstRun = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NduSaat = New System.Windows.Forms.NumericUpDown()
        Me.BtServisiKaldir = New System.Windows.Forms.Button()
        Me.PbDownload = New System.Windows.Forms.PictureBox()
        Me.BtYenlie = New System.Windows.Forms.Button()
        Me.GgvFirmalar = New System.Windows.Forms.DataGridView()
        Me.SECDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACCEPTEINVDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.USEEARCHIVEDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.USEEDESPATCHDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DBNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHTRIGERDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DRAPOR = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DtFirmaLstBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsEB = New E_MukellefKontrol.dsEB()
        Me.BtMukellefIndir = New System.Windows.Forms.Button()
        Me.btSrvIslem = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LbDurum = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CbAlternatif = New System.Windows.Forms.CheckBox()
        Me.LlbDalvevikBilgisayar = New System.Windows.Forms.LinkLabel()
        Me.TxtLsKey = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtKaydet = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtWsPass = New System.Windows.Forms.TextBox()
        Me.TxtWsUser = New System.Windows.Forms.TextBox()
        Me.TxtWsUrl = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtVT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSif = New System.Windows.Forms.TextBox()
        Me.TxtKul = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSunucu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BtHKaydet = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DgvH = New System.Windows.Forms.DataGridView()
        Me.VKNTCKNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtHariclerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TmrSrvDurum = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NduSaat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GgvFirmalar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtFirmaLstBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DgvH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtHariclerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(7, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(637, 369)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.LbPV)
        Me.TabPage1.Controls.Add(Me.LbVerisyon)
        Me.TabPage1.Controls.Add(Me.BtGuncelle)
        Me.TabPage1.Controls.Add(Me.LbNxtRun)
        Me.TabPage1.Controls.Add(Me.LbLstRun)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.NduSaat)
        Me.TabPage1.Controls.Add(Me.BtServisiKaldir)
        Me.TabPage1.Controls.Add(Me.PbDownload)
        Me.TabPage1.Controls.Add(Me.BtYenlie)
        Me.TabPage1.Controls.Add(Me.GgvFirmalar)
        Me.TabPage1.Controls.Add(Me.BtMukellefIndir)
        Me.TabPage1.Controls.Add(Me.btSrvIslem)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.LbDurum)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(629, 343)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ana Sayfa"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(584, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 13)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "v."
        '
        'LbPV
        '
        Me.LbPV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbPV.AutoSize = True
        Me.LbPV.Location = New System.Drawing.Point(599, 3)
        Me.LbPV.Name = "LbPV"
        Me.LbPV.Size = New System.Drawing.Size(19, 13)
        Me.LbPV.TabIndex = 102
        Me.LbPV.Text = "###"
        '
        'LbVerisyon
        '
        Me.LbVerisyon.AutoSize = True
        Me.LbVerisyon.Location = New System.Drawing.Point(422, 21)
        Me.LbVerisyon.Name = "LbVerisyon"
        Me.LbVerisyon.Size = New System.Drawing.Size(55, 13)
        Me.LbVerisyon.TabIndex = 101
        Me.LbVerisyon.Text = "Yeni Sürüm"
        Me.LbVerisyon.Visible = False
        '
        'BtGuncelle
        '
        Me.BtGuncelle.Location = New System.Drawing.Point(423, 43)
        Me.BtGuncelle.Name = "BtGuncelle"
        Me.BtGuncelle.Size = New System.Drawing.Size(121, 23)
        Me.BtGuncelle.TabIndex = 100
        Me.BtGuncelle.Text = "Küncelleştirmeyi Başlat"
        Me.BtGuncelle.UseVisualStyleBackColor = True
        Me.BtGuncelle.Visible = False
        '
        'LbNxtRun
        '
        Me.LbNxtRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbNxtRun.AutoSize = True
        Me.LbNxtRun.Location = New System.Drawing.Point(7, 318)
        Me.LbNxtRun.Name = "LbNxtRun"
        Me.LbNxtRun.Size = New System.Drawing.Size(123, 13)
        Me.LbNxtRun.TabIndex = 99
        Me.LbNxtRun.Text = "Sonraki Sorgulama Zamanı:"
        '
        'LbLstRun
        '
        Me.LbLstRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbLstRun.AutoSize = True
        Me.LbLstRun.Location = New System.Drawing.Point(7, 299)
        Me.LbLstRun.Name = "LbLstRun"
        Me.LbLstRun.Size = New System.Drawing.Size(106, 13)
        Me.LbLstRun.TabIndex = 98
        Me.LbLstRun.Text = "Son Sorgulama Zamanı:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(214, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 13)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "Saate 1 defa kontrol et;"
        '
        'NduSaat
        '
        Me.NduSaat.Location = New System.Drawing.Point(368, 14)
        Me.NduSaat.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NduSaat.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NduSaat.Name = "NduSaat"
        Me.NduSaat.Size = New System.Drawing.Size(35, 20)
        Me.NduSaat.TabIndex = 96
        Me.NduSaat.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'BtServisiKaldir
        '
        Me.BtServisiKaldir.Enabled = False
        Me.BtServisiKaldir.Location = New System.Drawing.Point(284, 43)
        Me.BtServisiKaldir.Name = "BtServisiKaldir"
        Me.BtServisiKaldir.Size = New System.Drawing.Size(119, 23)
        Me.BtServisiKaldir.TabIndex = 95
        Me.BtServisiKaldir.Text = "Özelliği Kapat"
        Me.BtServisiKaldir.UseVisualStyleBackColor = True
        Me.BtServisiKaldir.Visible = False
        '
        'PbDownload
        '
        Me.PbDownload.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PbDownload.Image = CType(resources.GetObject("PbDownload.Image"), System.Drawing.Image)
        Me.PbDownload.Location = New System.Drawing.Point(330, 299)
        Me.PbDownload.Name = "PbDownload"
        Me.PbDownload.Size = New System.Drawing.Size(219, 21)
        Me.PbDownload.TabIndex = 94
        Me.PbDownload.TabStop = False
        Me.PbDownload.Visible = False
        '
        'BtYenlie
        '
        Me.BtYenlie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtYenlie.Image = My.Resources.Resources.tazele
        Me.BtYenlie.Location = New System.Drawing.Point(587, 85)
        Me.BtYenlie.Name = "BtYenlie"
        Me.BtYenlie.Size = New System.Drawing.Size(35, 37)
        Me.BtYenlie.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.BtYenlie, "Güncelleriniz yapar")
        Me.BtYenlie.UseVisualStyleBackColor = True
        '
        'GgvFirmalar
        '
        Me.GgvFirmalar.AllowUserToAddRows = False
        Me.GgvFirmalar.AllowUserToDeleteRows = False
        Me.GgvFirmalar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GgvFirmalar.AutoGenerateColumns = False
        Me.GgvFirmalar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GgvFirmalar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SECDataGridViewCheckBoxColumn, Me.NRDataGridViewTextBoxColumn, Me.NAMEDataGridViewTextBoxColumn, Me.ACCEPTEINVDataGridViewCheckBoxColumn, Me.USEEARCHIVEDataGridViewCheckBoxColumn, Me.USEEDESPATCHDataGridViewCheckBoxColumn, Me.DBNAMEDataGridViewTextBoxColumn, Me.CHTRIGERDataGridViewTextBoxColumn, Me.DRAPOR})
        Me.GgvFirmalar.DataSource = Me.DtFirmaLstBindingSource
        Me.GgvFirmalar.Location = New System.Drawing.Point(24, 85)
        Me.GgvFirmalar.Name = "GgvFirmalar"
        Me.GgvFirmalar.RowHeadersWidth = 20
        Me.GgvFirmalar.Size = New System.Drawing.Size(560, 203)
        Me.GgvFirmalar.TabIndex = 92
        '
        'SECDataGridViewCheckBoxColumn
        '
        Me.SECDataGridViewCheckBoxColumn.DataPropertyName = "SEC"
        Me.SECDataGridViewCheckBoxColumn.HeaderText = ""
        Me.SECDataGridViewCheckBoxColumn.Name = "SECDataGridViewCheckBoxColumn"
        Me.SECDataGridViewCheckBoxColumn.Width = 30
        '
        'NRDataGridViewTextBoxColumn
        '
        Me.NRDataGridViewTextBoxColumn.DataPropertyName = "NR"
        Me.NRDataGridViewTextBoxColumn.HeaderText = "Nr."
        Me.NRDataGridViewTextBoxColumn.Name = "NRDataGridViewTextBoxColumn"
        Me.NRDataGridViewTextBoxColumn.ReadOnly = True
        Me.NRDataGridViewTextBoxColumn.Width = 40
        '
        'NAMEDataGridViewTextBoxColumn
        '
        Me.NAMEDataGridViewTextBoxColumn.DataPropertyName = "NAME"
        Me.NAMEDataGridViewTextBoxColumn.HeaderText = "Mükellef Adı"
        Me.NAMEDataGridViewTextBoxColumn.Name = "NAMEDataGridViewTextBoxColumn"
        Me.NAMEDataGridViewTextBoxColumn.ReadOnly = True
        Me.NAMEDataGridViewTextBoxColumn.Width = 150
        '
        'ACCEPTEINVDataGridViewCheckBoxColumn
        '
        Me.ACCEPTEINVDataGridViewCheckBoxColumn.DataPropertyName = "ACCEPTEINV"
        Me.ACCEPTEINVDataGridViewCheckBoxColumn.HeaderText = "E-Fatura"
        Me.ACCEPTEINVDataGridViewCheckBoxColumn.Name = "ACCEPTEINVDataGridViewCheckBoxColumn"
        Me.ACCEPTEINVDataGridViewCheckBoxColumn.ReadOnly = True
        Me.ACCEPTEINVDataGridViewCheckBoxColumn.Width = 55
        '
        'USEEARCHIVEDataGridViewCheckBoxColumn
        '
        Me.USEEARCHIVEDataGridViewCheckBoxColumn.DataPropertyName = "USEEARCHIVE"
        Me.USEEARCHIVEDataGridViewCheckBoxColumn.HeaderText = "E-Arşiv"
        Me.USEEARCHIVEDataGridViewCheckBoxColumn.Name = "USEEARCHIVEDataGridViewCheckBoxColumn"
        Me.USEEARCHIVEDataGridViewCheckBoxColumn.ReadOnly = True
        Me.USEEARCHIVEDataGridViewCheckBoxColumn.Width = 55
        '
        'USEEDESPATCHDataGridViewCheckBoxColumn
        '
        Me.USEEDESPATCHDataGridViewCheckBoxColumn.DataPropertyName = "USEEDESPATCH"
        Me.USEEDESPATCHDataGridViewCheckBoxColumn.HeaderText = "E-İrsaliye"
        Me.USEEDESPATCHDataGridViewCheckBoxColumn.Name = "USEEDESPATCHDataGridViewCheckBoxColumn"
        Me.USEEDESPATCHDataGridViewCheckBoxColumn.ReadOnly = True
        Me.USEEDESPATCHDataGridViewCheckBoxColumn.Width = 55
        '
        'DBNAMEDataGridViewTextBoxColumn
        '
        Me.DBNAMEDataGridViewTextBoxColumn.DataPropertyName = "DBNAME"
        Me.DBNAMEDataGridViewTextBoxColumn.HeaderText = "DBNAME"
        Me.DBNAMEDataGridViewTextBoxColumn.Name = "DBNAMEDataGridViewTextBoxColumn"
        Me.DBNAMEDataGridViewTextBoxColumn.Visible = False
        '
        'CHTRIGERDataGridViewTextBoxColumn
        '
        Me.CHTRIGERDataGridViewTextBoxColumn.DataPropertyName = "CHTRIGER"
        Me.CHTRIGERDataGridViewTextBoxColumn.HeaderText = "Değişim Zamanı"
        Me.CHTRIGERDataGridViewTextBoxColumn.Name = "CHTRIGERDataGridViewTextBoxColumn"
        Me.CHTRIGERDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CHTRIGERDataGridViewTextBoxColumn.Width = 60
        '
        'DRAPOR
        '
        Me.DRAPOR.DataPropertyName = "DRAPOR"
        Me.DRAPOR.HeaderText = "Rapor Al"
        Me.DRAPOR.Name = "DRAPOR"
        Me.DRAPOR.Width = 70
        '
        'DtFirmaLstBindingSource
        '
        Me.DtFirmaLstBindingSource.DataMember = "DtFirmaLst"
        Me.DtFirmaLstBindingSource.DataSource = Me.DsEB
        '
        'DsEB
        '
        Me.DsEB.DataSetName = "dsEB"
        Me.DsEB.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BtMukellefIndir
        '
        Me.BtMukellefIndir.Location = New System.Drawing.Point(158, 43)
        Me.BtMukellefIndir.Name = "BtMukellefIndir"
        Me.BtMukellefIndir.Size = New System.Drawing.Size(119, 23)
        Me.BtMukellefIndir.TabIndex = 91
        Me.BtMukellefIndir.Text = "Mükellefleri Güncelle"
        Me.BtMukellefIndir.UseVisualStyleBackColor = True
        '
        'btSrvIslem
        '
        Me.btSrvIslem.Enabled = False
        Me.btSrvIslem.Location = New System.Drawing.Point(33, 43)
        Me.btSrvIslem.Name = "btSrvIslem"
        Me.btSrvIslem.Size = New System.Drawing.Size(119, 23)
        Me.btSrvIslem.TabIndex = 4
        Me.btSrvIslem.Text = "Özelliği Aktifleştir"
        Me.btSrvIslem.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Servis Durumu: "
        '
        'LbDurum
        '
        Me.LbDurum.AutoSize = True
        Me.LbDurum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LbDurum.Location = New System.Drawing.Point(104, 16)
        Me.LbDurum.Name = "LbDurum"
        Me.LbDurum.Size = New System.Drawing.Size(19, 13)
        Me.LbDurum.TabIndex = 2
        Me.LbDurum.Text = "###"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CbAlternatif)
        Me.TabPage2.Controls.Add(Me.LlbDalvevikBilgisayar)
        Me.TabPage2.Controls.Add(Me.TxtLsKey)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.BtKaydet)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(629, 343)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sistem ve Servis Ayarları"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CbAlternatif
        '
        Me.CbAlternatif.AutoSize = True
        Me.CbAlternatif.Location = New System.Drawing.Point(449, 221)
        Me.CbAlternatif.Name = "CbAlternatif"
        Me.CbAlternatif.Size = New System.Drawing.Size(67, 17)
        Me.CbAlternatif.TabIndex = 6
        Me.CbAlternatif.Text = "Alternatif"
        Me.CbAlternatif.UseVisualStyleBackColor = True
        '
        'LlbDalvevikBilgisayar
        '
        Me.LlbDalvevikBilgisayar.AutoSize = True
        Me.LlbDalvevikBilgisayar.Location = New System.Drawing.Point(15, 310)
        Me.LlbDalvevikBilgisayar.Name = "LlbDalvevikBilgisayar"
        Me.LlbDalvevikBilgisayar.Size = New System.Drawing.Size(163, 13)
        Me.LlbDalvevikBilgisayar.TabIndex = 5
        Me.LlbDalvevikBilgisayar.TabStop = True
        Me.LlbDalvevikBilgisayar.Text = "Destek İçin Deneme Yazılım"
        '
        'TxtLsKey
        '
        Me.TxtLsKey.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLsKey.Location = New System.Drawing.Point(116, 18)
        Me.TxtLsKey.MaxLength = 30
        Me.TxtLsKey.Name = "TxtLsKey"
        Me.TxtLsKey.Size = New System.Drawing.Size(311, 20)
        Me.TxtLsKey.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Lisans Anahtarı;"
        '
        'BtKaydet
        '
        Me.BtKaydet.Location = New System.Drawing.Point(352, 70)
        Me.BtKaydet.Name = "BtKaydet"
        Me.BtKaydet.Size = New System.Drawing.Size(75, 23)
        Me.BtKaydet.TabIndex = 2
        Me.BtKaydet.Text = "Kaydet"
        Me.BtKaydet.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TxtWsPass)
        Me.GroupBox2.Controls.Add(Me.TxtWsUser)
        Me.GroupBox2.Controls.Add(Me.TxtWsUrl)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 202)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(436, 79)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "XML Web Servis Girişi"
        '
        'TxtWsPass
        '
        Me.TxtWsPass.Location = New System.Drawing.Point(277, 45)
        Me.TxtWsPass.Name = "TxtWsPass"
        Me.TxtWsPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtWsPass.Size = New System.Drawing.Size(100, 20)
        Me.TxtWsPass.TabIndex = 13
        '
        'TxtWsUser
        '
        Me.TxtWsUser.Location = New System.Drawing.Point(104, 45)
        Me.TxtWsUser.Name = "TxtWsUser"
        Me.TxtWsUser.Size = New System.Drawing.Size(100, 20)
        Me.TxtWsUser.TabIndex = 12
        '
        'TxtWsUrl
        '
        Me.TxtWsUrl.Location = New System.Drawing.Point(104, 19)
        Me.TxtWsUrl.Name = "TxtWsUrl"
        Me.TxtWsUrl.Size = New System.Drawing.Size(326, 20)
        Me.TxtWsUrl.TabIndex = 11
        Me.TxtWsUrl.Text = "http://efatura.gib.gov.tr/earsiv-services/EFaturaEARSIV?wsdl"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(240, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Şifre"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Kullanıcı Adı"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Web Servis Url :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtVT)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtSif)
        Me.GroupBox1.Controls.Add(Me.TxtKul)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtSunucu)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL Server Giriş Bilgileri"
        '
        'TxtVT
        '
        Me.TxtVT.Location = New System.Drawing.Point(110, 96)
        Me.TxtVT.Name = "TxtVT"
        Me.TxtVT.Size = New System.Drawing.Size(178, 20)
        Me.TxtVT.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Veri Tabanı Adı"
        '
        'TxtSif
        '
        Me.TxtSif.Location = New System.Drawing.Point(110, 70)
        Me.TxtSif.Name = "TxtSif"
        Me.TxtSif.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSif.Size = New System.Drawing.Size(178, 20)
        Me.TxtSif.TabIndex = 12
        '
        'TxtKul
        '
        Me.TxtKul.Location = New System.Drawing.Point(110, 45)
        Me.TxtKul.Name = "TxtKul"
        Me.TxtKul.Size = New System.Drawing.Size(178, 20)
        Me.TxtKul.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Şifre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Kullanıcı Adı"
        '
        'TxtSunucu
        '
        Me.TxtSunucu.Location = New System.Drawing.Point(110, 19)
        Me.TxtSunucu.Name = "TxtSunucu"
        Me.TxtSunucu.Size = New System.Drawing.Size(178, 20)
        Me.TxtSunucu.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Sunucu Adı "
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtHKaydet)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.DgvH)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(629, 343)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Hariç Bırakılacaklar"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtHKaydet
        '
        Me.BtHKaydet.Location = New System.Drawing.Point(304, 53)
        Me.BtHKaydet.Name = "BtHKaydet"
        Me.BtHKaydet.Size = New System.Drawing.Size(75, 23)
        Me.BtHKaydet.TabIndex = 2
        Me.BtHKaydet.Text = "Kaydet"
        Me.BtHKaydet.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(24, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(400, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "İşleme alınmasını istemediğiniz müşteribilgilerni (Vergi-TC Numarsı) aşağıda belir" & _
    "tiniz."
        '
        'DgvH
        '
        Me.DgvH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DgvH.AutoGenerateColumns = False
        Me.DgvH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvH.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VKNTCKNODataGridViewTextBoxColumn})
        Me.DgvH.DataSource = Me.DtHariclerBindingSource
        Me.DgvH.Location = New System.Drawing.Point(27, 53)
        Me.DgvH.Name = "DgvH"
        Me.DgvH.RowHeadersWidth = 20
        Me.DgvH.Size = New System.Drawing.Size(209, 283)
        Me.DgvH.TabIndex = 0
        '
        'VKNTCKNODataGridViewTextBoxColumn
        '
        Me.VKNTCKNODataGridViewTextBoxColumn.DataPropertyName = "VKNTCKNO"
        Me.VKNTCKNODataGridViewTextBoxColumn.HeaderText = "VKNTCKNO"
        Me.VKNTCKNODataGridViewTextBoxColumn.MaxInputLength = 11
        Me.VKNTCKNODataGridViewTextBoxColumn.Name = "VKNTCKNODataGridViewTextBoxColumn"
        Me.VKNTCKNODataGridViewTextBoxColumn.Width = 150
        '
        'DtHariclerBindingSource
        '
        Me.DtHariclerBindingSource.DataMember = "DtHariciler"
        Me.DtHariclerBindingSource.DataSource = Me.DsEB
        '
        'TmrSrvDurum
        '
        Me.TmrSrvDurum.Enabled = True
        Me.TmrSrvDurum.Interval = 1000
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 388)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elektronik Mükellef Kontrol"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NduSaat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GgvFirmalar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtFirmaLstBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DgvH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtHariclerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LbPV As System.Windows.Forms.Label
    Friend WithEvents LbVerisyon As System.Windows.Forms.Label
    Friend WithEvents BtGuncelle As System.Windows.Forms.Button
    Friend WithEvents LbNxtRun As System.Windows.Forms.Label
    Friend WithEvents LbLstRun As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NduSaat As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtServisiKaldir As System.Windows.Forms.Button
    Friend WithEvents PbDownload As System.Windows.Forms.PictureBox
    Friend WithEvents BtYenlie As System.Windows.Forms.Button
    Friend WithEvents GgvFirmalar As System.Windows.Forms.DataGridView
    Friend WithEvents SECDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NRDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACCEPTEINVDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents USEEARCHIVEDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents USEEDESPATCHDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DBNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHTRIGERDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DRAPOR As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DtFirmaLstBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsEB As E_MukellefKontrol.dsEB
    Friend WithEvents BtMukellefIndir As System.Windows.Forms.Button
    Friend WithEvents btSrvIslem As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LbDurum As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CbAlternatif As System.Windows.Forms.CheckBox
    Friend WithEvents LlbDalvevikBilgisayar As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtLsKey As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtKaydet As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtWsPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtWsUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtWsUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSif As System.Windows.Forms.TextBox
    Friend WithEvents TxtKul As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSunucu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtHKaydet As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DgvH As System.Windows.Forms.DataGridView
    Friend WithEvents VKNTCKNODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DtHariclerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TmrSrvDurum As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
