<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSelectionZoneLivraison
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
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.btn_Annuler = New System.Windows.Forms.Button()
        Me.btn_Valider = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(223, 364)
        Me.CheckedListBox1.TabIndex = 0
        '
        'btn_Annuler
        '
        Me.btn_Annuler.BackgroundImage = My.Resources.Resources.Annulation
        Me.btn_Annuler.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Annuler.Location = New System.Drawing.Point(141, 382)
        Me.btn_Annuler.Name = "btn_Annuler"
        Me.btn_Annuler.Size = New System.Drawing.Size(51, 47)
        Me.btn_Annuler.TabIndex = 5
        Me.btn_Annuler.UseVisualStyleBackColor = True
        '
        'btn_Valider
        '
        Me.btn_Valider.BackgroundImage = My.Resources.Resources.Validation1
        Me.btn_Valider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Valider.Location = New System.Drawing.Point(54, 382)
        Me.btn_Valider.Name = "btn_Valider"
        Me.btn_Valider.Size = New System.Drawing.Size(51, 47)
        Me.btn_Valider.TabIndex = 4
        Me.btn_Valider.UseVisualStyleBackColor = True
        '
        'FSelectionZoneLivraison
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 450)
        Me.Controls.Add(Me.btn_Annuler)
        Me.Controls.Add(Me.btn_Valider)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Name = "FSelectionZoneLivraison"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FSelectionZoneLivraison"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents btn_Annuler As Button
    Friend WithEvents btn_Valider As Button
End Class
