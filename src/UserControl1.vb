''' <summary>
''' Shows one truck's load as a grid of deliveries and keeps load totals for it, linked to the main
''' form `frm` and identified by `Indice`. `Affichage` rebuilds the grid from the shared
''' `listcFichier`. It keeps each delivery whose `Id_Camion` equals `Indice`, ordered by `iOrdre`,
''' and `AffichageLigne` adds one row each while summing the totals held in label `Tag` values.
''' Drag-and-drop and deletion change the delivery objects stored in row tags: they renumber
''' `iOrdre` or set `Id_Camion` to -1. Then they refresh the main form's sector listing and this
''' grid, so the next rebuild keeps the change.
''' </summary>
Public Class UserControl1
    Private frm As FPrincipal

    Private Indice As Integer
    ''' <summary>
    ''' The main form and truck index are stored before `InitializeComponent`, so they are set
    ''' before any control event of this instance can use them.
    ''' </summary>
    Public Sub New(ByVal _frm As FPrincipal, ByVal _Indice As Integer)

        Indice = _Indice
        frm = _frm
        InitializeComponent()

    End Sub
    Private Sub UserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MiseEnFormeDatagridview(DGV_Listing, DataGridViewSelectionMode.FullRowSelect, Color.Black, True, True, False, False)


        ' Each time a truck control loads, the main form's sector listing is reset to the "Tout"
        ' filter with no secondary filter and redrawn.
        frm.sFiltrePrincipalEnCours = "Tout"
        frm.sFiltreSecondaireEnCours = ""
        frm.AffichageListingSecteur()

    End Sub


    Private Sub Btn_RechercheZone_Click(sender As Object, e As EventArgs) Handles btn_RechercheZone.Click
        EcritureLog("btn_RechercheZone_Click: Debut modification zone")
        ' The zone dialog is modal and receives this control and the truck index, so the code
        ' below runs only after it is closed.
        Dim f As New FSelectionZoneLivraison(Indice, Me)
        f.ShowDialog()

        'Recherche du filtre pourt tout camion
        If lbl_Zone.Text <> "" Then
            ' When a zone label is set, the "Tout Camion" row of the main form's sector grid is
            ' selected, stopping at the first match. The main listing is then filtered on that
            ' value.
            For Each row As DataGridViewRow In frm.DGV_ListingSecteurAffichage.Rows
                If row.Cells(frm.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Value = "Tout Camion" Then
                    row.Selected = True
                    row.Cells(frm.DGVTBC_DGV_ListingSecteurAffichage_ZoneLiv.Index).Selected = True
                    Exit For
                End If
            Next
            frm.sFiltrePrincipalEnCours = "Tout Camion"
            frm.sFiltreSecondaireEnCours = ""
            frm.AffichageListingSecteur()
        End If

        EcritureLog(vbTab & "Nom nouvelle zone:" & lbl_Zone.Text)
        EcritureLog("btn_RechercheZone_Click: Fin")
    End Sub

    Private Sub btn_NomCamion_Click(sender As Object, e As EventArgs) Handles btn_NomCamion.Click
        EcritureLog("btn_NomCamion: Debut modification nom camion")
        Dim f As New FNomCamion(Me, frm, Indice, False)
        f.ShowDialog()
        ' `Affichage` sets the parent's text again, this time with the departure date appended, so
        ' this assignment is overwritten right away.
        Me.Parent.Text = lbl_NomCamionFinal.Text
        Affichage()
        EcritureLog(vbTab & "Nouveau nomcamion: " & lbl_NomCamionFinal.Text)
        EcritureLog("btn_NomCamion: Fin")
    End Sub



#Region "Drag and drop event"
    ''' <summary>
    ''' Drag state shared by the mouse handlers: a box around the mouse-down point, the index of the
    ''' pressed row, and the row under the cursor when it is dropped.
    ''' </summary>
    Private dragBoxFromMouseDown1 As Rectangle
    Private rowIndexFromMouseDown1 As Integer
    Private rowIndexOfItemUnderMouseToDrop1 As Integer

    Private Sub DGV_Listing_DragDrop(sender As Object, e As DragEventArgs) Handles DGV_Listing.DragDrop

        Dim clientPoint As Point = DGV_Listing.PointToClient(New Point(e.X, e.Y))
        ' A drop below the last row or outside any row gives -1 from `HitTest`, and that index is
        ' mapped to the last row.
        rowIndexOfItemUnderMouseToDrop1 = DGV_Listing.HitTest(clientPoint.X, clientPoint.Y).RowIndex

        If (rowIndexOfItemUnderMouseToDrop1 = -1) Then
            rowIndexOfItemUnderMouseToDrop1 = DGV_Listing.RowCount - 1
        End If

        If (e.Effect = DragDropEffects.Move) Then
            Dim rowToMove As DataGridViewRow = e.Data.GetData(GetType(DataGridViewRow))
            ' Only a row of this grid is moved: a file, a text or another truck's row changes nothing.
            If rowToMove Is Nothing OrElse rowToMove.DataGridView IsNot DGV_Listing Then Exit Sub


            If rowToMove.Index = -1 Then
                rowToMove = DGV_Listing.Rows(DGV_Listing.RowCount - 1)
            End If

            ' The dragged row is taken out at the index recorded on mouse-down and put back at the
            ' drop index. With 5 rows, dragging row 1 onto row 3 leaves it at index 3.
            DGV_Listing.Rows.RemoveAt(rowIndexFromMouseDown1)
            DGV_Listing.Rows.Insert(rowIndexOfItemUnderMouseToDrop1, rowToMove)
        End If

        ' After any drop, each row's delivery gets `iOrdre` equal to its grid index, so the next
        ' `Affichage` sorts the deliveries in the new order.
        For Each row As DataGridViewRow In DGV_Listing.Rows
            Dim elt As cFichier = row.Tag
            elt.iOrdre = row.Index
        Next
    End Sub

    Private Sub DGV_Listing_DragOver(sender As Object, e As DragEventArgs) Handles DGV_Listing.DragOver
        ' Every drag over the grid is offered as a move, so the drop handler always sees the
        ' `Move` effect.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub DGV_Listing_MouseDown(sender As Object, e As MouseEventArgs) Handles DGV_Listing.MouseDown
        rowIndexFromMouseDown1 = DGV_Listing.HitTest(e.X, e.Y).RowIndex
        If rowIndexFromMouseDown1 <> -1 Then

            Dim dragSize = SystemInformation.DragSize

            ' The box is centred on the click and has the system drag size. With a 4x4 size and a
            ' click at (100,50), it spans from (98,48) to (102,52).
            dragBoxFromMouseDown1 = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)), CInt(e.Y - (dragSize.Height / 2))), dragSize)
        Else
            ' A click outside any row leaves the box empty, which keeps `MouseMove` from starting
            ' a drag.
            dragBoxFromMouseDown1 = Rectangle.Empty
        End If
    End Sub
    Private Sub DGV_Listing_MouseMove(sender As Object, e As MouseEventArgs) Handles DGV_Listing.MouseMove
        If e.Button = MouseButtons.Left Then
            ' A drag starts only while the left button is held and the cursor has left the box.
            ' Small movements during a click therefore do not move rows.
            If dragBoxFromMouseDown1 <> Rectangle.Empty And Not dragBoxFromMouseDown1.Contains(e.X, e.Y) Then
                If DGV_Listing.RowCount < 1 Then
                    Exit Sub
                Else
                    DGV_Listing.DoDragDrop(DGV_Listing.Rows(rowIndexFromMouseDown1), DragDropEffects.Move)

                End If

            End If
        End If
    End Sub
#End Region

#Region "Suppression d'une ligne"


    Private Sub DGV_Listing_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV_Listing.CellMouseDoubleClick
        ' A negative row index means the header was double-clicked, so nothing is removed.
        If e.RowIndex < 0 Then Exit Sub
        EcritureLog("DGV_Listing_CellMouseDoubleClick: Debut suppression livraison")

        ' The delivery is looked up in `listcFichier` by the delivery index in the hidden column.
        ' `First` throws if no delivery has that index.
        Dim elt As cFichier = listcFichier.Where(Function(p) p.IndiceLivraison = CInt(DGV_Listing.Rows(e.RowIndex).Cells(DGV_Listing_IndiceLivraison.Index).Value)).First()
        EcritureLog(vbTab & elt.NomClient)
        EcritureLog(vbTab & elt.IntituleAdresse)
        EcritureLog(vbTab & elt.Ville)



        ' Setting `Id_Camion` to -1 detaches the delivery from this truck, so `Affichage` no
        ' longer shows it and the main sector listing can list it again.
        elt.Id_Camion = -1
        ' Rows still in the grid are renumbered before the rebuild, so the remaining deliveries
        ' keep their relative order.
        For Each row As DataGridViewRow In DGV_Listing.Rows
            elt = row.Tag
            elt.iOrdre = row.Index
        Next

        frm.AffichageListingSecteur()
        Affichage()
        EcritureLog("DGV_Listing_CellMouseDoubleClick: Fin")
    End Sub
    Private Sub SupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerToolStripMenuItem.Click
        EcritureLog("SupprimerToolStripMenuItem_Click: Debut suppression livraison")

        ' Each selected row is detached the same way as with a double-click. The grid is rebuilt
        ' only once, after the loop.
        For Each SelRow As DataGridViewRow In DGV_Listing.SelectedRows
            Dim elt As cFichier = listcFichier.Where(Function(p) p.IndiceLivraison = CInt(SelRow.Cells(DGV_Listing_IndiceLivraison.Index).Value)).First()
            elt.Id_Camion = -1
            EcritureLog(vbTab & "element:")

            EcritureLog(vbTab & elt.NomClient)
            EcritureLog(vbTab & elt.IntituleAdresse)
            EcritureLog(vbTab & elt.Ville)
        Next

        For Each row As DataGridViewRow In DGV_Listing.Rows
            Dim elt As cFichier = row.Tag
            elt.iOrdre = row.Index
        Next

        frm.AffichageListingSecteur()
        Affichage()
        EcritureLog("SupprimerToolStripMenuItem_Click: Fin")
    End Sub

#End Region

    Private Sub AffichageLigne(elt As cFichier)
        ' A row is added with multi-line text cells. `IntituleAdresse` is left out when it equals
        ' the client name, which leaves an empty middle line.
        Dim index As Integer = DGV_Listing.Rows.Add(New Object() {elt.ZoneRegroupement & vbNewLine & elt.ZoneLiv, "" & elt.NumCli & " " & elt.NomClient & vbNewLine & IIf(elt.IntituleAdresse <> elt.NomClient, elt.IntituleAdresse, "") & vbNewLine & elt.Accessibilite, elt.Adresse1 & vbNewLine & elt.Adresse2 & vbNewLine & elt.CodePostal & " " & elt.Ville, elt.TypeAdresse, elt.IndiceCamion, elt.IndiceLivraison, elt.Livraison_Info, elt.Semaine_Livraison})

        If elt.TypeAdresse = "AdrChant" Then

            DGV_Listing.Rows(index).Cells(DGV_Listing_ZoneRegroupement_ZoneLiv.Index).Style.BackColor = Color.Orange
            ' `SelectionBackColor` is set as well, so site addresses stay orange while the row is
            ' selected.
            DGV_Listing.Rows(index).Cells(DGV_Listing_ZoneRegroupement_ZoneLiv.Index).Style.SelectionBackColor = Color.Orange
        End If
        ' Both spellings of the carrier-only restriction mark the client cell yellow.
        If elt.Accessibilite = "PORTEUR UNIQUEMENT" Or elt.Accessibilite = "Porteur" Then

            DGV_Listing.Rows(index).Cells(DGV_Listing_NomClient.Index).Style.BackColor = Color.Yellow
            DGV_Listing.Rows(index).Cells(DGV_Listing_NomClient.Index).Style.SelectionBackColor = Color.Yellow
        End If

        ' Quantities of zero are shown as "-" to keep the four lines readable.
        Dim sPvc As String = "CHA: " & IIf(elt.QteChassisCompletPvc <> 0, elt.QteChassisCompletPvc, "-") & vbNewLine &
                "DOR: " & IIf(elt.QteDormantSeulPvc <> 0, elt.QteDormantSeulPvc, "-") & vbNewLine &
                "OUV: " & IIf(elt.QteOuvrantPvc <> 0, elt.QteOuvrantPvc, "-") & vbNewLine &
                "VIT: " & IIf(elt.QteVitragePvc <> 0, elt.QteVitragePvc, "-")
        DGV_Listing.Rows(index).Cells(DGV_Listing_PVC1.Index).Value = sPvc

        ' A complete frame counts as two places and a sash as one: 3 frames and 5 sashes give 11
        ' places.
        Dim iPlacesPvc As Integer = elt.QteChassisCompletPvc * 2 + elt.QteOuvrantPvc

        Dim sAlu As String = "CHA: " & IIf(elt.QteChassisCompletAlu <> 0, elt.QteChassisCompletAlu, "-") & vbNewLine &
                             "DOR: " & IIf(elt.QteDormantSeulAlu <> 0, elt.QteDormantSeulAlu, "-") & vbNewLine &
                             "OUV: " & IIf(elt.QteOuvrantAlu <> 0, elt.QteOuvrantAlu, "-") & vbNewLine &
                             "VIT: " & IIf(elt.QteVitrageAlu <> 0, elt.QteVitrageAlu, "-")
        DGV_Listing.Rows(index).Cells(DGV_Listing_ALU.Index).Value = sAlu

        Dim iPlacesAlu As Integer = elt.QteChassisCompletAlu * 2 + elt.QteOuvrantAlu

        DGV_Listing.Rows(index).Cells(DGV_Listing_LgMaxDormant.Index).Value = elt.lgMax_Dormant
        ' The label `Tag` keeps the largest `lgMax_Dormant` seen since `Affichage` last reset it
        ' to 0.
        If elt.lgMax_Dormant > lbl_Dormant_LgMaxDormant.Tag Then
            lbl_Dormant_LgMaxDormant.Tag = elt.lgMax_Dormant
        End If

        ' Places and glazing are each rounded up to whole pallets of 10 for PVC and of 8 for
        ' aluminium. For example, 11 PVC places and 12 glazing units give 2 + 2 = 4 pallets.
        Dim iNbrPaletPvc As Integer = (iPlacesPvc \ 10) + IIf((iPlacesPvc Mod 10 <> 0), 1, 0) + (elt.QteVitragePvc \ 10) + IIf((elt.QteVitragePvc Mod 10 <> 0), 1, 0)
        Dim iNbrPaletAlu As Integer = (iPlacesAlu \ 8) + IIf((iPlacesAlu Mod 8 <> 0), 1, 0) + (elt.QteVitrageAlu \ 8) + IIf((elt.QteVitrageAlu Mod 8 <> 0), 1, 0)
        Dim iDormantStand As Integer = elt.QteDormantSeulPvc
        Dim iDormantStandAlu As Integer = elt.QteDormantSeulAlu
        Dim tPvcRecap As String = "PAL: " & iNbrPaletPvc & vbNewLine & "DORMANT: " & iDormantStand
        DGV_Listing.Rows(index).Cells(DGV_Listing_RecapPvc.Index).Value = tPvcRecap
        Dim tAluRecap As String = "PAL: " & iNbrPaletAlu & vbNewLine & "DORMANT: " & iDormantStandAlu
        DGV_Listing.Rows(index).Cells(DGV_Listing_RecapAlu.Index).Value = tAluRecap

        Dim strVol As String = "VOL:" & elt.QteVolet
        DGV_Listing.Rows(index).Cells(DGV_Listing_Volet.Index).Value = strVol
        Dim strBois As String = "BOIS:" & elt.QteBois
        DGV_Listing.Rows(index).Cells(DGV_Listing_Bois1.Index).Value = strBois
        Dim strPor As String = "POR:" & elt.QtePor
        DGV_Listing.Rows(index).Cells(DGV_Listing_Por.Index).Value = strPor

        ' The label tags hold running totals for the truck. They grow with each row, so they are
        ' correct only if `Affichage` zeroed them before the first row.
        lbl_Palette_Pvc1.Tag += iNbrPaletPvc
        lbl_Dormant_Pvc.Tag += iDormantStand
        lbl_Palette_Alu.Tag += iNbrPaletAlu
        lbl_Dormant_Alu.Tag += iDormantStandAlu

        lbl_Palette_Pvc1.Text = "Palette Pvc: " & lbl_Palette_Pvc1.Tag
        lbl_Dormant_Pvc.Text = "Dormant Pvc: " & lbl_Dormant_Pvc.Tag
        lbl_Palette_Alu.Text = "Palette Alu: " & lbl_Palette_Alu.Tag
        lbl_Dormant_Alu.Text = "Dormant Alu: " & lbl_Dormant_Alu.Tag

        lbl_Volet.Tag += elt.QteVolet
        lbl_Volet.Text = "Volet: " & lbl_Volet.Tag
        lbl_Bois.Tag += elt.QteBois
        lbl_Bois.Text = "Bois: " & lbl_Bois.Tag
        lbl_Por.Tag += elt.QtePor
        lbl_Por.Text = "Por: " & lbl_Por.Tag


        ' Shutters are counted on the running truck total: 19 make a pallet, and a remainder of 10
        ' or more counts as one more pallet. For example, 45 shutters give 2 pallets with a
        ' remainder of 7.
        Dim iVoletPal As Integer = (lbl_Volet.Tag \ 19) + IIf(lbl_Volet.Tag Mod 19 >= 10, 1, 0)
        Dim iVoletVrac As Integer

        ' A remainder of 1–9 is reported as 1, 2 or 3 loose units, in groups of three (1–3, 4–6,
        ' 7–9). A remainder of 7 gives 3 loose units, and 0 or 10–18 give none.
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

        ' The row keeps its delivery object, which the drag-and-drop and delete handlers read back
        ' to set `iOrdre`.
        DGV_Listing.Rows(index).Tag = elt

        ' The truck's pallet figure adds PVC and aluminium pallets to the shutter pallets computed
        ' from the total so far.
        lbl_Palette_Camion.Text = "Pal: " & (CInt(lbl_Palette_Pvc1.Tag) + CInt(lbl_Palette_Alu.Tag) + iVoletPal)
        lbl_Dormant_Camion.Text = "Dor: " & (CInt(lbl_Dormant_Pvc.Tag) + CInt(lbl_Dormant_Alu.Tag)) & "   Volet:" & iVoletVrac
        lbl_Dormant_LgMaxDormant.Text = "Lg Max: " & lbl_Dormant_LgMaxDormant.Tag

    End Sub
    Public Sub Affichage()
        ' Every total and its label is reset first, because `AffichageLigne` only adds to these
        ' tags.
        lbl_Palette_Pvc1.Tag = 0
        lbl_Palette_Pvc1.Text = "Palette Pvc: " & lbl_Palette_Pvc1.Tag
        lbl_Dormant_Pvc.Tag = 0
        lbl_Dormant_Pvc.Text = "Dormant Pvc: " & lbl_Dormant_Pvc.Tag
        lbl_Palette_Alu.Tag = 0
        lbl_Palette_Alu.Text = "Palette Alu: " & lbl_Palette_Alu.Tag
        lbl_Dormant_Alu.Tag = 0
        lbl_Dormant_Alu.Text = "Dormant Alu: " & lbl_Dormant_Alu.Tag
        lbl_Bois.Tag = 0
        lbl_Bois.Text = "Bois: " & lbl_Bois.Tag
        lbl_Por.Tag = 0
        lbl_Por.Text = "Por: " & lbl_Por.Tag
        lbl_Volet.Tag = 0
        lbl_Volet.Text = "Volet: " & lbl_Volet.Tag
        lbl_VoletRecap.Text = ""
        lbl_Palette_Camion.Text = "Palette: 0"
        lbl_Dormant_Camion.Text = "Dormant: 0  Vrac Volet: 0"
        lbl_Dormant_LgMaxDormant.Tag = 0
        lbl_Dormant_LgMaxDormant.Text = "Lg Max: " & lbl_Dormant_LgMaxDormant.Tag

        DGV_Listing.Rows.Clear()
        ' The latest departure and loading dates of the truck's deliveries are tracked from this
        ' starting value.
        Dim MaxJourDepart As Date = "01/01/1900"
        Dim MaxJourCharge As Date = "01/01/1900"


        ' Only deliveries assigned to this truck are shown, sorted by the `iOrdre` set by earlier
        ' drags and deletions.
        For Each elt As cFichier In listcFichier.Where(Function(p) p.Id_Camion = Indice).OrderBy(Function(p) p.iOrdre).ToList()
            AffichageLigne(elt)

            Dim dDepart As Date = elt.JourDepart
            Dim dChargement As Date = elt.JourChargement
            If DateTime.Compare(dDepart, MaxJourDepart) > 0 Then MaxJourDepart = dDepart
            If DateTime.Compare(dChargement, MaxJourCharge) > 0 Then MaxJourCharge = dChargement
        Next

        ' With no delivery, or none later than the starting value, both dates fall back to the
        ' current time.
        If DateTime.Compare(MaxJourDepart, "01/01/1900") = 0 Then MaxJourDepart = Now()
        If DateTime.Compare(MaxJourCharge, "01/01/1900") = 0 Then MaxJourCharge = Now()

        txt_DepartCamion.Text = MaxJourDepart
        txt_DateChargement.Text = MaxJourCharge

        ' The parent's caption becomes the final truck name followed by the latest departure date
        ' as two-digit day, two-digit month and four-digit year. `NomCamion` takes the same text.
        Me.Parent.Text = lbl_NomCamionFinal.Text & DatePart(DateInterval.Day, MaxJourDepart).ToString("00") & DatePart(DateInterval.Month, MaxJourDepart).ToString("00") & DatePart(DateInterval.Year, MaxJourDepart).ToString("0000")
        Me.NomCamion = Me.Parent.Text

    End Sub

    Public NomCamion As String




    Public SemaineLivraison As String

    Private Sub lbl_Bois_Click(sender As Object, e As EventArgs) Handles lbl_Bois.Click

    End Sub
End Class
