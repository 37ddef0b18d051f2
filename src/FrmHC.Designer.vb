<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHC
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHC))
        Me.dgvHC = New System.Windows.Forms.DataGridView()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCariGuncelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.DtHCariBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsEB = New E_MukellefKontrol.dsEB()
        Me.lbFrmVt = New System.Windows.Forms.Label()
        Me.lbFrmNr = New System.Windows.Forms.Label()
        Me.HKDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KODDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNVAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SAHISDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VKNDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TCKNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SOYADIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ULKE_KOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ULKEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DURUMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvHC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        CType(Me.DtHCariBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvHC
        '
        Me.dgvHC.AllowUserToAddRows = False
        Me.dgvHC.AllowUserToDeleteRows = False
        Me.dgvHC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvHC.AutoGenerateColumns = False
        Me.dgvHC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HKDataGridViewTextBoxColumn, Me.KODDataGridViewTextBoxColumn, Me.UNVAN, Me.SAHISDataGridViewTextBoxColumn, Me.VKNDataGridViewTextBoxColumn, Me.TCKNODataGridViewTextBoxColumn, Me.ADIDataGridViewTextBoxColumn, Me.SOYADIDataGridViewTextBoxColumn, Me.ULKE_KOD, Me.ULKEDataGridViewTextBoxColumn, Me.DURUMDataGridViewTextBoxColumn})
        Me.dgvHC.ContextMenuStrip = Me.cmsMenu
        Me.dgvHC.DataSource = Me.DtHCariBindingSource
        Me.dgvHC.Location = New System.Drawing.Point(12, 12)
        Me.dgvHC.Name = "dgvHC"
        Me.dgvHC.ReadOnly = True
        Me.dgvHC.RowHeadersWidth = 20
        Me.dgvHC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHC.Size = New System.Drawing.Size(776, 426)
        Me.dgvHC.TabIndex = 0
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCariGuncelle})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(171, 26)
        '
        'mnuCariGuncelle
        '
        Me.mnuCariGuncelle.Name = "mnuCariGuncelle"
        Me.mnuCariGuncelle.Size = New System.Drawing.Size(170, 22)
        Me.mnuCariGuncelle.Text = "Cari Kart Güncelle"
        '
        'DtHCariBindingSource
        '
        Me.DtHCariBindingSource.DataMember = "DT_HCARI"
        Me.DtHCariBindingSource.DataSource = Me.DsEB
        '
        'DsEB
        '
        Me.DsEB.DataSetName = "dsEB"
        Me.DsEB.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lbFrmVt
        '
        Me.lbFrmVt.AutoSize = True
        Me.lbFrmVt.Location = New System.Drawing.Point(496, 219)
        Me.lbFrmVt.Name = "lbFrmVt"
        Me.lbFrmVt.Size = New System.Drawing.Size(42, 13)
        Me.lbFrmVt.TabIndex = 1
        Me.lbFrmVt.Text = "lbFrmVt"
        Me.lbFrmVt.Visible = False
        '
        'lbFrmNr
        '
        Me.lbFrmNr.AutoSize = True
        Me.lbFrmNr.Location = New System.Drawing.Point(511, 270)
        Me.lbFrmNr.Name = "lbFrmNr"
        Me.lbFrmNr.Size = New System.Drawing.Size(43, 13)
        Me.lbFrmNr.TabIndex = 2
        Me.lbFrmNr.Text = "lbFrmNr"
        Me.lbFrmNr.Visible = False
        '
        'HKDataGridViewTextBoxColumn
        '
        Me.HKDataGridViewTextBoxColumn.DataPropertyName = "HK"
        Me.HKDataGridViewTextBoxColumn.HeaderText = "HK"
        Me.HKDataGridViewTextBoxColumn.Name = "HKDataGridViewTextBoxColumn"
        Me.HKDataGridViewTextBoxColumn.ReadOnly = True
        '
        'KODDataGridViewTextBoxColumn
        '
        Me.KODDataGridViewTextBoxColumn.DataPropertyName = "KOD"
        Me.KODDataGridViewTextBoxColumn.HeaderText = "Kod"
        Me.KODDataGridViewTextBoxColumn.Name = "KODDataGridViewTextBoxColumn"
        Me.KODDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UNVAN
        '
        Me.UNVAN.DataPropertyName = "UNVAN"
        Me.UNVAN.HeaderText = "Ünvan/Ad Soyad"
        Me.UNVAN.Name = "UNVAN"
        Me.UNVAN.ReadOnly = True
        '
        'SAHISDataGridViewTextBoxColumn
        '
        Me.SAHISDataGridViewTextBoxColumn.DataPropertyName = "SAHIS"
        Me.SAHISDataGridViewTextBoxColumn.HeaderText = "Şahıs"
        Me.SAHISDataGridViewTextBoxColumn.Name = "SAHISDataGridViewTextBoxColumn"
        Me.SAHISDataGridViewTextBoxColumn.ReadOnly = True
        '
        'VKNDataGridViewTextBoxColumn
        '
        Me.VKNDataGridViewTextBoxColumn.DataPropertyName = "VKN"
        Me.VKNDataGridViewTextBoxColumn.HeaderText = "VKN"
        Me.VKNDataGridViewTextBoxColumn.Name = "VKNDataGridViewTextBoxColumn"
        Me.VKNDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TCKNODataGridViewTextBoxColumn
        '
        Me.TCKNODataGridViewTextBoxColumn.DataPropertyName = "TCKNO"
        Me.TCKNODataGridViewTextBoxColumn.HeaderText = "TCKNO"
        Me.TCKNODataGridViewTextBoxColumn.Name = "TCKNODataGridViewTextBoxColumn"
        Me.TCKNODataGridViewTextBoxColumn.ReadOnly = True
        '
        'ADIDataGridViewTextBoxColumn
        '
        Me.ADIDataGridViewTextBoxColumn.DataPropertyName = "ADI"
        Me.ADIDataGridViewTextBoxColumn.HeaderText = "Adı"
        Me.ADIDataGridViewTextBoxColumn.Name = "ADIDataGridViewTextBoxColumn"
        Me.ADIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SOYADIDataGridViewTextBoxColumn
        '
        Me.SOYADIDataGridViewTextBoxColumn.DataPropertyName = "SOYADI"
        Me.SOYADIDataGridViewTextBoxColumn.HeaderText = "Soyadı"
        Me.SOYADIDataGridViewTextBoxColumn.Name = "SOYADIDataGridViewTextBoxColumn"
        Me.SOYADIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ULKE_KOD
        '
        Me.ULKE_KOD.DataPropertyName = "ULKE_KOD"
        Me.ULKE_KOD.HeaderText = "Ülke Kod"
        Me.ULKE_KOD.Name = "ULKE_KOD"
        Me.ULKE_KOD.ReadOnly = True
        '
        'ULKEDataGridViewTextBoxColumn
        '
        Me.ULKEDataGridViewTextBoxColumn.DataPropertyName = "ULKE"
        Me.ULKEDataGridViewTextBoxColumn.HeaderText = "Ülke"
        Me.ULKEDataGridViewTextBoxColumn.Name = "ULKEDataGridViewTextBoxColumn"
        Me.ULKEDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DURUMDataGridViewTextBoxColumn
        '
        Me.DURUMDataGridViewTextBoxColumn.DataPropertyName = "DURUM"
        Me.DURUMDataGridViewTextBoxColumn.HeaderText = "Durum"
        Me.DURUMDataGridViewTextBoxColumn.Name = "DURUMDataGridViewTextBoxColumn"
        Me.DURUMDataGridViewTextBoxColumn.ReadOnly = True
        '
        'FrmHC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.lbFrmNr)
        Me.Controls.Add(Me.lbFrmVt)
        Me.Controls.Add(Me.dgvHC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmHC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hesap Cari Listesi"
        CType(Me.dgvHC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.DtHCariBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvHC As DataGridView
    Friend WithEvents DtHCariBindingSource As BindingSource
    Friend WithEvents DsEB As dsEB
    Friend WithEvents ULKEKODUDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents lbFrmVt As Label
    Friend WithEvents lbFrmNr As Label
    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents mnuCariGuncelle As ToolStripMenuItem
    Friend WithEvents HKDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KODDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents UNVAN As DataGridViewTextBoxColumn
    Friend WithEvents SAHISDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VKNDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TCKNODataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ADIDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SOYADIDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ULKE_KOD As DataGridViewTextBoxColumn
    Friend WithEvents ULKEDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DURUMDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
