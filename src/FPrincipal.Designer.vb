<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPrincipal
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSMI_LectureFichierExportVelmetra = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_SauvegardeFichierRetour = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_EnvoieMail = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_RelectureFichier = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV_ListingSecteurAffichage = New System.Windows.Forms.DataGridView()
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_ListingLieuLivraison = New System.Windows.Forms.DataGridView()
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Volet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Bois1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_Por = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMS_DGV_Listing_ResteAQuai = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Ajouter = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Impression = New System.Windows.Forms.Button()
        Me.TC_Affichage_UC = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btn_NouveauCamion = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_Por = New System.Windows.Forms.Label()
        Me.btn_ImpressionZone = New System.Windows.Forms.Button()
        Me.lbl_Bois1 = New System.Windows.Forms.Label()
        Me.lbl_Dormant_Alu = New System.Windows.Forms.Label()
        Me.lbl_Palette_Alu = New System.Windows.Forms.Label()
        Me.lbl_VoletRecap = New System.Windows.Forms.Label()
        Me.lbl_Volet = New System.Windows.Forms.Label()
        Me.lbl_Dormant_Pvc = New System.Windows.Forms.Label()
        Me.lbl_Palette_Pvc = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DGV_ListingSecteurAffichage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_ListingLieuLivraison, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_DGV_Listing_ResteAQuai.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TC_Affichage_UC.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1166, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_LectureFichierExportVelmetra, Me.TSMI_SauvegardeFichierRetour, Me.TSMI_EnvoieMail, Me.TSMI_RelectureFichier})
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripDropDownButton1.Text = "Fichier"
        '
        'TSMI_LectureFichierExportVelmetra
        '
        Me.TSMI_LectureFichierExportVelmetra.Name = "TSMI_LectureFichierExportVelmetra"
        Me.TSMI_LectureFichierExportVelmetra.Size = New System.Drawing.Size(255, 22)
        Me.TSMI_LectureFichierExportVelmetra.Text = "Lecture Fichier ExportJalrevikS2024-"
        '
        'TSMI_SauvegardeFichierRetour
        '
        Me.TSMI_SauvegardeFichierRetour.Name = "TSMI_SauvegardeFichierRetour"
        Me.TSMI_SauvegardeFichierRetour.Size = New System.Drawing.Size(255, 22)
        Me.TSMI_SauvegardeFichierRetour.Text = "Sauvegarde Fichier Retour"
        '
        'TSMI_EnvoieMail
        '
        Me.TSMI_EnvoieMail.Name = "TSMI_EnvoieMail"
        Me.TSMI_EnvoieMail.Size = New System.Drawing.Size(255, 22)
        Me.TSMI_EnvoieMail.Text = "Envoie Mail"
        '
        'TSMI_RelectureFichier
        '
        Me.TSMI_RelectureFichier.Name = "TSMI_RelectureFichier"
        Me.TSMI_RelectureFichier.Size = New System.Drawing.Size(255, 22)
        Me.TSMI_RelectureFichier.Text = "Lecture Fichier ExportVelmetra-"
        '
        'DGV_ListingSecteurAffichage
        '
        Me.DGV_ListingSecteurAffichage.AllowUserToAddRows = False
        Me.DGV_ListingSecteurAffichage.AllowUserToDeleteRows = False
        Me.DGV_ListingSecteurAffichage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_ListingSecteurAffichage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_ListingSecteurAffichage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement, Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv})
        Me.DGV_ListingSecteurAffichage.Location = New System.Drawing.Point(0, 28)
        Me.DGV_ListingSecteurAffichage.Name = "DGV_ListingSecteurAffichage"
        Me.DGV_ListingSecteurAffichage.ReadOnly = True
        Me.DGV_ListingSecteurAffichage.Size = New System.Drawing.Size(166, 736)
        Me.DGV_ListingSecteurAffichage.TabIndex = 1
        '
        'DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement
        '
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.DataPropertyName = "ZoneRegroupement"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.HeaderText = "ZoneRegroupement"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.Name = "DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.ReadOnly = True
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement.Width = 127
        '
        'DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv
        '
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.DataPropertyName = "ZoneLiv"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.HeaderText = "ZoneLiv"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Name = "DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv"
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.ReadOnly = True
        Me.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Width = 71
        '
        'DGV_ListingLieuLivraison
        '
        Me.DGV_ListingLieuLivraison.AllowUserToAddRows = False
        Me.DGV_ListingLieuLivraison.AllowUserToDeleteRows = False
        Me.DGV_ListingLieuLivraison.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_ListingLieuLivraison.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv, Me.DGVTBC_DGV_ListingLieuLivraison_NomClient, Me.DGVTBC_DGV_ListingLieuLivraison_Adresse, Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse, Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion, Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison, Me.DGVTBC_DGV_ListingLieuLivraison_Info, Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison, Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo, Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc, Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo, Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu, Me.DGVTBC_DGV_ListingLieuLivraison_Volet, Me.DGVTBC_DGV_ListingLieuLivraison_Bois1, Me.DGVTBC_DGV_ListingLieuLivraison_Por, Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant})
        Me.DGV_ListingLieuLivraison.ContextMenuStrip = Me.CMS_DGV_Listing_ResteAQuai
        Me.DGV_ListingLieuLivraison.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_ListingLieuLivraison.Location = New System.Drawing.Point(3, 83)
        Me.DGV_ListingLieuLivraison.Name = "DGV_ListingLieuLivraison"
        Me.DGV_ListingLieuLivraison.ReadOnly = True
        Me.DGV_ListingLieuLivraison.Size = New System.Drawing.Size(988, 256)
        Me.DGV_ListingLieuLivraison.TabIndex = 2
        '
        'DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.DataPropertyName = "ZoneRegroupement"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.DefaultCellStyle = DataGridViewCellStyle38
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.HeaderText = "Zone"
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.Name = "DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv"
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.Width = 57
        '
        'DGVTBC_DGV_ListingLieuLivraison_NomClient
        '
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.DataPropertyName = "NomClient"
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.HeaderText = "NomClient"
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.Name = "DGVTBC_DGV_ListingLieuLivraison_NomClient"
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_NomClient.Width = 80
        '
        'DGVTBC_DGV_ListingLieuLivraison_Adresse
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.DataPropertyName = "Adresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.HeaderText = "Adresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.Name = "DGVTBC_DGV_ListingLieuLivraison_Adresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_Adresse.Width = 70
        '
        'DGVTBC_DGV_ListingLieuLivraison_TypeAdresse
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.DataPropertyName = "TypeAdresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.HeaderText = "TypeAdresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.Name = "DGVTBC_DGV_ListingLieuLivraison_TypeAdresse"
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_TypeAdresse.Width = 94
        '
        'DGVTBC_DGV_ListingLieuLivraison_IndiceCamion
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.DataPropertyName = "IndiceCamion"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.HeaderText = "IndiceCamion"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.Name = "DGVTBC_DGV_ListingLieuLivraison_IndiceCamion"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceCamion.Visible = False
        '
        'DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.DataPropertyName = "IndiceLivraison"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.HeaderText = "IndiceLivraison"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.Name = "DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison"
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.Visible = False
        '
        'DGVTBC_DGV_ListingLieuLivraison_Info
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.DataPropertyName = "Info"
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.HeaderText = "Info"
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.Name = "DGVTBC_DGV_ListingLieuLivraison_Info"
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_Info.Width = 50
        '
        'DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison.HeaderText = "SemaineLivraison"
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison.Name = "DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison"
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison.Visible = False
        '
        'DGVTBC_DGV_ListingLieuLivraison_PvcInfo
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.HeaderText = "PVC"
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.Name = "DGVTBC_DGV_ListingLieuLivraison_PvcInfo"
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_PvcInfo.Width = 53
        '
        'DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.HeaderText = "RecapPvc"
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.Name = "DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc"
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.Width = 83
        '
        'DGVTBC_DGV_ListingLieuLivraison_AluInfo
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.HeaderText = "ALU"
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.Name = "DGVTBC_DGV_ListingLieuLivraison_AluInfo"
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_AluInfo.Width = 53
        '
        'DGVTBC_DGV_ListingLieuLivraison_RecapAlu
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.HeaderText = "RecapAlu"
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.Name = "DGVTBC_DGV_ListingLieuLivraison_RecapAlu"
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_RecapAlu.Width = 79
        '
        'DGVTBC_DGV_ListingLieuLivraison_Volet
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Volet.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_Volet.HeaderText = "Vol"
        Me.DGVTBC_DGV_ListingLieuLivraison_Volet.Name = "DGVTBC_DGV_ListingLieuLivraison_Volet"
        Me.DGVTBC_DGV_ListingLieuLivraison_Volet.ReadOnly = True
        '
        'DGVTBC_DGV_ListingLieuLivraison_Bois1
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Bois1.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_Bois1.HeaderText = "Bois"
        Me.DGVTBC_DGV_ListingLieuLivraison_Bois1.Name = "DGVTBC_DGV_ListingLieuLivraison_Bois1"
        Me.DGVTBC_DGV_ListingLieuLivraison_Bois1.ReadOnly = True
        '
        'DGVTBC_DGV_ListingLieuLivraison_Por
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_Por.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_Por.HeaderText = "Por"
        Me.DGVTBC_DGV_ListingLieuLivraison_Por.Name = "DGVTBC_DGV_ListingLieuLivraison_Por"
        Me.DGVTBC_DGV_ListingLieuLivraison_Por.ReadOnly = True
        '
        'DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant
        '
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.HeaderText = "Lg Dorm"
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.Name = "DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant"
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.ReadOnly = True
        Me.DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.Width = 72
        '
        'CMS_DGV_Listing_ResteAQuai
        '
        Me.CMS_DGV_Listing_ResteAQuai.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Ajouter})
        Me.CMS_DGV_Listing_ResteAQuai.Name = "CMS_DGV_Listing_ResteAQuai"
        Me.CMS_DGV_Listing_ResteAQuai.Size = New System.Drawing.Size(114, 26)
        '
        'TSMI_Ajouter
        '
        Me.TSMI_Ajouter.Name = "TSMI_Ajouter"
        Me.TSMI_Ajouter.Size = New System.Drawing.Size(113, 22)
        Me.TSMI_Ajouter.Text = "Ajouter"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DGV_ListingLieuLivraison, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(172, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(994, 736)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_Impression)
        Me.Panel1.Controls.Add(Me.TC_Affichage_UC)
        Me.Panel1.Controls.Add(Me.btn_NouveauCamion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 345)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(988, 388)
        Me.Panel1.TabIndex = 0
        '
        'btn_Impression
        '
        Me.btn_Impression.BackgroundImage = My.Resources.Resources.Impression
        Me.btn_Impression.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Impression.Location = New System.Drawing.Point(8, 78)
        Me.btn_Impression.Name = "btn_Impression"
        Me.btn_Impression.Size = New System.Drawing.Size(65, 55)
        Me.btn_Impression.TabIndex = 5
        Me.btn_Impression.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Impression.UseVisualStyleBackColor = True
        '
        'TC_Affichage_UC
        '
        Me.TC_Affichage_UC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC_Affichage_UC.Controls.Add(Me.TabPage2)
        Me.TC_Affichage_UC.Location = New System.Drawing.Point(79, 3)
        Me.TC_Affichage_UC.Name = "TC_Affichage_UC"
        Me.TC_Affichage_UC.SelectedIndex = 0
        Me.TC_Affichage_UC.Size = New System.Drawing.Size(906, 382)
        Me.TC_Affichage_UC.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(898, 356)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btn_NouveauCamion
        '
        Me.btn_NouveauCamion.BackgroundImage = My.Resources.Resources.Camion
        Me.btn_NouveauCamion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_NouveauCamion.Location = New System.Drawing.Point(8, 3)
        Me.btn_NouveauCamion.Name = "btn_NouveauCamion"
        Me.btn_NouveauCamion.Size = New System.Drawing.Size(65, 55)
        Me.btn_NouveauCamion.TabIndex = 3
        Me.btn_NouveauCamion.TabStop = False
        Me.btn_NouveauCamion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_NouveauCamion.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_Por)
        Me.Panel2.Controls.Add(Me.btn_ImpressionZone)
        Me.Panel2.Controls.Add(Me.lbl_Bois1)
        Me.Panel2.Controls.Add(Me.lbl_Dormant_Alu)
        Me.Panel2.Controls.Add(Me.lbl_Palette_Alu)
        Me.Panel2.Controls.Add(Me.lbl_VoletRecap)
        Me.Panel2.Controls.Add(Me.lbl_Volet)
        Me.Panel2.Controls.Add(Me.lbl_Dormant_Pvc)
        Me.Panel2.Controls.Add(Me.lbl_Palette_Pvc)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(988, 74)
        Me.Panel2.TabIndex = 3
        '
        'lbl_Por
        '
        Me.lbl_Por.AutoSize = True
        Me.lbl_Por.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Por.Location = New System.Drawing.Point(886, 8)
        Me.lbl_Por.Name = "lbl_Por"
        Me.lbl_Por.Size = New System.Drawing.Size(42, 24)
        Me.lbl_Por.TabIndex = 36
        Me.lbl_Por.Text = "Por"
        '
        'btn_ImpressionZone
        '
        Me.btn_ImpressionZone.BackgroundImage = My.Resources.Resources.Impression
        Me.btn_ImpressionZone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_ImpressionZone.Location = New System.Drawing.Point(8, 10)
        Me.btn_ImpressionZone.Name = "btn_ImpressionZone"
        Me.btn_ImpressionZone.Size = New System.Drawing.Size(65, 55)
        Me.btn_ImpressionZone.TabIndex = 35
        Me.btn_ImpressionZone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_ImpressionZone.UseVisualStyleBackColor = True
        '
        'lbl_Bois1
        '
        Me.lbl_Bois1.AutoSize = True
        Me.lbl_Bois1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bois1.Location = New System.Drawing.Point(705, 8)
        Me.lbl_Bois1.Name = "lbl_Bois1"
        Me.lbl_Bois1.Size = New System.Drawing.Size(50, 24)
        Me.lbl_Bois1.TabIndex = 34
        Me.lbl_Bois1.Text = "Bois"
        '
        'lbl_Dormant_Alu
        '
        Me.lbl_Dormant_Alu.AutoSize = True
        Me.lbl_Dormant_Alu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_Alu.Location = New System.Drawing.Point(272, 41)
        Me.lbl_Dormant_Alu.Name = "lbl_Dormant_Alu"
        Me.lbl_Dormant_Alu.Size = New System.Drawing.Size(88, 24)
        Me.lbl_Dormant_Alu.TabIndex = 33
        Me.lbl_Dormant_Alu.Text = "Dormant"
        '
        'lbl_Palette_Alu
        '
        Me.lbl_Palette_Alu.AutoSize = True
        Me.lbl_Palette_Alu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Palette_Alu.Location = New System.Drawing.Point(272, 8)
        Me.lbl_Palette_Alu.Name = "lbl_Palette_Alu"
        Me.lbl_Palette_Alu.Size = New System.Drawing.Size(73, 24)
        Me.lbl_Palette_Alu.TabIndex = 32
        Me.lbl_Palette_Alu.Text = "Palette"
        '
        'lbl_VoletRecap
        '
        Me.lbl_VoletRecap.AutoSize = True
        Me.lbl_VoletRecap.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoletRecap.Location = New System.Drawing.Point(523, 41)
        Me.lbl_VoletRecap.Name = "lbl_VoletRecap"
        Me.lbl_VoletRecap.Size = New System.Drawing.Size(118, 24)
        Me.lbl_VoletRecap.TabIndex = 31
        Me.lbl_VoletRecap.Text = "VoletRecap"
        '
        'lbl_Volet
        '
        Me.lbl_Volet.AutoSize = True
        Me.lbl_Volet.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Volet.Location = New System.Drawing.Point(523, 8)
        Me.lbl_Volet.Name = "lbl_Volet"
        Me.lbl_Volet.Size = New System.Drawing.Size(58, 24)
        Me.lbl_Volet.TabIndex = 30
        Me.lbl_Volet.Text = "Volet"
        '
        'lbl_Dormant_Pvc
        '
        Me.lbl_Dormant_Pvc.AutoSize = True
        Me.lbl_Dormant_Pvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dormant_Pvc.Location = New System.Drawing.Point(84, 41)
        Me.lbl_Dormant_Pvc.Name = "lbl_Dormant_Pvc"
        Me.lbl_Dormant_Pvc.Size = New System.Drawing.Size(53, 24)
        Me.lbl_Dormant_Pvc.TabIndex = 29
        Me.lbl_Dormant_Pvc.Text = "Vrac"
        '
        'lbl_Palette_Pvc
        '
        Me.lbl_Palette_Pvc.AutoSize = True
        Me.lbl_Palette_Pvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Palette_Pvc.Location = New System.Drawing.Point(84, 8)
        Me.lbl_Palette_Pvc.Name = "lbl_Palette_Pvc"
        Me.lbl_Palette_Pvc.Size = New System.Drawing.Size(73, 24)
        Me.lbl_Palette_Pvc.TabIndex = 28
        Me.lbl_Palette_Pvc.Text = "Palette"
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument2
        '
        '
        'FPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1166, 764)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.DGV_ListingSecteurAffichage)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "yyyy"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DGV_ListingSecteurAffichage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_ListingLieuLivraison, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_DGV_Listing_ResteAQuai.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TC_Affichage_UC.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents TSMI_LectureFichierExportVelmetra As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents lbl_VoletRecap As Label
    Friend WithEvents lbl_Volet As Label
    Friend WithEvents lbl_Dormant_Alu As Label
    Friend WithEvents lbl_Palette_Alu As Label
    Friend WithEvents lbl_Dormant_Pvc As Label
    Friend WithEvents lbl_Palette_Pvc As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents DGV_ListingLieuLivraison As DataGridView
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_NomClient As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Adresse As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_TypeAdresse As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_IndiceCamion As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Info As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_SemaineLivraison As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_PvcInfo As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_AluInfo As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_RecapAlu As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Volet As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Bois1 As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_Por As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant As DataGridViewTextBoxColumn
    Friend WithEvents TC_Affichage_UC As TabControl
    Friend WithEvents lbl_Bois1 As Label
    Friend WithEvents btn_ImpressionZone As Button
    Friend WithEvents DGV_ListingSecteurAffichage As DataGridView
    Friend WithEvents DGVTBC_DGV_ListingSecteurAffichage_ZoneRegroupement As DataGridViewTextBoxColumn
    Friend WithEvents DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv As DataGridViewTextBoxColumn
    Friend WithEvents CMS_DGV_Listing_ResteAQuai As ContextMenuStrip
    Friend WithEvents TSMI_Ajouter As ToolStripMenuItem
    Friend WithEvents TSMI_SauvegardeFichierRetour As ToolStripMenuItem
    Friend WithEvents TSMI_EnvoieMail As ToolStripMenuItem
    Friend WithEvents TSMI_RelectureFichier As ToolStripMenuItem
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents btn_Impression As Button
    Friend WithEvents btn_NouveauCamion As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PrintDocument2 As Printing.PrintDocument
    Friend WithEvents lbl_Por As Label
End Class
