Imports System.Globalization
Imports System.Reflection
Imports System.Threading

' The forms share Module1.listcFichier and Mono's X11 layer wants one UI thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Steps shared by the tests: the main form started as the program starts it, its private
''' handlers called as a click calls them, and the modal dialogs answered by a timer.
''' </summary>
Friend Module Aide
    Function Demarrer() As FPrincipal
        ' The export files' dates are French.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        listcFichier = Nothing
        Dim f As New FPrincipal
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Sub Clic(cible As Object, handler As String, Optional e As EventArgs = Nothing)
        cible.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cible, {cible, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs the action on the first shown form that matches, once it opens.
    ''' </summary>
    Sub Repondre(trouve As Func(Of Form, Boolean), action As Action(Of Form))
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso trouve(x))
                               If d IsNot Nothing Then
                                   t.Stop()
                                   action(d)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Clicks the button with this text in the next dialog of the runtime (message box, file or
    ''' print dialog) and returns at once.
    ''' </summary>
    Sub RepondreBouton(texte As String, Optional nomFichier As String = Nothing)
        Repondre(Function(d) d.GetType().Namespace = "System.Windows.Forms",
                 Sub(d)
                     If nomFichier IsNot Nothing Then
                         d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = nomFichier
                     End If
                     d.Controls.OfType(Of Button).First(Function(b) b.Text = texte).PerformClick()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Reads a copy of the sample export file through the menu; returns the copy's folder.
    ''' </summary>
    Function LireExport(f As FPrincipal) As String
        Dim dossier As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        System.IO.Directory.CreateDirectory(dossier)
        Dim chemin As String = System.IO.Path.Combine(dossier, "ExportJalrevikS2024-2417.xml")
        System.IO.File.Copy(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExportJalrevikS2024-2417.xml"), chemin)
        RepondreBouton("Open", chemin)
        Clic(f, "TSMI_LectureFichierExportVelmetra_Click")
        Return dossier
    End Function

    ''' <summary>
    ''' Creates a truck with the truck button, answering its name dialog and its zone choice.
    ''' </summary>
    Function NouveauCamion(f As FPrincipal, nom As String, ParamArray zones As String()) As UserControl1
        Repondre(Function(d) TypeOf d Is FNomCamion, Sub(d)
                                                          DirectCast(d, FNomCamion).txt_NomCamion.Text = nom
                                                          DirectCast(d, FNomCamion).btn_Valider.PerformClick()
                                                      End Sub)
        Repondre(Function(d) TypeOf d Is FSelectionZoneLivraison, Sub(d) Cocher(DirectCast(d, FSelectionZoneLivraison), zones))
        Clic(f, "btn_NouveauCamion_Click")
        Return f.TC_Affichage_UC.TabPages(f.TC_Affichage_UC.TabCount - 1).Controls(0)
    End Function

    Sub Cocher(d As FSelectionZoneLivraison, zones As String())
        For i As Integer = 0 To d.CheckedListBox1.Items.Count - 1
            d.CheckedListBox1.SetItemChecked(i, zones.Contains(Split(d.CheckedListBox1.Items(i), vbTab)(1)))
        Next
        d.btn_Valider.PerformClick()
    End Sub

    ''' <summary>
    ''' Double-clicks the row of a grid whose client cell holds this name.
    ''' </summary>
    Sub DoubleClic(cible As Object, handler As String, dgv As DataGridView, client As String)
        Dim ligne As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value).Contains(client))
        Clic(cible, handler, New DataGridViewCellMouseEventArgs(1, ligne.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)))
    End Sub

    ''' <summary>
    ''' Truck B (zone 30.1: LEROY, BERNARD) then truck A (zones 12.3 and 12.7: MARTIN, DUPONT), each
    ''' delivery assigned by a double-click; B's tab comes first, A loads first.
    ''' </summary>
    Function DeuxCamions(f As FPrincipal) As UserControl1()
        Dim b As UserControl1 = NouveauCamion(f, "Camion B", "30.1")
        DoubleClic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", f.DGV_ListingLieuLivraison, "LEROY")
        DoubleClic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", f.DGV_ListingLieuLivraison, "BERNARD")
        Dim a As UserControl1 = NouveauCamion(f, "Camion A", "12.3", "12.7")
        DoubleClic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", f.DGV_ListingLieuLivraison, "MARTIN")
        DoubleClic(f, "DGV_ListingLieuLivraison_CellMouseDoubleClick", f.DGV_ListingLieuLivraison, "DUPONT")
        Return {a, b}
    End Function

    ''' <summary>
    ''' First line of each row's client cell, in grid order.
    ''' </summary>
    Function Clients(dgv As DataGridView) As String()
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) Split(CStr(r.Cells(1).Value), vbCrLf)(0)).ToArray
    End Function
End Module
