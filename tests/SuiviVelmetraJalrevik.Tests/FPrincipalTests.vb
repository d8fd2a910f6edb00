''' <summary>
''' Checks the main form on its own: its start-up state, how the sample export fills the listing,
''' the totals and the zone list, filtering by zone, refusals before any file is read, and the order
''' of log lines. Each test starts with Demarrer and disposes the form at the end. Choisir imitates
''' selecting a zone row and releasing the mouse.
''' </summary>
Public Class FPrincipalTests
    <Fact>
    Public Sub Demarrage_TitreSansOnglet()
        Dim f As FPrincipal = Demarrer()
        Assert.Equal("Gestion transfert velmetra Jalrevik version: Debug", f.Text)
        Assert.Equal(0, f.TC_Affichage_UC.TabCount)
        Assert.Equal(Color.LightGray, f.DGV_ListingLieuLivraison.AlternatingRowsDefaultCellStyle.BackColor)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LectureExport_ListeTotauxEtZones()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        ' Sorted on the padded postal code: 01000, 08000, 44000, 75001.
        Assert.Equal({"DUPONT", "LEROY MENUISERIE", "MARTIN BATIMENT", "BERNARD"}, Clients(f.DGV_ListingLieuLivraison))
        Assert.EndsWith("01000 BOURG EN BRESSE", CStr(f.DGV_ListingLieuLivraison.Rows(0).Cells(2).Value))
        Assert.Equal("Appeler avant livraison" & vbCrLf & "Grue sur place", listcFichier(2).Livraison_Info)
        ' PVC: 3 complete frames and 5 sashes make 11 places, 2 pallets, and 4 glazings 1 more;
        ' then 1 and 1. Alu: 9 places at eight a pallet make 2, and 8 glazings 1.
        Assert.Equal("Palette Pvc: 5", f.lbl_Palette_Pvc.Text)
        Assert.Equal("Palette Alu: 3", f.lbl_Palette_Alu.Text)
        Assert.Equal("Vrac Pvc: 2", f.lbl_Dormant_Pvc.Text)
        Assert.Equal("Vrac Alu: 1", f.lbl_Dormant_Alu.Text)
        ' 25 shutters: one pallet of 19, and 6 left make 2 loose bundles.
        Assert.Equal("Volet: 25", f.lbl_Volet.Text)
        Assert.Equal("Soit: 1 Palette et 2 Vrac", f.lbl_VoletRecap.Text)
        Assert.Equal("Chassis Bois: 1", f.lbl_Bois1.Text)
        Assert.Equal("Portail: 3", f.lbl_Por.Text)
        ' The zone list starts with the fixed entries "Tout" and "Tout Camion", followed by the
        ' file's distinct zones in order.
        Assert.Equal({"Tout", "Tout Camion", "12.3", "12.7", "30.1"}, f.DGV_ListingSecteurAffichage.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
        ' A second file adds its deliveries, and the totals count each listed row once.
        LireExport(f)
        ' Reading the same file twice keeps both copies, so 4 rows become 8 and the totals double:
        ' 5 PVC pallets become 10 and 25 shutters become 50.
        Assert.Equal(8, f.DGV_ListingLieuLivraison.RowCount)
        Assert.Equal("Palette Pvc: 10", f.lbl_Palette_Pvc.Text)
        Assert.Equal("Volet: 50", f.lbl_Volet.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FiltreZone_PuisTout()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Choisir(f, "30.1")
        Assert.Equal({"LEROY MENUISERIE", "BERNARD"}, Clients(f.DGV_ListingLieuLivraison))
        Assert.Equal("Palette Pvc: 2", f.lbl_Palette_Pvc.Text)
        Choisir(f, "Tout")
        Assert.Equal(4, f.DGV_ListingLieuLivraison.RowCount)
        Assert.Equal("Palette Pvc: 5", f.lbl_Palette_Pvc.Text)
        ' With no truck yet, "Tout Camion" lists nothing.
        Choisir(f, "Tout Camion")
        Assert.Equal(0, f.DGV_ListingLieuLivraison.RowCount)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The selection is cleared first so that the MouseUp handler sees only the chosen zone row.
    ''' </summary>
    Private Sub Choisir(f As FPrincipal, zone As String)
        f.DGV_ListingSecteurAffichage.ClearSelection()
        f.DGV_ListingSecteurAffichage.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = zone).Selected = True
        Clic(f, "DGV_ListingSecteurAffichage_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    <Fact>
    Public Sub SansFichierLu_CamionEtSauvegardeRefuses()
        Dim f As FPrincipal = Demarrer()
        ' With no export read, the truck button and the save menu each raise a message box.
        ' RepondreBouton clicks OK on each, and no tab and no file follow.
        RepondreBouton("OK")
        Clic(f, "btn_NouveauCamion_Click")
        Assert.Equal(0, f.TC_Affichage_UC.TabCount)
        RepondreBouton("OK")
        Clic(f, "TSMI_SauvegardeFichierRetour_Click")
        Assert.False(System.IO.File.Exists("/ExportVelmetra-0.xml"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Journal_DebutEtFinDansLOrdre()
        ' As after an earlier start: the first message is written before FPrincipal_Load makes the folder.
        System.IO.Directory.CreateDirectory("c:\local")
        Dim journal As String = System.IO.Path.Combine("c:\local", "SuiviVelmetraJalrevik.log")
        ' The log is appended across runs, so lines that already exist are counted and skipped
        ' later.
        Dim avant As Integer = If(System.IO.File.Exists(journal), System.IO.File.ReadAllLines(journal).Length, 0)
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        f.Dispose()
        Dim lignes As String() = System.IO.File.ReadAllLines(journal).Skip(avant).ToArray
        ' Each line is a date, a tab, then the message. The split limit of 2 keeps any later tabs
        ' inside the message.
        Dim messages As String() = lignes.Select(Function(l) Split(l, vbTab, 2)(1)).ToArray
        Dim attendus As String() = {"Démarage Programme", "Fin Démarage Programme", "Lecture_Fichier: Debut lecture fichier export", "Lecture_Fichier: Fin", "TSMI_LectureFichierExportVelmetra_Click: Fin"}
        ' Array.IndexOf gives each expected message's first position in this run. Every message
        ' must be found, and the positions must already be in ascending order.
        Dim positions = attendus.Select(Function(m) Array.IndexOf(messages, m)).ToArray
        Assert.DoesNotContain(-1, positions)
        Assert.Equal(positions.OrderBy(Function(p) p), positions)
        ' Each line's first field must parse as a date under the fr-FR culture that Demarrer set.
        Assert.All(lignes, Sub(l) Date.Parse(Split(l, vbTab)(0)))
    End Sub
End Class
