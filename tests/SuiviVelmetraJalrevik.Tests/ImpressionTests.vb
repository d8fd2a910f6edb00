Public Class ImpressionTests
    ''' <summary>
    ''' Pages of the last print; a print that asks for more than ten is stopped at the tenth.
    ''' </summary>
    Private pages As Integer

    ''' <summary>
    ''' Runs a print button, answers its dialog with the default printer, the PDF printer set up by
    ''' stubs/imprimante-pdf.sh, and returns the text of the PDF it writes into $HOME/PDF.
    ''' </summary>
    Private Function Imprimer(f As FPrincipal, handler As String, document As Printing.PrintDocument) As String
        ' Mono draws each hundredth of an inch as a point, which cuts the right quarter of the page:
        ' the page printed on is widened to match, and the layout keeps the bounds of the A4 page.
        Dim a4 As Printing.PaperSize = document.DefaultPageSettings.PaperSize
        document.DefaultPageSettings.PaperSize = New Printing.PaperSize("Surface", a4.Width * 100 \ 72, a4.Height * 100 \ 72)
        AddHandler document.QueryPageSettings, Sub(s, e) e.PageSettings.PaperSize = a4
        pages = 0
        AddHandler document.PrintPage, Sub(s, e)
                                           pages += 1
                                           If pages = 10 Then e.HasMorePages = False
                                       End Sub
        Dim dossier As String = System.IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim avant As String() = If(System.IO.Directory.Exists(dossier), System.IO.Directory.GetFiles(dossier, "*.pdf"), {})
        RepondreBouton("OK")
        Clic(f, handler)
        Dim limite As Date = Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(500)
            If System.IO.Directory.Exists(dossier) Then
                For Each pdf As String In System.IO.Directory.GetFiles(dossier, "*.pdf").Except(avant)
                    Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim texte As String = p.StandardOutput.ReadToEnd
                    p.WaitForExit()
                    If p.ExitCode = 0 AndAlso texte.Trim <> "" Then Return texte
                Next
            End If
        Loop While Now < limite
        Throw New TimeoutException("Aucun PDF dans " & dossier)
    End Function

    <Fact>
    Public Sub FeuillesCamions_ParDateDeChargement()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        DeuxCamions(f)
        Dim texte As String = Imprimer(f, "btn_Impression_Click", f.PrintDocument1)
        ' Truck A, second tab, loads on the 16th and truck B on the 17th.
        Dim a As Integer = texte.IndexOf("Camion: Camion A")
        Dim b As Integer = texte.IndexOf("Camion: Camion B")
        Assert.InRange(a, 0, b)
        Dim camionA As String = texte.Substring(a, b - a)
        Dim camionB As String = texte.Substring(b)
        Assert.Contains("Jour Chargement: Mercredi 16/12/2026 06:00", camionA)
        Assert.Matches("Pal: 7 +DT: 3 +VR:23 +Bois:1 +Por:1 +Lg Max: 2400", camionA)
        Assert.Matches("VR:2\s", camionB)
        Assert.Matches("(?s)1\) C001 MARTIN BATIMENT.*2\) C002 DUPONT", camionA)
        Assert.Matches("(?s)1\) C003 LEROY MENUISERIE.*2\) C004 BERNARD", camionB)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ListeParZone_SommesEtLongueurMax()
        Dim f As FPrincipal = Demarrer()
        LireExport(f)
        Dim texte As String = Imprimer(f, "btn_ImpressionZone_Click", f.PrintDocument2)
        Assert.Contains("Semaine: 51", texte)
        ' Zone 12 gathers 12.7 and 12.3: 3 alu and 3 PVC pallets, the longest frame 2400.
        Assert.Matches("Zone : 12 .*Pal: 6 .*Lg Max: 2400", texte)
        Assert.Matches("(?s)Zone : 12 .*12\.7 01000 BOURG EN BRESSE.*12\.3 44000 NANTES.*Zone : 30 ", texte)
        Assert.Matches("Zone : 30 .*Pal: 2 .*Lg Max: 3000", texte)
        Assert.Matches("(?s)Zone : 30 .*30\.1 08000 CHARLEVILLE.*30\.1 75001 PARIS", texte)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub PlusLongQuUnePage_ImpressionFinie()
        Dim f As FPrincipal = Demarrer()
        ' An export file of 100 deliveries in zone 40.1, more than one page holds.
        Dim chemin As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Dim lignes As New List(Of String) From {"<ExportJalrevik>", "<IndiceCamion>3000</IndiceCamion>", "<SemaineLivraison>51</SemaineLivraison>"}
        For i As Integer = 1 To 100
            lignes.AddRange({"<Adresse>", "<IndiceLivraison>" & 500 + i & "</IndiceLivraison>", "<ZoneLiv>40.1</ZoneLiv>", "<JourChargement>16/12/2026 06:00:00</JourChargement>",
                             "<JourDepart>17/12/2026 07:00:00</JourDepart>", "<NomClient>CLIENT " & i & "</NomClient>", "<CodePostal>" & 40000 + i & "</CodePostal>", "</Adresse>"})
        Next
        lignes.Add("</ExportJalrevik>")
        System.IO.File.WriteAllLines(chemin, lignes)
        RepondreBouton("Open", chemin)
        Clic(f, "TSMI_LectureFichierExportVelmetra_Click")
        ' The zone goes on over a second page.
        Dim texte As String = Imprimer(f, "btn_ImpressionZone_Click", f.PrintDocument2)
        Assert.Equal(2, pages)
        Assert.Matches("40\.1 40100 +- +CLIENT 100", texte)
        ' A truck taller than a page is printed on one.
        NouveauCamion(f, "Camion L", "40.1")
        f.DGV_ListingLieuLivraison.SelectAll()
        Clic(f, "TSMI_Ajouter_Click")
        texte = Imprimer(f, "btn_Impression_Click", f.PrintDocument1)
        Assert.Equal(1, pages)
        Assert.Matches("1\) +CLIENT 1 -", texte)
        f.Dispose()
    End Sub
End Class
