''' <summary>
''' Drives truck panels through the main form's private handlers and checks what each truck shows
''' and what stays in the main delivery listing. Each test starts a fresh form with Demarrer, which
''' also clears the shared listcFichier, and reads the sample export. Trucks are made by answering
''' the name dialog and then the zone dialog. Deliveries move between the listing and a truck by
''' double-click, by the Ajouter or Supprimer menu, or by drag-and-drop.
''' </summary>
Public Class CamionTests
    <Fact>
    Public Sub NouveauCamion_NomPuisZones()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        ' NouveauCamion returns the panel on the last tab, so with no other truck this is tab 0.
        Dim uc As UserControl1 = NouveauCamion(f, "Camion A", "12.3", "12.7")
        ' With no delivery yet, the departure date is today's.
        Assert.Equal("Camion A" & Now.ToString("ddMMyyyy"), f.TC_Affichage_UC.TabPages(0).Text)
        Assert.Equal("Camion A", uc.lbl_NomCamionFinal.Text)
        Assert.Equal("12.3" & vbCrLf & "12.7", uc.lbl_Zone.Text)
        ' Only the free deliveries of the chosen zones stay listed, kept in the listing's
        ' postal-code order: 12.7 at 01000 comes before 12.3 at 44000.
        Assert.Equal({"DUPONT", "MARTIN BATIMENT"}, Clients(f.DGV_ListingLieuLivraison))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub BoutonZone_ZonesCocheesEtToutCamion()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Dim uc As UserControl1 = NouveauCamion(f, "Camion A", "12.3")
        ' The answer is queued before the click because the zone dialog is modal and Clic returns
        ' only after it closes.
        Repondre(Function(d) TypeOf d Is FSelectionZoneLivraison, Sub(d) Cocher(DirectCast(d, FSelectionZoneLivraison), {"12.7", "30.1"}))
        Clic(uc, "Btn_RechercheZone_Click")
        Assert.Equal("12.7" & vbCrLf & "30.1", uc.lbl_Zone.Text)
        ' Choosing zones from the panel switches the main filter to "Tout Camion". The listing
        ' then shows the free deliveries of the checked zones 12.7 and 30.1, in postal-code order
        ' 01000, 08000, 75001.
        Assert.Equal("Tout Camion", f.sFiltrePrincipalEnCours)
        Assert.Equal({"DUPONT", "LEROY MENUISERIE", "BERNARD"}, Clients(f.DGV_ListingLieuLivraison))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Renommer_OngletEtNom()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        ' DeuxCamions returns {a, b}, so index 0 is truck A even though its tab is the second one.
        Dim uc As UserControl1 = DeuxCamions(f)(0)
        Repondre(Function(d) TypeOf d Is FNomCamion, Sub(d)
                                                          Assert.Equal("Camion A", DirectCast(d, FNomCamion).txt_NomCamion.Text)
                                                          DirectCast(d, FNomCamion).txt_NomCamion.Text = "Camion C"
                                                          DirectCast(d, FNomCamion).btn_Valider.PerformClick()
                                                      End Sub)
        ' For an existing truck, FNomCamion starts with the current name and validating does not
        ' reopen the zone choice.
        Clic(uc, "btn_NomCamion_Click")
        Assert.Equal("Camion C", uc.lbl_NomCamionFinal.Text)
        ' The tab text is the name followed by the latest departure date as ddMMyyyy: 17/12/2026
        ' for A and 18/12/2026 for B, whose tab is unchanged.
        Assert.Equal("Camion C17122026", f.TC_Affichage_UC.TabPages(1).Text)
        Assert.Equal("Camion B18122026", f.TC_Affichage_UC.TabPages(0).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SelectionOnglet_LivraisonsLibresDeSesZones()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        NouveauCamion(f, "Camion B", "30.1")
        NouveauCamion(f, "Camion A", "12.3", "12.7")
        ' Tab 0 is truck B, zone 30.1. With nothing assigned yet, both of its zone's deliveries
        ' are listed.
        f.TC_Affichage_UC.SelectedIndex = 0
        Clic(f, "TC_Affichage_UC_Click")
        Assert.Equal({"LEROY MENUISERIE", "BERNARD"}, Clients(f.DGV_ListingLieuLivraison))
        f.TC_Affichage_UC.SelectedIndex = 1
        Clic(f, "TC_Affichage_UC_Click")
        Assert.Equal({"DUPONT", "MARTIN BATIMENT"}, Clients(f.DGV_ListingLieuLivraison))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Affecter_DoubleClicEtAjouter()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Dim uc As UserControl1 = NouveauCamion(f, "Camion A", "12.3", "12.7")
        ' A double-click on the header row assigns nothing.
        Clic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", New DataGridViewCellMouseEventArgs(1, -1, 1, 1, New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)))
        ' Row index -1 is the header row, so the truck grid stays empty.
        Assert.Equal(0, uc.DGV_Listing.RowCount)
        DoubleClic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", f.DGV_ListingLieuLivraison, "MARTIN")
        Assert.Equal({"C001 MARTIN BATIMENT"}, Clients(uc.DGV_Listing))
        Assert.Equal({"DUPONT"}, Clients(f.DGV_ListingLieuLivraison))
        ' Ajouter moves the selected listing rows, here the only row left, to the selected truck.
        f.DGV_ListingLieuLivraison.Rows(0).Selected = True
        Clic(f, "TSMI_Ajouter_Click")
        ' Added after the truck's delivery, as a double-click does.
        Assert.Equal({"C001 MARTIN BATIMENT", "C002 DUPONT"}, Clients(uc.DGV_Listing))
        Assert.Equal(0, f.DGV_ListingLieuLivraison.RowCount)
        ' Totals: 3 PVC and 3 alu pallets and one of the 23 shutters, whose 4 left make 2 loose.
        Assert.Equal("Pal: 7", uc.lbl_Palette_Camion.Text)
        Assert.Equal("Dor: 3   Volet:2", uc.lbl_Dormant_Camion.Text)
        Assert.Equal("Lg Max: 2400", uc.lbl_Dormant_LgMaxDormant.Text)
        ' The latest departure and loading dates of its deliveries.
        Assert.Equal("17/12/2026 07:00:00", uc.txt_DepartCamion.Text)
        Assert.Equal("16/12/2026 06:00:00", uc.txt_DateChargement.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Deposer_OrdreSuitLaGrille()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Dim camions As UserControl1() = DeuxCamions(f)
        Dim uc As UserControl1 = camions(0)
        ' A mouse-down 20 and 5 pixels inside row 0 picks the dragged row. The drop point goes
        ' through PointToScreen because DragEventArgs carries screen coordinates.
        Dim depart As Rectangle = uc.DGV_Listing.GetRowDisplayRectangle(0, False)
        Dim arrivee As Rectangle = uc.DGV_Listing.GetRowDisplayRectangle(1, False)
        Clic(uc, "DGV_Listing_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, depart.X + 20, depart.Y + 5, 0))
        Dim point As Point = uc.DGV_Listing.PointToScreen(New Point(arrivee.X + 20, arrivee.Y + 5))
        Clic(uc, "DGV_Listing_DragDrop", New DragEventArgs(New DataObject(uc.DGV_Listing.Rows(0)), 0, point.X, point.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal({"C002 DUPONT", "C001 MARTIN BATIMENT"}, Clients(uc.DGV_Listing))
        ' The order survives a redraw.
        uc.Affichage()
        Assert.Equal({"C002 DUPONT", "C001 MARTIN BATIMENT"}, Clients(uc.DGV_Listing))
        ' A text, or a row of the other truck, dropped on the grid changes nothing.
        For Each donnees As DataObject In {New DataObject("texte"), New DataObject(camions(1).DGV_Listing.Rows(0))}
            Clic(uc, "DGV_Listing_DragDrop", New DragEventArgs(donnees, 0, point.X, point.Y, DragDropEffects.Move, DragDropEffects.Move))
        Next
        Assert.Equal({"C002 DUPONT", "C001 MARTIN BATIMENT"}, Clients(uc.DGV_Listing))
        ' The other truck's grid is untouched by the rejected drops.
        Assert.Equal({"C003 LEROY MENUISERIE", "C004 BERNARD"}, Clients(camions(1).DGV_Listing))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Retirer_DoubleClicEtSupprimer()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Dim uc As UserControl1 = DeuxCamions(f)(0)
        ' Double-clicking a truck row sends the delivery back and sets its Id_Camion to -1.
        DoubleClic(uc, "DGV_Listing_CellMouseDoubleClick", uc.DGV_Listing, "MARTIN")
        Assert.Equal({"C002 DUPONT"}, Clients(uc.DGV_Listing))
        Assert.Equal(-1, listcFichier.First(Function(p) p.NomClient = "MARTIN BATIMENT").Id_Camion)
        ' Supprimer removes the selected rows, here DUPONT, leaving the truck empty.
        uc.DGV_Listing.Rows(0).Selected = True
        Clic(uc, "SupprimerToolStripMenuItem_Click")
        Assert.Equal(0, uc.DGV_Listing.RowCount)
        ' The empty truck's totals are back to 0: DUPONT's gate is gone.
        Assert.Equal("Bois: 0", uc.lbl_Bois.Text)
        Assert.Equal("Por: 0", uc.lbl_Por.Text)
        ' Both are back in the listing, with the other truck's deliveries still out of it.
        Assert.Equal({"DUPONT", "MARTIN BATIMENT"}, Clients(f.DGV_ListingLieuLivraison))
        f.Dispose()
    End Sub
End Class
