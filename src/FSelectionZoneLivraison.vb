''' <summary>
''' Form that lists the ZoneLiv values from the shared listcFichier for the idcamion given to the
''' constructor, plus entries whose Id_Camion is -1. Entries that already match idcamion start
''' checked. On validation, the checked ZoneLiv values are written into the lbl_Zone label of the
''' UserControl1 passed in. The constructor stores both values before InitializeComponent, so they
''' are set by the time Load builds the list.
''' </summary>
Public Class FSelectionZoneLivraison
    Dim idcamion As Integer
    Dim UC As UserControl1
    Private Sub FSelectionZoneLivraison_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsNothing(listcFichier) Then
            Exit Sub
        Else
            ' Distinct on an anonymous type with Key fields compares by value. A ZoneLiv tied to
            ' both idcamion and -1 therefore shows up twice, once checked and once not.
            For Each item As Object In listcFichier.Where(Function(p) p.Id_Camion = idcamion Or p.Id_Camion = -1).OrderBy(Function(p) p.ZoneRegroupement).ThenBy(Function(p) p.ZoneLiv).Select(Function(p) New With {Key p.ZoneLiv, Key p.Id_Camion, Key p.ZoneRegroupement}).Distinct.ToList
                If item.Id_Camion = idcamion Then
                    CheckedListBox1.Items.Add("ZR: " & item.ZoneRegroupement & vbTab & item.ZoneLiv, True)
                Else
                    CheckedListBox1.Items.Add("ZR: " & item.ZoneRegroupement & vbTab & item.ZoneLiv)
                End If
            Next
        End If
    End Sub
    Sub New(_idcamion As Integer, _UC As UserControl1)
        idcamion = _idcamion
        UC = _UC
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub btn_Annuler_Click(sender As Object, e As EventArgs) Handles btn_Annuler.Click
        Me.Close()
    End Sub

    Private Sub btn_Valider_Click(sender As Object, e As EventArgs) Handles btn_Valider.Click
        Dim str As String = ""
        For Each it As String In CheckedListBox1.CheckedItems
            ' Each item reads "ZR: <group><tab><zone>", so element 1 of the tab split is the
            ' ZoneLiv. Zones are joined with CRLF, for example "A" and "B" become "A" CRLF "B".
            str &= IIf(str <> "", vbCrLf, "") & Split(it, vbTab)(1)
        Next
        ' This replaces the label text outright, so validating with nothing checked leaves it
        ' empty.
        UC.lbl_Zone.Text = str
        Me.Close()
    End Sub
End Class
