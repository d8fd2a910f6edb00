<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FNomCamion
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txt_NomCamion = New System.Windows.Forms.TextBox()
        Me.btn_Annuler = New System.Windows.Forms.Button()
        Me.btn_Valider = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_NomCamion
        '
        Me.txt_NomCamion.Location = New System.Drawing.Point(12, 12)
        Me.txt_NomCamion.Name = "txt_NomCamion"
        Me.txt_NomCamion.Size = New System.Drawing.Size(223, 20)
        Me.txt_NomCamion.TabIndex = 0
        '
        'btn_Annuler
        '
        Me.btn_Annuler.BackgroundImage = My.Resources.Resources.Annulation
        Me.btn_Annuler.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Annuler.Location = New System.Drawing.Point(141, 44)
        Me.btn_Annuler.Name = "btn_Annuler"
        Me.btn_Annuler.Size = New System.Drawing.Size(51, 47)
        Me.btn_Annuler.TabIndex = 2
        Me.btn_Annuler.UseVisualStyleBackColor = True
        '
        'btn_Valider
        '
        Me.btn_Valider.BackgroundImage = My.Resources.Resources.Validation1
        Me.btn_Valider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Valider.Location = New System.Drawing.Point(54, 44)
        Me.btn_Valider.Name = "btn_Valider"
        Me.btn_Valider.Size = New System.Drawing.Size(51, 47)
        Me.btn_Valider.TabIndex = 1
        Me.btn_Valider.UseVisualStyleBackColor = True
        '
        'FNomCamion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 103)
        Me.Controls.Add(Me.btn_Annuler)
        Me.Controls.Add(Me.btn_Valider)
        Me.Controls.Add(Me.txt_NomCamion)
        Me.Name = "FNomCamion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FNomCamion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_NomCamion As TextBox
    Friend WithEvents btn_Annuler As Button
    Friend WithEvents btn_Valider As Button
End Class
