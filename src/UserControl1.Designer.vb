<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_NomCamion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Zone = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SupprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV_Listing = New System.Windows.Forms.DataGridView()
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_NomClient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_Adresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_TypeAdresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_IndiceCamion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_IndiceLivraison = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_SemaineLivraison = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_PVC1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_RecapPvc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_ALU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_RecapAlu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_Volet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_Bois1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_Por = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Listing_LgMaxDormant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_RechercheZone = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_DateChargement = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_DepartCamion = New System.Windows.Forms.TextBox()
        Me.btn_NomCamion = New System.Windows.Forms.Button()
        Me.lbl_NomCamionFinal = New System.Windows.Forms.Label()
        Me.pnl_AffichageCarte = New System.Windows.Forms.Panel()
        Me.lbl_Palette_Pvc1 = New System.Windows.Forms.Label()
        Me.lbl_Dormant_Pvc = New System.Windows.Forms.Label()
        Me.lbl_Volet = New System.Windows.Forms.Label()
        Me.lbl_VoletRecap = New System.Windows.Forms.Label()
        Me.lbl_Dormant_Alu = New System.Windows.Forms.Label()
        Me.lbl_Palette_Alu = New System.Windows.Forms.Label()
        Me.lbl_Dormant_Camion = New System.Windows.Forms.Label()
        Me.lbl_Palette_Camion = New System.Windows.Forms.Label()
        Me.lbl_Dormant_LgMaxDormant = New System.Windows.Forms.Label()
        Me.lbl_Bois = New System.Windows.Forms.Label()
        Me.lbl_Por = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV_Listing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_NomCamion
        '
        Me.lbl_NomCamion.AutoSize = True
        Me.lbl_NomCamion.Location = New System.Drawing.Point(2, 5)
        Me.lbl_NomCamion.Name = "lbl_NomCamion"
        Me.lbl_NomCamion.Size = New System.Drawing.Size(67, 13)
        Me.lbl_NomCamion.TabIndex = 0
        Me.lbl_NomCamion.Text = "Nom Camion"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Zone Livraison"
        '
        'lbl_Zone
        '
        Me.lbl_Zone.AutoSize = True
        Me.lbl_Zone.Location = New System.Drawing.Point(2, 62)
        Me.lbl_Zone.Name = "lbl_Zone"
        Me.lbl_Zone.Size = New System.Drawing.Size(0, 13)
        Me.lbl_Zone.TabIndex = 4
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupprimerToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(130, 26)
        '
        'SupprimerToolStripMenuItem
        '
        Me.SupprimerToolStripMenuItem.Name = "SupprimerToolStripMenuItem"
        Me.SupprimerToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.SupprimerToolStripMenuItem.Text = "Supprimer"
        '
        'DGV_Listing
        '
        Me.DGV_Listing.AllowDrop = True
        Me.DGV_Listing.AllowUserToAddRows = False
        Me.DGV_Listing.AllowUserToDeleteRows = False
        Me.DGV_Listing.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Listing.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Listing.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Listing_ZoneRegroupement_ZoneLiv, Me.DGV_Listing_NomClient, Me.DGV_Listing_Adresse, Me.DGV_Listing_TypeAdresse, Me.DGV_Listing_IndiceCamion, Me.DGV_Listing_IndiceLivraison, Me.DGV_Listing_Info, Me.DGV_Listing_SemaineLivraison, Me.DGV_Listing_PVC1, Me.DGV_Listing_RecapPvc, Me.DGV_Listing_ALU, Me.DGV_Listing_RecapAlu, Me.DGV_Listing_Volet, Me.DGV_Listing_Bois1, Me.DGV_Listing_Por, Me.DGV_Listing_LgMaxDormant})
        Me.DGV_Listing.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV_Listing.Location = New System.Drawing.Point(137, 105)
        Me.DGV_Listing.Name = "DGV_Listing"
        Me.DGV_Listing.ReadOnly = True
        Me.DGV_Listing.Size = New System.Drawing.Size(1000, 301)
        Me.DGV_Listing.TabIndex = 11
        '
        'DGV_Listing_ZoneRegroupement_ZoneLiv
        '
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.DataPropertyName = "ZoneRegroupement"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.HeaderText = "Zone"
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.Name = "DGV_Listing_ZoneRegroupement_ZoneLiv"
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.ReadOnly = True
        Me.DGV_Listing_ZoneRegroupement_ZoneLiv.Width = 57
        '
        'DGV_Listing_NomClient
        '
        Me.DGV_Listing_NomClient.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_NomClient.DataPropertyName = "NomClient"
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_NomClient.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Listing_NomClient.HeaderText = "NomClient"
        Me.DGV_Listing_NomClient.Name = "DGV_Listing_NomClient"
        Me.DGV_Listing_NomClient.ReadOnly = True
        Me.DGV_Listing_NomClient.Width = 80
        '
        'DGV_Listing_Adresse
        '
        Me.DGV_Listing_Adresse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_Adresse.DataPropertyName = "Adresse"
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_Adresse.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Listing_Adresse.HeaderText = "Adresse"
        Me.DGV_Listing_Adresse.Name = "DGV_Listing_Adresse"
        Me.DGV_Listing_Adresse.ReadOnly = True
        Me.DGV_Listing_Adresse.Width = 70
        '
        'DGV_Listing_TypeAdresse
        '
        Me.DGV_Listing_TypeAdresse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_TypeAdresse.DataPropertyName = "TypeAdresse"
        Me.DGV_Listing_TypeAdresse.HeaderText = "TypeAdresse"
        Me.DGV_Listing_TypeAdresse.Name = "DGV_Listing_TypeAdresse"
        Me.DGV_Listing_TypeAdresse.ReadOnly = True
        Me.DGV_Listing_TypeAdresse.Width = 94
        '
        'DGV_Listing_IndiceCamion
        '
        Me.DGV_Listing_IndiceCamion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_IndiceCamion.DataPropertyName = "IndiceCamion"
        Me.DGV_Listing_IndiceCamion.HeaderText = "IndiceCamion"
        Me.DGV_Listing_IndiceCamion.Name = "DGV_Listing_IndiceCamion"
        Me.DGV_Listing_IndiceCamion.ReadOnly = True
        Me.DGV_Listing_IndiceCamion.Visible = False
        '
        'DGV_Listing_IndiceLivraison
        '
        Me.DGV_Listing_IndiceLivraison.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_IndiceLivraison.DataPropertyName = "IndiceLivraison"
        Me.DGV_Listing_IndiceLivraison.HeaderText = "IndiceLivraison"
        Me.DGV_Listing_IndiceLivraison.Name = "DGV_Listing_IndiceLivraison"
        Me.DGV_Listing_IndiceLivraison.ReadOnly = True
        Me.DGV_Listing_IndiceLivraison.Visible = False
        '
        'DGV_Listing_Info
        '
        Me.DGV_Listing_Info.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_Info.DataPropertyName = "Info"
        Me.DGV_Listing_Info.HeaderText = "Info"
        Me.DGV_Listing_Info.Name = "DGV_Listing_Info"
        Me.DGV_Listing_Info.ReadOnly = True
        Me.DGV_Listing_Info.Width = 50
        '
        'DGV_Listing_SemaineLivraison
        '
        Me.DGV_Listing_SemaineLivraison.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_SemaineLivraison.HeaderText = "SemaineLivraison"
        Me.DGV_Listing_SemaineLivraison.Name = "DGV_Listing_SemaineLivraison"
        Me.DGV_Listing_SemaineLivraison.ReadOnly = True
        Me.DGV_Listing_SemaineLivraison.Visible = False
        '
        'DGV_Listing_PVC1
        '
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_PVC1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Listing_PVC1.HeaderText = "PVC"
        Me.DGV_Listing_PVC1.Name = "DGV_Listing_PVC1"
        Me.DGV_Listing_PVC1.ReadOnly = True
        '
        'DGV_Listing_RecapPvc
        '
        Me.DGV_Listing_RecapPvc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_RecapPvc.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Listing_RecapPvc.HeaderText = "RecapPvc"
        Me.DGV_Listing_RecapPvc.Name = "DGV_Listing_RecapPvc"
        Me.DGV_Listing_RecapPvc.ReadOnly = True
        Me.DGV_Listing_RecapPvc.Width = 83
        '
        'DGV_Listing_ALU
        '
        Me.DGV_Listing_ALU.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Listing_ALU.HeaderText = "ALU"
        Me.DGV_Listing_ALU.Name = "DGV_Listing_ALU"
        Me.DGV_Listing_ALU.ReadOnly = True
        '
        'DGV_Listing_RecapAlu
        '
        Me.DGV_Listing_RecapAlu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_RecapAlu.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Listing_RecapAlu.HeaderText = "RecapAlu"
        Me.DGV_Listing_RecapAlu.Name = "DGV_Listing_RecapAlu"
        Me.DGV_Listing_RecapAlu.ReadOnly = True
        Me.DGV_Listing_RecapAlu.Width = 79
        '
        'DGV_Listing_Volet
        '
        Me.DGV_Listing_Volet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Listing_Volet.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Listing_Volet.HeaderText = "Vol"
        Me.DGV_Listing_Volet.Name = "DGV_Listing_Volet"
        Me.DGV_Listing_Volet.ReadOnly = True
        Me.DGV_Listing_Volet.Width = 47
        '
        'DGV_Listing_Bois1
        '
        Me.DGV_Listing_Bois1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_Bois1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Listing_Bois1.HeaderText = "Bois"
        Me.DGV_Listing_Bois1.Name = "DGV_Listing_Bois1"
        Me.DGV_Listing_Bois1.ReadOnly = True
        Me.DGV_Listing_Bois1.Width = 52
        '
        'DGV_Listing_Por
        '
        Me.DGV_Listing_Por.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_Por.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Listing_Por.HeaderText = "Por"
        Me.DGV_Listing_Por.Name = "DGV_Listing_Por"
        Me.DGV_Listing_Por.ReadOnly = True
        Me.DGV_Listing_Por.Width = 52
        '
        'DGV_Listing_LgMaxDormant
        '
        Me.DGV_Listing_LgMaxDormant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Listing_LgMaxDormant.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Listing_LgMaxDormant.HeaderText = "LgMaxDormant"
        Me.DGV_Listing_LgMaxDormant.Name = "DGV_Listing_LgMaxDormant"
        Me.DGV_Listing_LgMaxDormant.ReadOnly = True
        Me.DGV_Listing_LgMaxDormant.Width = 104
        '
        'btn_RechercheZone
        '
        Me.btn_RechercheZone.BackgroundImage = My.Resources.Resources.Recherche
        Me.btn_RechercheZone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_RechercheZone.Location = New System.Drawing.Point(85, 49)
        Me.btn_RechercheZone.Name = "btn_RechercheZone"
        Me.btn_RechercheZone.Size = New System.Drawing.Size(44, 39)
        Me.btn_RechercheZone.TabIndex = 3
        Me.btn_RechercheZone.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txt_DateChargement)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 357)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(126, 49)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Chargement"
        '
        'txt_DateChargement
        '
        Me.txt_DateChargement.Location = New System.Drawing.Point(0, 19)
        Me.txt_DateChargement.Name = "txt_DateChargement"
        Me.txt_DateChargement.Size = New System.Drawing.Size(124, 20)
        Me.txt_DateChargement.TabIndex = 22
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txt_DepartCamion)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 302)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 49)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Depart"
        '
        'txt_DepartCamion
        '
        Me.txt_DepartCamion.Location = New System.Drawing.Point(0, 19)
        Me.txt_DepartCamion.Name = "txt_DepartCamion"
        Me.txt_DepartCamion.Size = New System.Drawing.Size(126, 20)
        Me.txt_DepartCamion.TabIndex = 22
        '
        'btn_NomCamion
        '
        Me.btn_NomCamion.BackgroundImage = My.Resources.Resources.Recherche
        Me.btn_NomCamion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_NomCamion.Location = New System.Drawing.Point(152, 3)
        Me.btn_NomCamion.Name = "btn_NomCamion"
        Me.btn_NomCamion.Size = New System.Drawing.Size(32, 28)
        Me.btn_NomCamion.TabIndex = 23
        Me.btn_NomCamion.UseVisualStyleBackColor = True
        '
        'lbl_NomCamionFinal
        '
        Me.lbl_NomCamionFinal.AutoSize = True
        Me.lbl_NomCamionFinal.Location = New System.Drawing.Point(82, 5)
        Me.lbl_NomCamionFinal.Name = "lbl_NomCamionFinal"
        Me.lbl_NomCamionFinal.Size = New System.Drawing.Size(39, 13)
        Me.lbl_NomCamionFinal.TabIndex = 24
        Me.lbl_NomCamionFinal.Text = "Label1"
        '
        'pnl_AffichageCarte
        '
        Me.pnl_AffichageCarte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_AffichageCarte.Location = New System.Drawing.Point(1045, 5)
        Me.pnl_AffichageCarte.Name = "pnl_AffichageCarte"
        Me.pnl_AffichageCarte.Size = New System.Drawing.Size(92, 43)
        Me.pnl_AffichageCarte.TabIndex = 25
        Me.pnl_AffichageCarte.Visible = False
        '
        'lbl_Palette_Pvc1
        '
        Me.lbl_Palette_Pvc1.AutoSize = True
        Me.lbl_Palette_Pvc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Palette_Pvc1.Location = New System.Drawing.Point(500, 10)
        Me.lbl_Palette_Pvc1.Name = "lbl_Palette_Pvc1"
        Me.lbl_Palette_Pvc1.Size = New System.Drawing.Size(73, 24)
        Me.lbl_Palette_Pvc1.TabIndex = 26
        Me.lbl_Palette_Pvc1.Text = "Palette"
        '
        'lbl_Dormant_Pvc
        '
        Me.lbl_Dormant_Pvc.AutoSize = True
        Me.lbl_Dormant_Pvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_Pvc.Location = New System.Drawing.Point(500, 40)
        Me.lbl_Dormant_Pvc.Name = "lbl_Dormant_Pvc"
        Me.lbl_Dormant_Pvc.Size = New System.Drawing.Size(88, 24)
        Me.lbl_Dormant_Pvc.TabIndex = 27
        Me.lbl_Dormant_Pvc.Text = "Dormant"
        '
        'lbl_Volet
        '
        Me.lbl_Volet.AutoSize = True
        Me.lbl_Volet.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Volet.Location = New System.Drawing.Point(900, 40)
        Me.lbl_Volet.Name = "lbl_Volet"
        Me.lbl_Volet.Size = New System.Drawing.Size(58, 24)
        Me.lbl_Volet.TabIndex = 31
        Me.lbl_Volet.Text = "Volet"
        '
        'lbl_VoletRecap
        '
        Me.lbl_VoletRecap.AutoSize = True
        Me.lbl_VoletRecap.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoletRecap.Location = New System.Drawing.Point(900, 10)
        Me.lbl_VoletRecap.Name = "lbl_VoletRecap"
        Me.lbl_VoletRecap.Size = New System.Drawing.Size(118, 24)
        Me.lbl_VoletRecap.TabIndex = 32
        Me.lbl_VoletRecap.Text = "VoletRecap"
        '
        'lbl_Dormant_Alu
        '
        Me.lbl_Dormant_Alu.AutoSize = True
        Me.lbl_Dormant_Alu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_Alu.Location = New System.Drawing.Point(700, 40)
        Me.lbl_Dormant_Alu.Name = "lbl_Dormant_Alu"
        Me.lbl_Dormant_Alu.Size = New System.Drawing.Size(88, 24)
        Me.lbl_Dormant_Alu.TabIndex = 34
        Me.lbl_Dormant_Alu.Text = "Dormant"
        '
        'lbl_Palette_Alu
        '
        Me.lbl_Palette_Alu.AutoSize = True
        Me.lbl_Palette_Alu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Palette_Alu.Location = New System.Drawing.Point(700, 10)
        Me.lbl_Palette_Alu.Name = "lbl_Palette_Alu"
        Me.lbl_Palette_Alu.Size = New System.Drawing.Size(73, 24)
        Me.lbl_Palette_Alu.TabIndex = 33
        Me.lbl_Palette_Alu.Text = "Palette"
        '
        'lbl_Dormant_Camion
        '
        Me.lbl_Dormant_Camion.AutoSize = True
        Me.lbl_Dormant_Camion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_Camion.Location = New System.Drawing.Point(200, 40)
        Me.lbl_Dormant_Camion.Name = "lbl_Dormant_Camion"
        Me.lbl_Dormant_Camion.Size = New System.Drawing.Size(88, 24)
        Me.lbl_Dormant_Camion.TabIndex = 36
        Me.lbl_Dormant_Camion.Text = "Dormant"
        '
        'lbl_Palette_Camion
        '
        Me.lbl_Palette_Camion.AutoSize = True
        Me.lbl_Palette_Camion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Palette_Camion.Location = New System.Drawing.Point(200, 10)
        Me.lbl_Palette_Camion.Name = "lbl_Palette_Camion"
        Me.lbl_Palette_Camion.Size = New System.Drawing.Size(73, 24)
        Me.lbl_Palette_Camion.TabIndex = 35
        Me.lbl_Palette_Camion.Text = "Palette"
        '
        'lbl_Dormant_LgMaxDormant
        '
        Me.lbl_Dormant_LgMaxDormant.AutoSize = True
        Me.lbl_Dormant_LgMaxDormant.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_LgMaxDormant.Location = New System.Drawing.Point(200, 70)
        Me.lbl_Dormant_LgMaxDormant.Name = "lbl_Dormant_LgMaxDormant"
        Me.lbl_Dormant_LgMaxDormant.Size = New System.Drawing.Size(88, 24)
        Me.lbl_Dormant_LgMaxDormant.TabIndex = 37
        Me.lbl_Dormant_LgMaxDormant.Text = "Dormant"
        '
        'lbl_Bois
        '
        Me.lbl_Bois.AutoSize = True
        Me.lbl_Bois.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bois.Location = New System.Drawing.Point(900, 70)
        Me.lbl_Bois.Name = "lbl_Bois"
        Me.lbl_Bois.Size = New System.Drawing.Size(50, 24)
        Me.lbl_Bois.TabIndex = 38
        Me.lbl_Bois.Text = "Bois"
        '
        'lbl_Por
        '
        Me.lbl_Por.AutoSize = True
        Me.lbl_Por.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Por.Location = New System.Drawing.Point(1041, 70)
        Me.lbl_Por.Name = "lbl_Por"
        Me.lbl_Por.Size = New System.Drawing.Size(42, 24)
        Me.lbl_Por.TabIndex = 39
        Me.lbl_Por.Text = "Por"
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lbl_Por)
        Me.Controls.Add(Me.lbl_Bois)
        Me.Controls.Add(Me.lbl_Dormant_LgMaxDormant)
        Me.Controls.Add(Me.lbl_Dormant_Camion)
        Me.Controls.Add(Me.lbl_Palette_Camion)
        Me.Controls.Add(Me.lbl_Dormant_Alu)
        Me.Controls.Add(Me.lbl_Palette_Alu)
        Me.Controls.Add(Me.lbl_VoletRecap)
        Me.Controls.Add(Me.lbl_Volet)
        Me.Controls.Add(Me.lbl_Dormant_Pvc)
        Me.Controls.Add(Me.lbl_Palette_Pvc1)
        Me.Controls.Add(Me.pnl_AffichageCarte)
        Me.Controls.Add(Me.lbl_NomCamionFinal)
        Me.Controls.Add(Me.btn_NomCamion)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGV_Listing)
        Me.Controls.Add(Me.lbl_Zone)
        Me.Controls.Add(Me.btn_RechercheZone)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_NomCamion)
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(1140, 409)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV_Listing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_NomCamion As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_RechercheZone As System.Windows.Forms.Button
    Friend WithEvents lbl_Zone As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SupprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_Listing As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_DateChargement As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_DepartCamion As System.Windows.Forms.TextBox
    Friend WithEvents btn_NomCamion As System.Windows.Forms.Button
    Friend WithEvents lbl_NomCamionFinal As System.Windows.Forms.Label
    Friend WithEvents pnl_AffichageCarte As System.Windows.Forms.Panel

    Friend WithEvents lbl_Palette_Pvc1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Dormant_Pvc As System.Windows.Forms.Label
    Friend WithEvents DGV_Listing_ZoneRegroupement_ZoneLiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_NomClient As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_Adresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_TypeAdresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_IndiceCamion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_IndiceLivraison As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_Info As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_SemaineLivraison As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_PVC1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_RecapPvc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_LgMaxDormant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_ALU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_RecapAlu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_Volet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_Por As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Listing_Bois1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_Volet As System.Windows.Forms.Label
    Friend WithEvents lbl_VoletRecap As System.Windows.Forms.Label
    Friend WithEvents lbl_Dormant_Alu As System.Windows.Forms.Label
    Friend WithEvents lbl_Palette_Alu As System.Windows.Forms.Label
    Friend WithEvents lbl_Dormant_Camion As System.Windows.Forms.Label
    Friend WithEvents lbl_Palette_Camion As System.Windows.Forms.Label
    Friend WithEvents lbl_Dormant_LgMaxDormant As System.Windows.Forms.Label
    Friend WithEvents lbl_Bois As System.Windows.Forms.Label
    Friend WithEvents lbl_Por As System.Windows.Forms.Label
End Class
