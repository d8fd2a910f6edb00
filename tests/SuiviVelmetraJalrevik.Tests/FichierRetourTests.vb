''' <summary>
''' Checks the return file saved for the trucks, reading it back, and mailing it. Sauvegarder reads
''' a fresh copy of the sample export, builds the two trucks of DeuxCamions, and saves. The file is
''' written in the export's folder, named after its IndiceCamion 2417. The mail test captures
''' standard output, where the mail item's Display writes the message.
''' </summary>
Public Class FichierRetourTests
    Private Function Sauvegarder(f As FPrincipal) As String
        Dim dossier As String = LireExport(f)
        DeuxCamions(f)
        Clic(f, "TSMI_SauvegardeFichierRetour_Click")
        Return System.IO.Path.Combine(dossier, "ExportVelmetra-2417.xml")
    End Function

    <Fact>
    Public Sub Sauvegarde_TrajetsEtEtapesDansLOrdre()
        Dim f As FPrincipal = Demarrer()
        ' Tabs are stripped so that lines are compared without their indentation.
        Dim lignes = System.IO.File.ReadAllLines(Sauvegarder(f)).Select(Function(l) l.Replace(vbTab, ""))
        ' Trajets follow tab order, B then A. NomCamion is the tab text and NomChauffeur is the
        ' truck name. Several zones are joined with ";", and each Etape's Indice follows the truck
        ' grid's order.
        Assert.Equal({"<Velmetra>", "<IndiceCamion>2417</IndiceCamion>", "<SemaineLivraison>51</SemaineLivraison>", "<ListingCamion>",
                      "<Trajet>", "<NomCamion>Camion B18122026</NomCamion>", "<NomChauffeur>Camion B</NomChauffeur>", "<SemaineDepart>51</SemaineDepart>", "<DateDepart>18/12/2026 07:00:00</DateDepart>", "<Secteur>30.1</Secteur>",
                      "<Etape>", "<Indice>0</Indice>", "<IndiceLivraison>103</IndiceLivraison>", "<Accessibilite>SP</Accessibilite>", "</Etape>",
                      "<Etape>", "<Indice>1</Indice>", "<IndiceLivraison>104</IndiceLivraison>", "<Accessibilite></Accessibilite>", "</Etape>", "</Trajet>",
                      "<Trajet>", "<NomCamion>Camion A17122026</NomCamion>", "<NomChauffeur>Camion A</NomChauffeur>", "<SemaineDepart>51</SemaineDepart>", "<DateDepart>17/12/2026 07:00:00</DateDepart>", "<Secteur>12.3;12.7</Secteur>",
                      "<Etape>", "<Indice>0</Indice>", "<IndiceLivraison>101</IndiceLivraison>", "<Accessibilite>P</Accessibilite>", "</Etape>",
                      "<Etape>", "<Indice>1</Indice>", "<IndiceLivraison>102</IndiceLivraison>", "<Accessibilite>T</Accessibilite>", "</Etape>", "</Trajet>",
                      "</ListingCamion>", "</Velmetra>"}, lignes)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Relecture_CamionsReconstruits()
        Dim f As FPrincipal = Demarrer()
        ' The return file identifies stops only by IndiceLivraison, so the new form reads the
        ' export before reading the return file back.
        Dim chemin As String = Sauvegarder(f)
        f.Dispose()
        f = Demarrer()
        LireExport(f)
        RepondreBouton("Open", chemin)
        Clic(f, "TSMI_RelectureFichier_Click")
        Dim camions = f.TC_Affichage_UC.TabPages.Cast(Of TabPage).Select(Function(p) DirectCast(p.Controls(0), UserControl1)).ToArray
        Assert.Equal({"Camion B", "Camion A"}, camions.Select(Function(c) c.lbl_NomCamionFinal.Text))
        Assert.Equal({"30.1", "12.3" & vbCrLf & "12.7"}, camions.Select(Function(c) c.lbl_Zone.Text))
        Assert.Equal({"C003 LEROY MENUISERIE", "C004 BERNARD"}, Clients(camions(0).DGV_Listing))
        Assert.Equal({"C001 MARTIN BATIMENT", "C002 DUPONT"}, Clients(camions(1).DGV_Listing))
        Assert.Equal("Camion A17122026", f.TC_Affichage_UC.TabPages(1).Text)
        ' All four deliveries are on trucks again, so the listing is empty.
        Assert.Equal(0, f.DGV_ListingLieuLivraison.RowCount)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Mail_FichierRetourJoint()
        Dim f As FPrincipal = Demarrer()
        Dim chemin As String = Sauvegarder(f)
        Dim sortie As New System.IO.StringWriter
        Dim console As System.IO.TextWriter = System.Console.Out
        ' Output is restored in Finally, so a failing click does not leave standard output
        ' captured.
        System.Console.SetOut(sortie)
        Try
            Clic(f, "TSMI_EnvoieMail_Click")
        Finally
            System.Console.SetOut(console)
        End Try
        Dim message As String = sortie.ToString
        Assert.Contains("expedition@societe.example", message)
        Assert.Contains("responsable1@societe.example;responsable2@societe.example", message)
        Assert.Contains("Transfert Jalrevik", message)
        ' OutlookAttachments.Add refuses a missing file, so the path in the message shows that the
        ' saved file was attached. The expected path uses "/" as on the test machine.
        Assert.Contains(System.IO.Path.GetDirectoryName(chemin) & "/ExportVelmetra-2417.xml", message)
        f.Dispose()
    End Sub
End Class
