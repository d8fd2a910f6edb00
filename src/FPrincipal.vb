' Loads a delivery export file into the shared listcFichier list. The user assigns those
' deliveries to trucks, each shown as a tab page holding one UserControl1, and the assignment is
' written back to a tab-indented XML-like text file. A delivery's Id_Camion holds the index of its
' truck's tab, and only deliveries whose Id_Camion is -1 are listed as still to place. filtrer and
' AffichageListingSecteur rebuild the two left-hand grids from that field and from the two filter
' strings. Lecture_Fichier must run before anything else, because reloading a saved file and
' adding deliveries both look deliveries up in listcFichier by IndiceLivraison. Both print
' routines resume page after page from cursor fields that their button handlers reset.
Imports System.Drawing.Printing

Public Class FPrincipal
    ''' <summary>
    ''' Main filter. "Tout" lists every unassigned delivery and "Tout Camion" limits the list to the
    ''' selected truck's zones. The shown code only ever sets it to one of these two values.
    ''' </summary>
    Public sFiltrePrincipalEnCours As String
    ''' <summary>
    ''' Secondary filter: a ZoneLiv picked in the zone grid. When it is non-empty it overrides the
    ''' main filter in filtrer and in the zone row that gets reselected.
    ''' </summary>
    Public sFiltreSecondaireEnCours As String
    ''' <summary>
    ''' Folder of the last file opened. The save and mail handlers both build the output path from
    ''' it, and an empty value means no file was opened, which blocks saving.
    ''' </summary>
    Dim PathFichierSauvegarde As String = ""
    ''' <summary>
    ''' Truck index read from the export's IndiceCamion tag. It becomes part of the output file name
    ''' and is written back into that file.
    ''' </summary>
    Private nIndiceJalrevikEnCours As Integer
    Private nSemaineLivraison As Integer
    ''' <summary>
    ''' One entry per truck tab, rebuilt on each truck print with the tab index, the control and the
    ''' loading date.
    ''' </summary>
    Private ilistClassement As List(Of ClassementChargement)
    ''' <summary>
    ''' Deliveries of the delivery grid grouped by zone prefix, consumed by
    ''' PrintDocument2_PrintPage.
    ''' </summary>
    Private ilistClassementInitial As List(Of ClassementChargementInitial)
    ''' <summary>
    ''' The truck list sorted by loading date, which PrintDocument1_PrintPage walks through page by
    ''' page.
    ''' </summary>
    Private ilistClassementAffichage As List(Of ClassementChargement)
    ''' <summary>
    ''' Print cursor: the index of the next truck or zone to print. It survives between PrintPage
    ''' calls so each page resumes where the previous one stopped.
    ''' </summary>
    Private iTabControleEnCours As Integer = 0
    ''' <summary>
    ''' 1-based position of the next delivery inside the current zone's ColLiv, so a zone cut by a
    ''' page break resumes mid-list.
    ''' </summary>
    Private iTabFichier As Integer = 1
    Private Sub FPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EcritureLog("Démarage Programme")
        Try
            ' The print handler deletes a file in this folder. Failure to create the folder is
            ' ignored so startup goes on.
            If Not System.IO.Directory.Exists("c:\local") Then
                System.IO.Directory.CreateDirectory("c:\local")
            End If
        Catch ex As Exception

        End Try
        Try
            ' CurrentVersion throws when the application was not network-deployed, and the catch
            ' then shows "Debug" instead of a version.
            Me.Text = "Gestion transfert velmetra Jalrevik version: " & My.Application.Deployment.CurrentVersion.ToString
        Catch ex As Exception
            Me.Text = "Gestion transfert velmetra Jalrevik version: Debug"
        End Try

        sFiltrePrincipalEnCours = "Tout"
        sFiltreSecondaireEnCours = ""
        MiseEnFormeDatagridview(DGV_ListingSecteurAffichage, DataGridViewSelectionMode.FullRowSelect, Color.Black, False, False, False, False)
        MiseEnFormeDatagridview(DGV_ListingLieuLivraison, DataGridViewSelectionMode.FullRowSelect, Color.Black, True, True, False, False)
        ' Removes the design-time pages, so every tab is a truck created here and tab indices line
        ' up with the Id_Camion values.
        TC_Affichage_UC.TabPages.Clear()
        EcritureLog("Fin Démarage Programme")
    End Sub

    Private Sub TSMI_LectureFichierExportVelmetra_Click(sender As Object, e As EventArgs) Handles TSMI_LectureFichierExportVelmetra.Click
        EcritureLog("TSMI_LectureFichierExportVelmetra_Click: Demande Lecture Fichier Export Velmetra ==> Jalrevik")
        ' Resetting the filters makes the first display show every delivery.
        sFiltrePrincipalEnCours = "Tout"
        sFiltreSecondaireEnCours = ""
        Dim sPathFichierSelectionne As String = ""
        Dim ofd As OpenFileDialog = New OpenFileDialog()
        ofd.Filter = "*.xml|*.xml"
        ofd.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, so nothing is read.
        sPathFichierSelectionne = ofd.FileName
        If sPathFichierSelectionne <> "" Then
            PathFichierSauvegarde = New System.IO.FileInfo(sPathFichierSelectionne).DirectoryName
            ' Deliveries are appended to listcFichier if it already holds some, and the whole list
            ' is then re-sorted.
            Lecture_Fichier(sPathFichierSelectionne)
            ' Shows every delivery, including any already assigned, and rebuilds the zone list.
            AffichageOrigine()
        End If
        EcritureLog("TSMI_LectureFichierExportVelmetra_Click: Fin")
    End Sub

    Private Sub TSMI_SauvegardeFichierRetour_Click(sender As Object, e As EventArgs) Handles TSMI_SauvegardeFichierRetour.Click
        EcritureLog("TSMI_SauvegardeFichierRetour_Click: Demande sauvegarde fichier retour")
        ' No file has been opened yet, so there is no folder to save into.
        If PathFichierSauvegarde = "" Then
            MsgBox("Anomalie avec le fichier de sauvegarde.")
            Exit Sub
        End If
        Dim sPathFichierSauvegarde As String
        ' The name ends with the truck index, so index 12 gives a file ending in "-12.xml" in the
        ' folder of the opened file.
        sPathFichierSauvegarde = PathFichierSauvegarde & "/ExportVelmetra-" & nIndiceJalrevikEnCours & ".xml"

        ' Every write below appends, so an older file with the same name has to go first or the
        ' new content would be added after it.
        If System.IO.File.Exists(sPathFichierSauvegarde) Then
            System.IO.File.Delete(sPathFichierSauvegarde)
        End If
        ' Indentation prefixes for one to four tab levels. The reader strips tabs, so they only
        ' matter for legibility.
        Dim li1, li2, li3, li4 As String
        li1 = vbTab
        li2 = vbTab & vbTab
        li3 = vbTab & vbTab & vbTab
        li4 = vbTab & vbTab & vbTab & vbTab


        ' Each AppendAllText call opens and closes the file. The output puts one tag per line
        ' because LectureFichierNor parses it line by line, not as XML.
        System.IO.File.AppendAllText(sPathFichierSauvegarde, "<Velmetra>" & vbCrLf)
        System.IO.File.AppendAllText(sPathFichierSauvegarde, li1 & "<IndiceCamion>" & nIndiceJalrevikEnCours & "</IndiceCamion>" & vbCrLf)
        System.IO.File.AppendAllText(sPathFichierSauvegarde, li1 & "<SemaineLivraison>" & nSemaineLivraison & "</SemaineLivraison>" & vbCrLf)
        System.IO.File.AppendAllText(sPathFichierSauvegarde, li1 & "<ListingCamion>" & vbCrLf)


        ' Pages are visited in tab order, so Trajet blocks come out in that order and the reload
        ' rebuilds tabs in the same sequence.
        For Each oTabC As TabPage In Me.TC_Affichage_UC.Controls
            ' A tab without a control, or a truck with no rows, produces no Trajet block.
            If oTabC.Controls.Count > 0 Then
                Dim ouc As UserControl1 = oTabC.Controls(0)
                If ouc.DGV_Listing.Rows.Count > 0 Then
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li2 & "<Trajet>" & vbCrLf)
                    ' The tab text goes into NomCamion. The reload ignores this tag and takes the
                    ' tab text from NomChauffeur.
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<NomCamion>" & oTabC.Text & "</NomCamion>" & vbCrLf)
                    Dim iSemaineDepart As Integer = 0
                    If ouc.txt_DepartCamion.Text <> "" Then
                        ' The departure text is converted to a Date implicitly under the current
                        ' culture, and the week number follows that culture's week rule and first
                        ' day.
                        iSemaineDepart = System.Globalization.CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(ouc.txt_DepartCamion.Text, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.CalendarWeekRule, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek)
                    Else
                        ' The message does not stop the save: SemaineDepart is written as 0 for
                        ' this truck.
                        MsgBox("Anomalie Aucune date de détecté dans le camion " & oTabC.Text)
                    End If
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<NomChauffeur>" & ouc.lbl_NomCamionFinal.Text & "</NomChauffeur>" & vbCrLf)
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<SemaineDepart>" & iSemaineDepart & "</SemaineDepart>" & vbCrLf)
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<DateDepart>" & ouc.txt_DepartCamion.Text & "</DateDepart>" & vbCrLf)
                    ' The multi-line zone label becomes one ";"-separated line, for example two
                    ' zones on two lines become "A;B". The reload splits it back on ";".
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<Secteur>" & Replace(ouc.lbl_Zone.Text, vbCrLf, ";") & "</Secteur>" & vbCrLf)
                    For Each OrowG As DataGridViewRow In ouc.DGV_Listing.Rows

                        ' Each truck-grid row carries its cFichier in Tag, and the accessibility
                        ' value is read from there.
                        Dim oFichier As cFichier = OrowG.Tag
                        System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "<Etape>" & vbCrLf)
                        ' The 0-based row position. The reload ignores it and takes stop order
                        ' from the order of the Etape blocks.
                        System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<Indice>" & OrowG.Index & "</Indice>" & vbCrLf)
                        ' The cell is found with the column index of the IndiceLivraison column of
                        ' DGV_ListingLieuLivraison, so the truck grid must hold that column at the
                        ' same position.
                        System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<IndiceLivraison>" & OrowG.Cells(DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.Index).Value & "</IndiceLivraison>" & vbCrLf)

                        ' Two spellings each map to P and to T. "SEMI PORTEUR" maps to SP, and any
                        ' other value, including an empty one, writes an empty element.
                        Select Case oFichier.Accessibilite
                            Case "PORTEUR UNIQUEMENT", "Porteur"
                                System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<Accessibilite>P</Accessibilite>" & vbCrLf)
                            Case "TOUT ACCES", "Tout Accès"
                                System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<Accessibilite>T</Accessibilite>" & vbCrLf)
                            Case "SEMI PORTEUR"
                                System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<Accessibilite>SP</Accessibilite>" & vbCrLf)
                            Case Else
                                System.IO.File.AppendAllText(sPathFichierSauvegarde, li4 & "<Accessibilite></Accessibilite>" & vbCrLf)
                        End Select
                        System.IO.File.AppendAllText(sPathFichierSauvegarde, li3 & "</Etape>" & vbCrLf)
                    Next
                    System.IO.File.AppendAllText(sPathFichierSauvegarde, li2 & "</Trajet>" & vbCrLf)
                End If
            End If
        Next
        System.IO.File.AppendAllText(sPathFichierSauvegarde, li1 & "</ListingCamion>" & vbCrLf)
        System.IO.File.AppendAllText(sPathFichierSauvegarde, "</Velmetra>" & vbCrLf)
        EcritureLog("TSMI_SauvegardeFichierRetour_Click: Fin")
    End Sub

    Private Sub TSMI_EnvoieMail_Click(sender As Object, e As EventArgs) Handles TSMI_EnvoieMail.Click
        EcritureLog("TSMI_EnvoieMail_Click: Demande envoie mail")
        Dim sPathFichierSauvegarde As String
        ' Late-bound automation object created from its ProgID. All calls on it and on the message
        ' below are resolved at run time.
        Dim Obj As Object = CreateObject("Outlook.Application")
        If Obj IsNot Nothing Then
            Dim Msg As Object = Obj.CreateItem(0) ' 0 = email, 1 = contact, 2 = appointment

            Msg.To = "expedition@societe.example" ' Multiple emails separated by ;
            Msg.CC = "responsable1@societe.example;responsable2@societe.example"
            Msg.subject = "Transfert Jalrevik"
            Msg.body = "Transfert Jalrevik"
            ' Built the same way as in the save handler, so the attachment is the file last saved
            ' for the current truck index.
            sPathFichierSauvegarde = PathFichierSauvegarde & "/ExportVelmetra-" & nIndiceJalrevikEnCours & ".xml"
            Msg.Attachments.Add(sPathFichierSauvegarde)

            ' Display(False) opens the message without blocking, for the user to check and send.
            ' Nothing is sent from here.
            Msg.Display(False)
        End If
        EcritureLog("TSMI_EnvoieMail_Click: Fin")
    End Sub

    Private Sub TSMI_RelectureFichier_Click(sender As Object, e As EventArgs) Handles TSMI_RelectureFichier.Click
        EcritureLog("TSMI_RelectureFichier_Click: Demande relecture fichier sauvegarde")
        sFiltrePrincipalEnCours = "Tout"
        sFiltreSecondaireEnCours = ""
        Dim sPathFichierSelectionne As String = ""
        Dim ofd As OpenFileDialog = New OpenFileDialog()
        ofd.Filter = "*.xml|*.xml"
        ofd.ShowDialog()
        sPathFichierSelectionne = ofd.FileName
        If sPathFichierSelectionne <> "" Then
            ' Later saves then go back into the folder of the reloaded file.
            PathFichierSauvegarde = New System.IO.FileInfo(sPathFichierSelectionne).DirectoryName
            ' Deliveries are looked up in listcFichier by IndiceLivraison, so the export file must
            ' already be loaded.
            LectureFichierNor(sPathFichierSelectionne)
        End If
        EcritureLog("TSMI_RelectureFichier_Click: Fin")
    End Sub

    Private Sub TSMI_Ajouter_Click(sender As Object, e As EventArgs) Handles TSMI_Ajouter.Click
        EcritureLog("TSMI_Ajouter_Click: Tentative ajout livraison à un camion")
        ' At least one truck tab must exist; otherwise nothing happens.
        If TC_Affichage_UC.Controls.Count > 0 Then
            ' The target truck is the selected tab, and its first control is taken as the
            ' UserControl1.
            Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(TC_Affichage_UC.SelectedIndex).Controls(0)
            For Each OrowG As DataGridViewRow In DGV_ListingLieuLivraison.SelectedRows
                ' Each selected row is matched to its delivery by IndiceLivraison. First throws if
                ' no delivery carries that index.
                Dim ofichier As cFichier = listcFichier.Where(Function(p) p.IndiceLivraison = CInt(OrowG.Cells(DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.Index).Value)).First
                ' Setting the tab index takes the delivery out of the unassigned list, which
                ' filters on Id_Camion = -1.
                ofichier.Id_Camion = TC_Affichage_UC.SelectedIndex
                ' As with a double-click, the current row count puts it after the truck's deliveries.
                ofichier.iOrdre = ouc.DGV_Listing.RowCount
            Next

            ' Refresh order: the truck grid first, then the zone list, which drops zones with
            ' nothing left to place, then the delivery list.
            ouc.Affichage()
            AffichageListingSecteur()
            filtrer()
        End If
        EcritureLog("TSMI_Ajouter_Click: Fin")
    End Sub

    Private Sub btn_NouveauCamion_Click(sender As Object, e As EventArgs) Handles btn_NouveauCamion.Click
        ' Trucks only make sense once deliveries are loaded.
        If IsNothing(listcFichier) Then
            MsgBox("La création du camion n'est pas possible." & vbCrLf & "Absence du fichier d'entrée", MsgBoxStyle.Critical, "Erreur Création Camion")
            Exit Sub
        End If
        EcritureLog("btn_NouveauCamion_Click: Demande ajout nouveau camion")
        Dim opage As New TabPage
        ' Placeholder text until the naming dialog below has run.
        opage.Text = "TabPage1"
        Me.TC_Affichage_UC.Controls.Add(opage)
        ' After the Add, Count - 1 is this page's index, which is also the Id_Camion value its
        ' deliveries will carry.
        Dim ouc As New UserControl1(Me, Me.TC_Affichage_UC.Controls.Count - 1)
        ouc.Dock = DockStyle.Fill
        ouc.Location = New System.Drawing.Point(3, 3)

        opage.Controls.Add(ouc)
        ' The new tab is selected before the dialog because AffichageSelection_NomCamion passes
        ' SelectedIndex to FNomCamion.
        Me.TC_Affichage_UC.SelectedIndex = Me.TC_Affichage_UC.Controls.Count - 1
        AffichageSelection_NomCamion(ouc)
        EcritureLog("btn_NouveauCamion_Click: Fin")
    End Sub

    Private Sub btn_Impression_Click(sender As Object, e As EventArgs) Handles btn_Impression.Click
        EcritureLog("btn_Impression_Click: Demande impression")
        ' Rebuilt on every print so it matches the current tabs.
        ilistClassement = New List(Of ClassementChargement)

        For icpt = 0 To TC_Affichage_UC.Controls.Count - 1
            Dim oTabC As TabPage = TC_Affichage_UC.Controls(icpt)
            Dim ouc As UserControl1 = oTabC.Controls(0)
            Dim classe As New ClassementChargement
            classe.dDate = ouc.txt_DateChargement.Text
            ' The original tab position is kept, because the list is re-sorted by date below.
            classe.iTab = icpt
            classe.uc = ouc
            ilistClassement.Add(classe)
        Next

        ' LINQ OrderBy is stable, so trucks with the same loading date keep their tab order.
        ilistClassementAffichage = ilistClassement.OrderBy(Function(p) p.dDate).ToList

        ' The cursor goes back to the first truck. The PrintPage handler moves it as pages are
        ' printed.
        iTabControleEnCours = 0
        If System.IO.File.Exists("c:\local\met.txt") Then
            System.IO.File.Delete("c:\local\met.txt")
        End If
        ' The dialog edits PrintDocument1's settings, and the chosen settings are copied back only
        ' when the user confirms.
        PrintDialog1.Document = Me.PrintDocument1
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        PrintDialog1.AllowSomePages = True

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Print raises PrintPage again and again for as long as the handler sets HasMorePages
            ' to True.
            PrintDocument1.Print()
        End If

        EcritureLog("btn_Impression_Click: Fin")
    End Sub

    Private Sub DGV_ListingSecteurAffichage_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV_ListingSecteurAffichage.MouseUp
        EcritureLog("DGV_ListingSecteurAffichage_MouseDown: Démarage selection secteur")
        If DGV_ListingSecteurAffichage.SelectedRows.Count > 0 Then
            ' "Tout" or "Tout Camion" set the main filter and clear the secondary one. Any other
            ' row keeps the main filter and uses its ZoneLiv as the secondary filter.
            If DGV_ListingSecteurAffichage.SelectedRows(0).Cells(DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Value = "Tout" Then
                sFiltrePrincipalEnCours = "Tout"
                sFiltreSecondaireEnCours = ""
            ElseIf DGV_ListingSecteurAffichage.SelectedRows(0).Cells(DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Value = "Tout Camion" Then
                sFiltrePrincipalEnCours = "Tout Camion"
                sFiltreSecondaireEnCours = ""
            Else
                sFiltreSecondaireEnCours = DGV_ListingSecteurAffichage.SelectedRows(0).Cells(DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Value

            End If
            ' The zone grid is rebuilt and its selection put back first, then the delivery list is
            ' refilled with the new filter.
            AffichageListingSecteur()
            filtrer()
        End If
        EcritureLog("DGV_ListingSecteurAffichage_MouseDown: Fin")
    End Sub

    Private Sub DGV_ListingLieuLivraison_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV_ListingLieuLivraison.CellMouseDoubleClick
        ' Header double-clicks come with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        EcritureLog("DGV_ListingLieuLivraison_CellMouseDoubleClick: Ajout livraison a un camion")
        If TC_Affichage_UC.Controls.Count > 0 Then
            EcritureLog(vbTab & DGV_ListingLieuLivraison.Rows(e.RowIndex).Cells(DGVTBC_DGV_ListingLieuLivraison_NomClient.Index).Value)
            EcritureLog(vbTab & DGV_ListingLieuLivraison.Rows(e.RowIndex).Cells(DGVTBC_DGV_ListingLieuLivraison_Adresse.Index).Value)

            ' Matched by IndiceLivraison as in TSMI_Ajouter_Click. First throws if the index is
            ' not in the list.
            Dim ofichier As cFichier = listcFichier.Where(Function(p) p.IndiceLivraison = CInt(DGV_ListingLieuLivraison.Rows(e.RowIndex).Cells(DGVTBC_DGV_ListingLieuLivraison_IndiceLivraison.Index).Value)).First
            ofichier.Id_Camion = TC_Affichage_UC.SelectedIndex

            Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(TC_Affichage_UC.SelectedIndex).Controls(0)
            ' With 3 stops already in the truck grid, iOrdre becomes 3 and the delivery is shown
            ' as the fourth stop.
            ofichier.iOrdre = ouc.DGV_Listing.RowCount
            ouc.Affichage()
            AffichageListingSecteur()
            filtrer()
        End If
        EcritureLog("DGV_ListingLieuLivraison_CellMouseDoubleClick: Fin")
    End Sub

    Private Sub TC_Affichage_UC_Click(sender As Object, e As EventArgs) Handles TC_Affichage_UC.Click
        EcritureLog("TC_Affichage_UC: Debut selection camion")
        ' Assumes a tab is selected and holds a UserControl1 as its first control.
        Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(TC_Affichage_UC.SelectedIndex).Controls(0)
        EcritureLog(vbTab & ouc.NomCamion)
        ouc.Affichage()
        ' Switching to "Tout Camion" limits the delivery list to unassigned deliveries in this
        ' truck's zones. The zone grid is not rebuilt here.
        sFiltrePrincipalEnCours = "Tout Camion"
        sFiltreSecondaireEnCours = ""
        filtrer()
        EcritureLog("TC_Affichage_UC: Fin")
    End Sub

    Private Sub AffichageSelection_NomCamion(ByVal u As UserControl1)
        EcritureLog("AffichageSelectionNomCamion: Debut selection nom camion")
        ' FNomCamion is modal. Affichage runs after it closes, so the labels logged below already
        ' show what was chosen.
        Dim f As New FNomCamion(u, Me, TC_Affichage_UC.SelectedIndex, True)
        f.ShowDialog()
        u.Affichage()
        EcritureLog(vbTab & "Nom camion sélectionné: " & u.lbl_NomCamionFinal.Text)
        EcritureLog(vbTab & "Zone sélectionné: " & u.lbl_Zone.Text)
        EcritureLog("AffichageSelectionNomCamion: Fin")
    End Sub

    ''' <summary>
    ''' Unlike filtrer, fills the delivery grid with every delivery, whatever its Id_Camion.
    ''' </summary>
    Private Sub AffichageOrigine()
        EcritureLog("AffichageOrigine: Debut affichage detail")
        ' With the main filter at "Tout", this rebuild does not call filtrer, so the grid filled
        ' below is not overwritten.
        AffichageListingSecteur()
        DGV_ListingLieuLivraison.Rows.Clear()
        ' Affichage_Ligne adds each row to the totals, so they start again from 0 as in filtrer.
        lbl_Volet.Tag = 0
        lbl_Palette_Pvc.Tag = 0
        lbl_Dormant_Pvc.Tag = 0
        lbl_Palette_Alu.Tag = 0
        lbl_Dormant_Alu.Tag = 0
        lbl_Bois1.Tag = 0
        lbl_Por.Tag = 0
        For Each oFichier As cFichier In listcFichier
            Affichage_Ligne(oFichier)
        Next
        EcritureLog("AffichageOrigine: Fin")
    End Sub

    ''' <summary>
    ''' Parses the export line by line rather than as XML. Tabs are removed, each line is tested for
    ''' a known opening tag, and the value is what remains once both tags are deleted. Values sit in
    ''' locals until overwritten, and a cFichier is built at every "&lt;/Adresse&gt;" line from the
    ''' current locals. A field absent from one address block therefore keeps the previous block's
    ''' value; only the Info text is cleared between addresses.
    ''' </summary>
    Private Sub Lecture_Fichier(ByVal path As String)
        EcritureLog("Lecture_Fichier: Debut lecture fichier export")
        Dim slines As String() = System.IO.File.ReadAllLines(path)
        Dim iZoneRegroupement As Integer = -1
        Dim iSemaineLivraison As Integer = -1
        Dim iIndiceCamion As Integer = -1
        Dim iIndiceLivraison As Integer = -1
        Dim sZoneLiv As String = ""
        ' The default text is converted to a Date under the current culture and stays until a
        ' JourChargement tag is read.
        Dim dJourChargement As Date = "01/01/1900"
        Dim dJourDepart As Date = "01/01/1900"
        Dim NomClient As String = ""
        Dim NumCli As String = ""
        Dim Accessibilite As String = ""
        Dim IntituleAdresse As String = ""
        Dim Adresse1 As String = ""
        Dim Adresse2 As String = ""
        Dim CodePostal As String = ""
        Dim Ville As String = ""
        Dim QtePalPvc As Integer = 0
        Dim QtePalAlu As Integer = 0
        Dim QtePalVol As Integer = 0
        Dim QteChassisCompletPvc As Integer = 0
        Dim QteDormantSeulPvc As Integer = 0
        Dim QteOuvrantPvc As Integer = 0
        Dim QteVitragePvc As Integer = 0
        Dim QteChassisCompletAlu As Integer = 0
        Dim QteDormantSeulAlu As Integer = 0
        Dim QteOuvrantAlu As Integer = 0
        Dim QteVitrageAlu As Integer = 0
        Dim QteVolet As Integer = 0
        Dim QteBois As Integer = 0
        Dim QtePor As Integer = 0
        Dim sTypeAdresse As String = ""
        Dim lgMax_Dormant As Integer = 0
        Dim sInfoTransferee As String = ""
        For Each sline As String In slines
            ' Only tabs are stripped, so a line indented with spaces matches no StartsWith test
            ' and is skipped.
            Dim sLigneTraiter As String = Replace(sline, vbTab, "")
            If sLigneTraiter.StartsWith("<IndiceCamion>") Then
                ' The text goes to an Integer through implicit conversion. A non-numeric value
                ' throws and aborts the whole read.
                iIndiceCamion = Replace(Replace(sLigneTraiter, "<IndiceCamion>", ""), "</IndiceCamion>", "")
                ' Also kept on the form for the output file name and the IndiceCamion tag written
                ' on save.
                nIndiceJalrevikEnCours = iIndiceCamion
            End If
            If sLigneTraiter.StartsWith("<SemaineLivraison>") Then
                iSemaineLivraison = Replace(Replace(sLigneTraiter, "<SemaineLivraison>", ""), "</SemaineLivraison>", "")
                nSemaineLivraison = iSemaineLivraison
            End If

            If sLigneTraiter.StartsWith("<IndiceLivraison>") Then
                iIndiceLivraison = Replace(Replace(sLigneTraiter, "<IndiceLivraison>", ""), "</IndiceLivraison>", "")
            End If
            If sLigneTraiter.StartsWith("<ZoneLiv>") Then
                sZoneLiv = Replace(Replace(sLigneTraiter, "<ZoneLiv>", ""), "</ZoneLiv>", "")
            End If
            If sLigneTraiter.StartsWith("<JourChargement>") Then
                dJourChargement = Replace(Replace(sLigneTraiter, "<JourChargement>", ""), "</JourChargement>", "")
            End If
            If sLigneTraiter.StartsWith("<JourDepart>") Then
                dJourDepart = Replace(Replace(sLigneTraiter, "<JourDepart>", ""), "</JourDepart>", "")
            End If
            If sLigneTraiter.StartsWith("<TypeAdresse>") Then
                sTypeAdresse = Replace(Replace(sLigneTraiter, "<TypeAdresse>", ""), "</TypeAdresse>", "")
            End If
            If sLigneTraiter.StartsWith("<ZoneRegroupement>") Then
                iZoneRegroupement = Replace(Replace(sLigneTraiter, "<ZoneRegroupement>", ""), "</ZoneRegroupement>", "")
            End If
            If sLigneTraiter.StartsWith("<NomClient>") Then
                NomClient = Replace(Replace(sLigneTraiter, "<NomClient>", ""), "</NomClient>", "")
            End If
            If sLigneTraiter.StartsWith("<NumCli>") Then
                NumCli = Replace(Replace(sLigneTraiter, "<NumCli>", ""), "</NumCli>", "")
            End If
            If sLigneTraiter.StartsWith("<EtatAccessibilite>") Then
                Accessibilite = Replace(Replace(sLigneTraiter, "<EtatAccessibilite>", ""), "</EtatAccessibilite>", "")
            End If
            If sLigneTraiter.StartsWith("<IntituleAdresse>") Then
                IntituleAdresse = Replace(Replace(sLigneTraiter, "<IntituleAdresse>", ""), "</IntituleAdresse>", "")
            End If
            If sLigneTraiter.StartsWith("<Adresse1>") Then
                Adresse1 = Replace(Replace(sLigneTraiter, "<Adresse1>", ""), "</Adresse1>", "")
            End If
            If sLigneTraiter.StartsWith("<Adresse2>") Then
                Adresse2 = Replace(Replace(sLigneTraiter, "<Adresse2>", ""), "</Adresse2>", "")
            End If
            If sLigneTraiter.StartsWith("<CodePostal>") Then
                CodePostal = Replace(Replace(sLigneTraiter, "<CodePostal>", ""), "</CodePostal>", "")
                ' Numeric codes are padded to five digits, so "7500" becomes "07500". Non-numeric
                ' codes are kept as read.
                If IsNumeric(CodePostal) Then
                    CodePostal = CInt(CodePostal).ToString("00000")
                End If
            End If
            If sLigneTraiter.StartsWith("<Ville>") Then
                Ville = Replace(Replace(sLigneTraiter, "<Ville>", ""), "</Ville>", "")
            End If
            If sLigneTraiter.StartsWith("<QtePalPvc>") Then
                QtePalPvc = Replace(Replace(sLigneTraiter, "<QtePalPvc>", ""), "</QtePalPvc>", "")
            End If
            If sLigneTraiter.StartsWith("<QtePalAlu>") Then
                QtePalAlu = Replace(Replace(sLigneTraiter, "<QtePalAlu>", ""), "</QtePalAlu>", "")
            End If
            If sLigneTraiter.StartsWith("<QtePalVol>") Then
                QtePalVol = Replace(Replace(sLigneTraiter, "<QtePalVol>", ""), "</QtePalVol>", "")
            End If
            If sLigneTraiter.StartsWith("<QteChassisCompletPvc>") Then
                QteChassisCompletPvc = Replace(Replace(sLigneTraiter, "<QteChassisCompletPvc>", ""), "</QteChassisCompletPvc>", "")
            End If
            If sLigneTraiter.StartsWith("<QteChassisCompletAlu>") Then
                QteChassisCompletAlu = Replace(Replace(sLigneTraiter, "<QteChassisCompletAlu>", ""), "</QteChassisCompletAlu>", "")
            End If
            If sLigneTraiter.StartsWith("<lgMaxDormant>") Then
                lgMax_Dormant = Replace(Replace(sLigneTraiter, "<lgMaxDormant>", ""), "</lgMaxDormant>", "")
            End If
            If sLigneTraiter.StartsWith("<QteDormantSeulPvc>") Then
                QteDormantSeulPvc = Replace(Replace(sLigneTraiter, "<QteDormantSeulPvc>", ""), "</QteDormantSeulPvc>", "")
            End If
            If sLigneTraiter.StartsWith("<QteOuvrantPvc>") Then
                QteOuvrantPvc = Replace(Replace(sLigneTraiter, "<QteOuvrantPvc>", ""), "</QteOuvrantPvc>", "")
            End If
            If sLigneTraiter.StartsWith("<QteVitragePvc>") Then
                QteVitragePvc = Replace(Replace(sLigneTraiter, "<QteVitragePvc>", ""), "</QteVitragePvc>", "")
            End If
            If sLigneTraiter.StartsWith("<QteDormantSeulAlu>") Then
                QteDormantSeulAlu = Replace(Replace(sLigneTraiter, "<QteDormantSeulAlu>", ""), "</QteDormantSeulAlu>", "")
            End If
            If sLigneTraiter.StartsWith("<QteOuvrantAlu>") Then
                QteOuvrantAlu = Replace(Replace(sLigneTraiter, "<QteOuvrantAlu>", ""), "</QteOuvrantAlu>", "")
            End If
            If sLigneTraiter.StartsWith("<QteVitrageAlu>") Then
                QteVitrageAlu = Replace(Replace(sLigneTraiter, "<QteVitrageAlu>", ""), "</QteVitrageAlu>", "")
            End If
            If sLigneTraiter.StartsWith("<QteVolet>") Then
                QteVolet = Replace(Replace(sLigneTraiter, "<QteVolet>", ""), "</QteVolet>", "")
            End If
            ' The QteBoi tag fills QteBois and QteEgi fills QtePor, the values the totals and
            ' prints use for wood and gates.
            If sLigneTraiter.StartsWith("<QteBoi>") Then
                QteBois = Replace(Replace(sLigneTraiter, "<QteBoi>", ""), "</QteBoi>", "")
            End If
            If sLigneTraiter.StartsWith("<QteEgi>") Then
                QtePor = Replace(Replace(sLigneTraiter, "<QteEgi>", ""), "</QteEgi>", "")
            End If

            If sLigneTraiter.StartsWith("<Info>") Then
                ' Several Info lines are joined with CRLF, so lines "A" then "B" give "A", CRLF,
                ' "B".
                sInfoTransferee &= IIf(sInfoTransferee <> "", vbCrLf, "") & Replace(Replace(sLigneTraiter, "<Info>", ""), "</Info>", "")
            End If
            ' The closing address tag emits one delivery with every value gathered so far.
            If sLigneTraiter.StartsWith("</Adresse>") Then
                Dim oFichier As New cFichier
                oFichier.IndiceCamion = iIndiceCamion
                oFichier.IndiceLivraison = iIndiceLivraison
                oFichier.Semaine_Livraison = iSemaineLivraison
                oFichier.ZoneLiv = sZoneLiv
                oFichier.JourChargement = dJourChargement
                oFichier.JourDepart = dJourDepart
                oFichier.ZoneRegroupement = iZoneRegroupement
                oFichier.NomClient = NomClient
                oFichier.NumCli = NumCli
                oFichier.Livraison_Info = sInfoTransferee
                oFichier.Accessibilite = Accessibilite
                oFichier.IntituleAdresse = IntituleAdresse
                oFichier.Adresse1 = Adresse1
                oFichier.Adresse2 = Adresse2
                oFichier.CodePostal = CodePostal
                oFichier.Ville = Ville
                oFichier.TypeAdresse = sTypeAdresse
                oFichier.QtePalVol = QtePalVol
                oFichier.lgMax_Dormant = lgMax_Dormant
                oFichier.QteChassisCompletPvc = QteChassisCompletPvc
                oFichier.QteDormantSeulPvc = QteDormantSeulPvc
                oFichier.QteOuvrantPvc = QteOuvrantPvc
                oFichier.QteVitragePvc = QteVitragePvc
                oFichier.QteChassisCompletAlu = QteChassisCompletAlu
                oFichier.QteDormantSeulAlu = QteDormantSeulAlu
                oFichier.QteOuvrantAlu = QteOuvrantAlu
                oFichier.QteVitrageAlu = QteVitrageAlu
                oFichier.QteVolet = QteVolet
                oFichier.QteBois = QteBois
                oFichier.QtePor = QtePor
                ' Only the Info text restarts empty for the next address.
                sInfoTransferee = ""
                If IsNothing(listcFichier) Then
                    listcFichier = New List(Of cFichier)
                End If
                listcFichier.Add(oFichier)
            End If
        Next

        If Not IsNothing(listcFichier) Then
            ' Sorted as strings. The five-digit padding makes numeric codes sort in numeric order,
            ' so "07500" comes before "13000".
            listcFichier = listcFichier.OrderBy(Function(p) p.CodePostal).ToList
        End If
        EcritureLog("Lecture_Fichier: Fin")

    End Sub

    ''' <summary>
    ''' Clears the delivery grid and the label totals, then adds back the unassigned deliveries
    ''' (Id_Camion = -1) that pass the current filters. Affichage_Ligne rebuilds the totals row by
    ''' row.
    ''' </summary>
    Private Sub filtrer()
        DGV_ListingLieuLivraison.Rows.Clear()
        lbl_Volet.Tag = 0
        lbl_Volet.Text = "Volet: " & lbl_Volet.Tag
        lbl_VoletRecap.Text = ""
        lbl_Palette_Pvc.Tag = 0
        lbl_Palette_Pvc.Text = "Palette Pvc: " & lbl_Palette_Pvc.Tag
        lbl_Dormant_Pvc.Tag = 0
        lbl_Dormant_Pvc.Text = "Vrac Pvc: " & lbl_Dormant_Pvc.Tag
        lbl_Palette_Alu.Tag = 0
        lbl_Palette_Alu.Text = "Palette Alu: " & lbl_Palette_Alu.Tag
        lbl_Dormant_Alu.Tag = 0
        lbl_Dormant_Alu.Text = "Vrac Alu: " & lbl_Dormant_Alu.Tag
        lbl_Bois1.Tag = 0
        lbl_Bois1.Text = "Chassis Bois: " & lbl_Bois1.Tag
        lbl_Por.Tag = 0
        lbl_Por.Text = "Portail: " & lbl_Por.Tag


        ' An empty secondary filter with "Tout" or "Tout Camion" takes one of the first two
        ' branches. Any secondary filter, under either main value, takes the last one.
        If sFiltrePrincipalEnCours = "Tout" And sFiltreSecondaireEnCours = "" Then
            For Each oFichier As cFichier In listcFichier.Where(Function(p) p.Id_Camion = -1).ToList
                Affichage_Ligne(oFichier)
            Next
        ElseIf sFiltrePrincipalEnCours = "Tout Camion" And sFiltreSecondaireEnCours = "" Then
            ' With no tab selected the grid stays empty.
            If TC_Affichage_UC.SelectedIndex <> -1 Then
                Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(TC_Affichage_UC.SelectedIndex).Controls(0)
                ' The truck's zones are the CRLF-separated lines of its zone label.
                Dim slistSecteur = Split(ouc.lbl_Zone.Text, vbCrLf)
                ' bAff is recomputed for every delivery, assigned or not: True only when ZoneLiv
                ' equals one of the lines exactly.
                For Each oFichier As cFichier In listcFichier.Select(Function(p) p).ToList
                    oFichier.bAff = False
                    For Each sstr In slistSecteur
                        If sstr = oFichier.ZoneLiv Then
                            oFichier.bAff = True
                            Exit For
                        End If
                    Next
                Next

                For Each oFichier As cFichier In listcFichier.Where(Function(p) p.bAff = True And p.Id_Camion = -1).ToList
                    Affichage_Ligne(oFichier)
                Next
            End If
        Else
            ' A secondary filter also replaces the truck's zones when the main filter is "Tout
            ' Camion".
            Dim slistSecteur = Split(sFiltreSecondaireEnCours, vbCrLf)
            For Each oFichier As cFichier In listcFichier.Select(Function(p) p).ToList
                oFichier.bAff = False
                For Each sstr In slistSecteur
                    If sstr = oFichier.ZoneLiv Then
                        oFichier.bAff = True
                        Exit For
                    End If
                Next
            Next

            For Each oFichier As cFichier In listcFichier.Where(Function(p) p.bAff = True And p.Id_Camion = -1).ToList
                Affichage_Ligne(oFichier)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds one delivery row with multi-line cells, colours the zone and client cells, stores the
    ''' cFichier in the row Tag and adds its quantities to the running totals kept in label Tags.
    ''' The caller must reset those Tags to 0 first, or totals carry over from the previous fill.
    ''' </summary>
    Private Sub Affichage_Ligne(ByVal elt As cFichier)
        Dim index As Integer
        ' The values must follow the grid's column order. The client cell always has three lines:
        ' the middle one is blank when IntituleAdresse equals NomClient, and accessibility is the
        ' third.
        index = DGV_ListingLieuLivraison.Rows.Add(elt.ZoneRegroupement & vbCrLf & elt.ZoneLiv, elt.NomClient & vbCrLf & IIf(elt.IntituleAdresse <> elt.NomClient, elt.IntituleAdresse, "") & vbCrLf & elt.Accessibilite,
                                            elt.Adresse1 & vbCrLf & elt.Adresse2 & vbCrLf & elt.CodePostal & " " & elt.Ville, elt.TypeAdresse, elt.IndiceCamion, elt.IndiceLivraison, elt.Livraison_Info, elt.Semaine_Livraison)
        ' The zone cell turns orange for "AdrChant" addresses and the client cell yellow for
        ' either porteur spelling. The selection colour matches so the mark stays visible when the
        ' row is selected.
        If elt.TypeAdresse = "AdrChant" Then
            DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.Index).Style.BackColor = Color.Orange
            DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_ZoneRegroupement_ZoneLiv.Index).Style.SelectionBackColor = Color.Orange
        End If

        If elt.Accessibilite = "PORTEUR UNIQUEMENT" Or elt.Accessibilite = "Porteur" Then
            DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_NomClient.Index).Style.BackColor = Color.Yellow
            DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_NomClient.Index).Style.SelectionBackColor = Color.Yellow
        End If


        ' Zero quantities show as "-". With 0 chassis and 2 dormants the cell starts "CHA: -" then
        ' "DOR: 2".
        Dim spvc As String = "CHA: " & IIf(elt.QteChassisCompletPvc <> 0, elt.QteChassisCompletPvc, "-") & vbCrLf & "DOR: " & IIf(elt.QteDormantSeulPvc <> 0, elt.QteDormantSeulPvc, "-") & vbCrLf & "OUV: " & IIf(elt.QteOuvrantPvc <> 0, elt.QteOuvrantPvc, "-") & vbCrLf & "VIT: " & IIf(elt.QteVitragePvc <> 0, elt.QteVitragePvc, "-")
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_PvcInfo.Index).Value = spvc

        Dim salu As String = "CHA: " & IIf(elt.QteChassisCompletAlu <> 0, elt.QteChassisCompletAlu, "-") & vbCrLf & "DOR: " & IIf(elt.QteDormantSeulAlu <> 0, elt.QteDormantSeulAlu, "-") & vbCrLf & "OUV: " & IIf(elt.QteOuvrantAlu <> 0, elt.QteOuvrantAlu, "-") & vbCrLf & "VIT: " & IIf(elt.QteVitrageAlu <> 0, elt.QteVitrageAlu, "-")
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_AluInfo.Index).Value = salu

        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_LgMaxDormant.Index).Value = elt.lgMax_Dormant

        Dim iQteDormantPvc As Integer = elt.QteDormantSeulPvc
        Dim recappvc As String = "PAL: " & elt.QtePal_Pvc & vbCrLf & "DORMANT: " & iQteDormantPvc
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_Recap_Pvc.Index).Value = recappvc

        Dim iQteDormantAlu As Integer = elt.QteDormantSeulAlu
        Dim recapalu As String = "PAL: " & elt.QtePal_Alu & vbCrLf & "DORMANT: " & iQteDormantAlu
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_RecapAlu.Index).Value = recapalu

        ' The Tags hold Integers set by the reset, so these late-bound additions keep running sums
        ' over every row added since then.
        lbl_Palette_Pvc.Tag += elt.QtePal_Pvc
        lbl_Palette_Alu.Tag += elt.QtePal_Alu
        lbl_Dormant_Pvc.Tag += iQteDormantPvc
        lbl_Dormant_Alu.Tag += iQteDormantAlu
        lbl_Palette_Pvc.Text = "Palette Pvc: " & lbl_Palette_Pvc.Tag
        lbl_Dormant_Pvc.Text = "Vrac Pvc: " & lbl_Dormant_Pvc.Tag
        lbl_Palette_Alu.Text = "Palette Alu: " & lbl_Palette_Alu.Tag
        lbl_Dormant_Alu.Text = "Vrac Alu: " & lbl_Dormant_Alu.Tag

        lbl_Bois1.Tag += elt.QteBois
        lbl_Bois1.Text = "Chassis Bois: " & lbl_Bois1.Tag

        lbl_Por.Tag += elt.QtePor
        lbl_Por.Text = "Portail: " & lbl_Por.Tag

        Dim strVol As String = "VOL: " & elt.QteVolet
        Dim strBois As String = "BOIS: " & elt.QteBois
        Dim strPor As String = "POR: " & elt.QtePor

        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_Volet.Index).Value = strVol
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_Bois1.Index).Value = strBois
        DGV_ListingLieuLivraison.Rows(index).Cells(DGVTBC_DGV_ListingLieuLivraison_Por.Index).Value = strPor

        lbl_Volet.Tag += elt.QteVolet

        lbl_Volet.Text = "Volet: " & lbl_Volet.Tag
        ' Full groups of 19, plus one more when the remainder is 10 or more. A total of 47 gives
        ' 47 \ 19 = 2 with remainder 9, so 2; a total of 29 gives 1 with remainder 10, so 2.
        Dim iVoletPal As Integer = lbl_Volet.Tag \ 19 + IIf(lbl_Volet.Tag Mod 19 >= 10, 1, 0)
        Dim iVoletVrac As Integer
        ' The remainder below 10 is split into bands. Remainder 9 in [7,10) gives 3, remainder 6
        ' in [4,7) gives 2, and 0 or 10 and more give 0.
        If lbl_Volet.Tag Mod 19 < 10 And lbl_Volet.Tag Mod 19 >= 7 Then
            iVoletVrac = 3
        ElseIf lbl_Volet.Tag Mod 19 < 7 And lbl_Volet.Tag Mod 19 >= 4 Then
            iVoletVrac = 2
        ElseIf lbl_Volet.Tag Mod 19 < 4 And lbl_Volet.Tag Mod 19 >= 1 Then
            iVoletVrac = 1
        Else
            iVoletVrac = 0
        End If
        lbl_VoletRecap.Text = "Soit: " & iVoletPal & " Palette et " & iVoletVrac & " Vrac"

        ' The row Tag keeps the cFichier, which btn_ImpressionZone_Click reads back.
        DGV_ListingLieuLivraison.Rows(index).Tag = elt

    End Sub

    ''' <summary>
    ''' Rebuilds the zone list: "Tout", "Tout Camion", then each distinct unassigned
    ''' (ZoneRegroupement, ZoneLiv) pair, ordered by both. Outside "Tout" mode only the selected
    ''' truck's zones are listed, none while no tab is selected.
    ''' </summary>
    Public Sub AffichageListingSecteur()
        ' Nothing loaded, so there are no zones to list.
        If IsNothing(listcFichier) Then
            Exit Sub
        End If
        If sFiltrePrincipalEnCours = "Tout" Then
            DGV_ListingSecteurAffichage.Rows.Clear()
            DGV_ListingSecteurAffichage.Rows.Add("", "Tout")
            DGV_ListingSecteurAffichage.Rows.Add("", "Tout Camion")
            ' Anonymous type with Key fields so Distinct compares the zone pairs by value. The
            ' Object loop variable is late-bound.
            For Each oFichier As Object In listcFichier.Where(Function(p) p.Id_Camion = -1).OrderBy(Function(p) p.ZoneRegroupement).ThenBy(Function(p) p.ZoneLiv).Select(Function(p) New With {Key p.ZoneLiv, Key p.ZoneRegroupement}).Distinct.ToList
                DGV_ListingSecteurAffichage.Rows.Add(oFichier.ZoneRegroupement, oFichier.ZoneLiv)
            Next
        Else
            Dim sZones As String = ""
            If TC_Affichage_UC.SelectedIndex <> -1 Then
                Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(TC_Affichage_UC.SelectedIndex).Controls(0)
                sZones = ouc.lbl_Zone.Text
            End If
            Dim slistSecteur = Split(sZones, vbCrLf)
            ' bAff is reset and recomputed only on unassigned deliveries here, against the
            ' selected truck's zone lines. With no tab selected, no zone matches.
            For Each oFichier In listcFichier.Where(Function(p) p.Id_Camion = -1).ToList
                oFichier.bAff = False
                For Each sstr In slistSecteur
                    If sstr = oFichier.ZoneLiv Then
                        oFichier.bAff = True
                        Exit For
                    End If
                Next
            Next

            DGV_ListingSecteurAffichage.Rows.Clear()
            DGV_ListingSecteurAffichage.Rows.Add("", "Tout")
            DGV_ListingSecteurAffichage.Rows.Add("", "Tout Camion")
            For Each oFichier As Object In listcFichier.Where(Function(p) p.bAff = True And p.Id_Camion = -1).OrderBy(Function(p) p.ZoneRegroupement).ThenBy(Function(p) p.ZoneLiv).Select(Function(p) New With {Key p.ZoneLiv, Key p.ZoneRegroupement}).Distinct.ToList
                DGV_ListingSecteurAffichage.Rows.Add(oFichier.ZoneRegroupement, oFichier.ZoneLiv)
            Next
            ' The delivery list is refilled from this branch only. In "Tout" mode the caller
            ' refreshes it.
            filtrer()
        End If

        ' The row to reselect is the secondary zone when one is set, otherwise "Tout" or "Tout
        ' Camion".
        Dim sFiltreASelectionner As String = IIf(sFiltreSecondaireEnCours = "", sFiltrePrincipalEnCours, sFiltreSecondaireEnCours)

        Dim bSelectionPositionnee As Boolean = False
        For Each row As DataGridViewRow In DGV_ListingSecteurAffichage.Rows
            If row.Cells(DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Value = sFiltreASelectionner Then
                row.Selected = True
                row.Cells(DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Selected = True
                bSelectionPositionnee = True
                Exit For
            End If
        Next
        ' When the chosen zone has disappeared, for example after its last delivery was assigned,
        ' the secondary filter is cleared and the list rebuilt once. The main filter is only ever
        ' "Tout" or "Tout Camion", whose rows are always added, so the second pass finds its row
        ' and stops.
        If Not bSelectionPositionnee Then
            sFiltreSecondaireEnCours = ""
            AffichageListingSecteur()
        End If
    End Sub

    ''' <summary>
    ''' Prints one page of trucks in loading-date order, starting at the cursor: a colour legend at
    ''' top right, then per truck a name and zone line, a loading-day line with totals, and two
    ''' lines per stop.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim f As New Font("Verdana", 8, FontStyle.Bold)
        Dim f2 As New Font("Verdana", 8)
        Dim hauteur As Integer = 20

        Dim bSaut As Boolean = False

        ' Quantity columns are anchored to the right edge, 60 units apart, the leftmost 420 units
        ' from the edge.
        Dim iPosPal As Integer = e.PageBounds.Width - 420
        Dim iPosDormant As Integer = e.PageBounds.Width - 360
        Dim iPosVolet As Integer = e.PageBounds.Width - 300
        Dim iPosBois As Integer = e.PageBounds.Width - 240
        Dim iPosPor As Integer = e.PageBounds.Width - 180
        Dim iPosLgMax As Integer = e.PageBounds.Width - 120
        ' The legend boxes are sized to the measured width of their words.
        Dim placeporteur As Size = TextRenderer.MeasureText("Porteur", f)
        Dim placechant As Size = TextRenderer.MeasureText("Chantier", f)


        e.Graphics.FillRectangle(Brushes.Yellow, e.PageBounds.Width - 25 - placeporteur.Width, hauteur, placeporteur.Width, f.GetHeight)
        e.Graphics.FillRectangle(Brushes.LightBlue, e.PageBounds.Width - 25 - placechant.Width, hauteur + f.GetHeight, placechant.Width, f.GetHeight)
        e.Graphics.DrawString("Porteur", f, Brushes.Black, e.PageBounds.Width - 25 - placeporteur.Width, hauteur)
        e.Graphics.DrawString("Chantier", f, Brushes.Black, e.PageBounds.Width - 25 - placechant.Width, hauteur + f.GetHeight)

        ' The first truck of this page, which is exempt from the fit test below.
        Dim iPremierCamion As Integer = iTabControleEnCours
        ' The field itself is the loop counter. On an early exit it still points at the truck that
        ' did not fit, and the next PrintPage call starts there.
        For iTabControleEnCours = iTabControleEnCours To ilistClassementAffichage.Count - 1
            Dim ouc As UserControl1 = ilistClassementAffichage(iTabControleEnCours).uc
            ' A truck is printed whole or moved to the next page. It needs three bold lines plus
            ' two regular lines per delivery, and 100 units are kept free at the bottom. The first
            ' truck of a page is printed even when it is taller than the page, and cut at its bottom.
            If iTabControleEnCours > iPremierCamion And e.PageBounds.Height - 100 < hauteur + f.GetHeight * 3 + 2 * f2.GetHeight * ouc.DGV_Listing.RowCount Then
                e.HasMorePages = True
                bSaut = True
                Exit For
            End If
            ' Zone lines are joined with ", " for the header, so "A" and "B" print as "A, B".
            Dim slistSecteur = Split(ouc.lbl_Zone.Text, vbCrLf)
            Dim sZones As String = ""
            For Each s In slistSecteur
                sZones &= IIf(sZones <> "", ", ", "") & s
            Next
            e.Graphics.DrawString("Camion: " & ouc.lbl_NomCamionFinal.Text & vbTab & "Zone : " & sZones, f, Brushes.Black, 20, hauteur)
            hauteur += f.GetHeight

            Dim sText As String = "Jour Chargement: "
            Try
                ' If the date text cannot be converted, the catch leaves only the label and the
                ' day and date are left out. Otherwise a French day name is added, then the first
                ' 16 characters of the text.
                Select Case CDate(ouc.txt_DateChargement.Text).DayOfWeek
                    Case DayOfWeek.Monday : sText &= " Lundi"
                    Case DayOfWeek.Tuesday : sText &= " Mardi"
                    Case DayOfWeek.Wednesday : sText &= " Mercredi"
                    Case DayOfWeek.Thursday : sText &= " Jeudi"
                    Case DayOfWeek.Friday : sText &= " Vendredi"
                    Case DayOfWeek.Saturday : sText &= " Samedi"
                    Case DayOfWeek.Sunday : sText &= " Dimanche"
                End Select
                sText &= " " & Mid(ouc.txt_DateChargement.Text, 1, 16)
            Catch ex As Exception

            End Try
            e.Graphics.DrawString(sText, f, Brushes.Black, 20, hauteur)
            hauteur += f.GetHeight
            e.Graphics.DrawString(ouc.lbl_Palette_Camion.Text, f, Brushes.Black, iPosPal, hauteur)
            ' The truck total is the sum of the truck control's PVC and alu dormant Tags,
            ' converted with CInt.
            e.Graphics.DrawString("DT: " & CInt(ouc.lbl_Dormant_Pvc.Tag) + CInt(ouc.lbl_Dormant_Alu.Tag), f, Brushes.Black, iPosDormant, hauteur)
            e.Graphics.DrawString("VR:" & CInt(ouc.lbl_Volet.Tag), f, Brushes.Black, iPosVolet, hauteur)

            e.Graphics.DrawString(ouc.lbl_Dormant_LgMaxDormant.Text, f, Brushes.Black, iPosLgMax, hauteur)
            e.Graphics.DrawString("Bois:" & CInt(ouc.lbl_Bois.Tag), f, Brushes.Black, iPosBois, hauteur)
            e.Graphics.DrawString("Por:" & CInt(ouc.lbl_Por.Tag), f, Brushes.Black, iPosPor, hauteur)
            hauteur += f.GetHeight
            Dim iPosLivraison As Integer = 50
            For Each row As DataGridViewRow In ouc.DGV_Listing.Rows
                ' Numbered from 1, with the first line of the client cell and the address
                ' flattened onto one line. The trailing spaces widen the measured box.
                Dim sligne As String = row.Index + 1 & ") " & Split(row.Cells(ouc.DGV_Listing_NomClient.Index).Value, vbCrLf)(0) & " - " & Replace(row.Cells(ouc.DGV_Listing_Adresse.Index).Value, vbCrLf, " ") & "     "
                Dim ssize As Size = TextRenderer.MeasureText(sligne, f2)
                Dim ofichier As cFichier = row.Tag

                ' The third line of the client cell is read as accessibility, so that cell must
                ' have at least three lines or the index fails.
                If Split(row.Cells(ouc.DGV_Listing_NomClient.Index).Value, vbCrLf)(2) = "PORTEUR UNIQUEMENT" Or Split(row.Cells(ouc.DGV_Listing_NomClient.Index).Value, vbCrLf)(2) = "Porteur" Then
                    ' A porteur stop at a "AdrChant" address gets a box half yellow and half blue.
                    ' A measured width of 300 gives two boxes of 150.
                    If ofichier.TypeAdresse = "AdrChant" Then
                        e.Graphics.FillRectangle(Brushes.Yellow, iPosLivraison, hauteur, CInt(ssize.Width / 2), f2.GetHeight)
                        e.Graphics.FillRectangle(Brushes.LightBlue, iPosLivraison + CInt(ssize.Width / 2), hauteur, CInt(ssize.Width / 2), f2.GetHeight)
                    Else
                        e.Graphics.FillRectangle(Brushes.Yellow, iPosLivraison, hauteur, ssize.Width, f2.GetHeight)
                    End If
                ElseIf ofichier.TypeAdresse = "AdrChant" Then
                    e.Graphics.FillRectangle(Brushes.LightBlue, iPosLivraison, hauteur, ssize.Width, f2.GetHeight)
                End If
                e.Graphics.DrawString(sligne, f2, Brushes.Black, iPosLivraison, hauteur)
                hauteur += f2.GetHeight
                e.Graphics.DrawString("Pal: " & ofichier.QtePal_Pvc + ofichier.QtePal_Alu, f2, Brushes.Black, iPosPal, hauteur)
                e.Graphics.DrawString("DT: " & ofichier.QteDormantSeulAlu + ofichier.QteDormantSeulPvc, f2, Brushes.Black, iPosDormant, hauteur)
                e.Graphics.DrawString("VR: " & ofichier.QteVolet, f2, Brushes.Black, iPosVolet, hauteur)
                e.Graphics.DrawString("Lg: " & ofichier.lgMax_Dormant, f2, Brushes.Black, iPosLgMax, hauteur)
                e.Graphics.DrawString("Bois: " & ofichier.QteBois, f2, Brushes.Black, iPosBois, hauteur)
                e.Graphics.DrawString("Por: " & ofichier.QtePor, f2, Brushes.Black, iPosPor, hauteur)
                hauteur += f2.GetHeight
            Next
            ' One blank bold line between trucks.
            hauteur += f.GetHeight
        Next

        ' False once every truck is printed, which ends the job.
        If bSaut Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    ''' <summary>
    ''' Replays a saved file over the loaded deliveries. Each Trajet line creates a new truck tab
    ''' and selects it, and the following NomChauffeur, Secteur and IndiceLivraison lines apply to
    ''' that last tab. The other recognised tags are skipped on purpose. Each delivery's Id_Camion
    ''' becomes the new tab's index and its iOrdre its position in file order.
    ''' </summary>
    Private Sub LectureFichierNor(ByVal path As String)
        EcritureLog("LectureFichierNor: Debut lecture sauvegarde")
        Dim slines As String() = System.IO.File.ReadAllLines(path)
        For Each sLine As String In slines
            Dim sLigneTraiter As String = Replace(sLine, vbTab, "")
            If sLigneTraiter.StartsWith("<Velmetra>") Then
            ElseIf sLigneTraiter.StartsWith("<IndiceCamion>") Then
            ElseIf sLigneTraiter.StartsWith("<Trajet>") Then
                Dim opage As New TabPage
                opage.Text = "TabPage1"
                Me.TC_Affichage_UC.Controls.Add(opage)
                Dim ouc As New UserControl1(Me, Me.TC_Affichage_UC.Controls.Count - 1)
                ouc.Dock = DockStyle.Fill
                ouc.Location = New System.Drawing.Point(3, 3)

                opage.Controls.Add(ouc)
                Me.TC_Affichage_UC.SelectedIndex = Me.TC_Affichage_UC.Controls.Count - 1
            ElseIf sLigneTraiter.StartsWith("<NomCamion>") Then
            ElseIf sLigneTraiter.StartsWith("<NomChauffeur>") Then
                ' The tab text and the truck name both come from NomChauffeur, which the save
                ' wrote from lbl_NomCamionFinal.
                Me.TC_Affichage_UC.Controls(Me.TC_Affichage_UC.Controls.Count - 1).Text = Replace(Replace(sLigneTraiter, "<NomChauffeur>", ""), "</NomChauffeur>", "")
                Dim opage As TabPage = Me.TC_Affichage_UC.Controls(Me.TC_Affichage_UC.Controls.Count - 1)
                Dim ouc As UserControl1 = opage.Controls(0)
                ouc.lbl_NomCamionFinal.Text = Replace(Replace(sLigneTraiter, "<NomChauffeur>", ""), "</NomChauffeur>", "")
            ElseIf sLigneTraiter.StartsWith("<SemaineDepart>") Then
            ElseIf sLigneTraiter.StartsWith("<Secteur>") Then
                Dim opage As TabPage = Me.TC_Affichage_UC.Controls(Me.TC_Affichage_UC.Controls.Count - 1)
                Dim ouc As UserControl1 = opage.Controls(0)
                ' ";" is turned back into CRLF, the reverse of the save.
                ouc.lbl_Zone.Text = Replace(Replace(Replace(sLigneTraiter, "<Secteur>", ""), "</Secteur>", ""), ";", vbCrLf)
            ElseIf sLigneTraiter.StartsWith("<Etape>") Then
            ElseIf sLigneTraiter.StartsWith("<Indice>") Then
            ElseIf sLigneTraiter.StartsWith("<IndiceLivraison>") Then
                Dim iIndiceLivraison As Integer = Replace(Replace(sLigneTraiter, "<IndiceLivraison>", ""), "</IndiceLivraison>", "")
                ' First throws if the saved delivery is not in the loaded export.
                Dim ofichier As cFichier = listcFichier.Where(Function(p) p.IndiceLivraison = iIndiceLivraison).First
                ' SelectedIndex is the tab just created by the Trajet line, so it is the last
                ' index.
                ofichier.Id_Camion = TC_Affichage_UC.SelectedIndex
                ' Giving iOrdre the current row count makes the order of the Etape blocks the stop
                ' order.
                Dim ouc As UserControl1 = TC_Affichage_UC.TabPages(Me.TC_Affichage_UC.Controls.Count - 1).Controls(0)
                ofichier.iOrdre = ouc.DGV_Listing.RowCount
                ouc.Affichage()

            End If
        Next

        ' Zone list and delivery list are refreshed once, after every truck is rebuilt.
        AffichageListingSecteur()
        filtrer()
        EcritureLog("LectureFichierNor: Fin")
    End Sub

    ''' <summary>
    ''' Groups the deliveries shown in the delivery grid by the part of ZoneLiv before the first "."
    ''' and prints them zone by zone. "12.3" and "12.7" both fall in zone "12", and a value without
    ''' a dot is its own zone.
    ''' </summary>
    Private Sub btn_ImpressionZone_Click(sender As Object, e As EventArgs) Handles btn_ImpressionZone.Click
        EcritureLog("btn_Impression_Click: Demande impression")

        ilistClassementInitial = New List(Of ClassementChargementInitial)

        ' Only rows currently displayed are grouped, so the active filter decides what is printed.
        For Each OrowG As DataGridViewRow In DGV_ListingLieuLivraison.Rows
            Dim ofichier As cFichier = OrowG.Tag
            ' Groups are created in the order their first delivery appears in the grid.
            If ilistClassementInitial.Where(Function(p) p.Zone = Split(ofichier.ZoneLiv, ".")(0)).Count = 0 Then
                Dim oClass As New ClassementChargementInitial
                oClass.Zone = Split(ofichier.ZoneLiv, ".")(0)
                oClass.ColLiv.Add(ofichier)
                ilistClassementInitial.Add(oClass)
            Else
                Dim oClass As ClassementChargementInitial = ilistClassementInitial.Where(Function(p) p.Zone = Split(ofichier.ZoneLiv, ".")(0)).First
                oClass.ColLiv.Add(ofichier)
            End If
        Next

        ' Both cursors restart: the first zone, and position 1 inside it.
        iTabControleEnCours = 0
        iTabFichier = 1
        PrintDialog1.Document = Me.PrintDocument2
        PrintDialog1.PrinterSettings = PrintDocument2.PrinterSettings
        PrintDialog1.AllowSomePages = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument2.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument2.Print()
        End If
        EcritureLog("btn_Impression_Click: Fin")
    End Sub

    ''' <summary>
    ''' Prints one page of zones from the cursor pair. Each zone gets a header with its totals, then
    ''' one line per delivery plus a second line when it has info text.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim f As New Font("Verdana", 8, FontStyle.Bold)
        Dim f2 As New Font("Verdana", 8)
        Dim hauteur As Integer = 20
        ' The delivery week read from the export heads every page.
        e.Graphics.DrawString("Semaine: " & Me.nSemaineLivraison, f, Brushes.Black, 400, hauteur)
        hauteur += f.GetHeight

        Dim iPosDebFichier As Integer = 20
        Dim iPosPal As Integer = e.PageBounds.Width - 420
        Dim iPosDormant As Integer = e.PageBounds.Width - 360
        Dim iPosVolet As Integer = e.PageBounds.Width - 300
        Dim iPosBois As Integer = e.PageBounds.Width - 240
        Dim iPosPor As Integer = e.PageBounds.Width - 180
        Dim iPosLgMax As Integer = e.PageBounds.Width - 120

        ' This uses the same resume scheme as the truck print, with iTabFichier as a second cursor
        ' inside the zone. btn_ImpressionZone_Click resets both cursors before printing.
        Dim iPremiereZone As Integer = iTabControleEnCours
        For iTabControleEnCours = iTabControleEnCours To ilistClassementInitial.Count - 1
            'Si on atteind le bas du papier on compte 2 ligne surtout pour l'impression des info de livraison
            ' The first zone of a page stays on it, since the check before each delivery below
            ' carries the rest of a zone too long for one page over to the next.
            If iTabControleEnCours > iPremiereZone And hauteur + f.GetHeight + f2.GetHeight * (ilistClassementInitial(iTabControleEnCours).ColLiv.Count + 1) >= e.PageBounds.Height Then
                e.HasMorePages = True
                Exit Sub
            End If
            ' ColLiv is read through late binding. The zone's Lg Max is the largest lgMax_Dormant
            ' and the other figures are sums over the zone.
            Dim iLgMax As Integer = CInt(ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Select(Function(p) p.lgMax_Dormant).Max)
            Dim iQtePal As Integer = ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Sum(Function(p) CInt(p.QtePal_Alu + p.QtePal_Pvc))
            Dim iQteDormant As Integer = ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Sum(Function(p) CInt(p.QteDormantSeulPvc + p.QteDormantSeulAlu))
            Dim iQteBois As Integer = ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Sum(Function(p) CInt(p.QteBois))
            Dim iQtePor As Integer = ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Sum(Function(p) CInt(p.QtePor))
            Dim iQteVolet As Integer = ilistClassementInitial(iTabControleEnCours).ColLiv.Cast(Of Object).Sum(Function(p) CInt(p.QteVolet))

            ' A zone resumed on a new page prints its header again with the totals of the whole
            ' zone.
            e.Graphics.DrawString("Zone : " & ilistClassementInitial(iTabControleEnCours).Zone, f, Brushes.Black, iPosDebFichier, hauteur)
            e.Graphics.DrawString(IIf(iQtePal = 0, "---", "Pal: " & iQtePal), f, Brushes.Black, iPosPal, hauteur)
            e.Graphics.DrawString(IIf(iQteDormant = 0, "---", "Dor: " & iQteDormant), f, Brushes.Black, iPosDormant, hauteur)
            e.Graphics.DrawString(IIf(iQteVolet = 0, "---", "Volet: " & iQteVolet), f, Brushes.Black, iPosVolet, hauteur)
            e.Graphics.DrawString(IIf(iLgMax = 0, "---", "Lg Max: " & iLgMax), f, Brushes.Black, iPosLgMax, hauteur)
            e.Graphics.DrawString(IIf(iQteBois = 0, "---", "Bois: " & iQteBois), f, Brushes.Black, iPosBois, hauteur)
            e.Graphics.DrawString(IIf(iQtePor = 0, "---", "Por: " & iQtePor), f, Brushes.Black, iPosPor, hauteur)

            hauteur += f.GetHeight
            ' ColLiv is read by 1-based position from 1 to Count. The field is the loop counter,
            ' so leaving mid-zone keeps the next delivery to print.
            For iTabFichier = iTabFichier To ilistClassementInitial(iTabControleEnCours).ColLiv.Count
                ' A fixed height limit, not the page height, decides the break inside a zone. The
                ' page ends and the next call continues at this delivery.
                If hauteur >= 1100 Then
                    e.HasMorePages = True
                    Exit Sub
                End If
                Dim oFichier As cFichier = ilistClassementInitial(iTabControleEnCours).ColLiv.Item(iTabFichier)

                ' Only the exact text "PORTEUR UNIQUEMENT" gets the P mark here; "C" marks
                ' "AdrChant" addresses.
                If oFichier.Accessibilite = "PORTEUR UNIQUEMENT" Then
                    e.Graphics.DrawString("P", f2, Brushes.Black, iPosDebFichier, hauteur)

                End If
                If oFichier.TypeAdresse = "AdrChant" Then
                    e.Graphics.DrawString("C", f2, Brushes.Black, iPosDebFichier + 10, hauteur)
                End If
                e.Graphics.DrawString(oFichier.ZoneLiv & " " & oFichier.CodePostal & " " & oFichier.Ville & " - " & oFichier.NumCli & " " & oFichier.NomClient, f2, Brushes.Black, iPosDebFichier + 20, hauteur)
                ' A 200-wide white box is painted over the quantity columns, hiding any part of a
                ' long description line that runs into them.
                e.Graphics.FillRectangle(Brushes.White, New Rectangle(New Point(iPosPal, hauteur), New Size(200, f2.GetHeight)))
                e.Graphics.DrawString(IIf(oFichier.QtePal_Alu + oFichier.QtePal_Pvc = 0, "---", "Pal: " & oFichier.QtePal_Alu + oFichier.QtePal_Pvc), f2, Brushes.Black, iPosPal, hauteur)
                e.Graphics.DrawString(IIf(oFichier.QteDormantSeulPvc + oFichier.QteDormantSeulAlu = 0, "---", "Dor: " & oFichier.QteDormantSeulPvc + oFichier.QteDormantSeulAlu), f2, Brushes.Black, iPosDormant, hauteur)
                e.Graphics.DrawString(IIf(oFichier.QteVolet = 0, "---", "Volet: " & oFichier.QteVolet), f2, Brushes.Black, iPosVolet, hauteur)
                e.Graphics.DrawString(IIf(oFichier.QteBois = 0, "---", "Bois: " & oFichier.QteBois), f2, Brushes.Black, iPosBois, hauteur)
                e.Graphics.DrawString(IIf(oFichier.QtePor = 0, "---", "Por: " & oFichier.QtePor), f2, Brushes.Black, iPosPor, hauteur)
                e.Graphics.DrawString(IIf(oFichier.lgMax_Dormant = 0, "---", "Lg Max: " & oFichier.lgMax_Dormant), f2, Brushes.Black, iPosLgMax, hauteur)
                hauteur += f2.GetHeight
                ' The info text is printed flattened on its own indented line, which takes one
                ' more line of height.
                If oFichier.Livraison_Info <> "" Then
                    e.Graphics.DrawString(Replace(oFichier.Livraison_Info, vbCrLf, " "), f2, Brushes.Black, iPosDebFichier + 50, hauteur)
                    hauteur += f2.GetHeight
                End If
            Next
            ' The next zone starts at its first delivery.
            iTabFichier = 1
        Next
        ' Every zone printed, so the job ends.
        e.HasMorePages = False
    End Sub

End Class
