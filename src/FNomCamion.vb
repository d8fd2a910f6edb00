''' <summary>
''' Asks for a truck's name; validating writes it to the panel's label. For a new truck the zone
''' choice of the panel follows.
''' </summary>
Public Class FNomCamion
    Dim UC As UserControl1
    Dim bNouveauCamion As Boolean
    Sub New(_UC As UserControl1, _frm As FPrincipal, _idcamion As Integer, _bNouveauCamion As Boolean)
        UC = _UC
        bNouveauCamion = _bNouveauCamion
        ' This call is required by the designer.
        InitializeComponent()
        ' A renamed truck starts from its current name.
        If Not bNouveauCamion Then
            txt_NomCamion.Text = UC.lbl_NomCamionFinal.Text
        End If
    End Sub

    Private Sub btn_Annuler_Click(sender As Object, e As EventArgs) Handles btn_Annuler.Click
        Me.Close()
    End Sub

    Private Sub btn_Valider_Click(sender As Object, e As EventArgs) Handles btn_Valider.Click
        UC.lbl_NomCamionFinal.Text = txt_NomCamion.Text
        Me.Close()
        If bNouveauCamion Then
            UC.btn_RechercheZone.PerformClick()
        End If
    End Sub
End Class
