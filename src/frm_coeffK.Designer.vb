<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_coeffK
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RichTextBoxExplanationCalculCoeffK = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RichTextBoxExplanationCalculCoeffK
        '
        Me.RichTextBoxExplanationCalculCoeffK.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBoxExplanationCalculCoeffK.Name = "RichTextBoxExplanationCalculCoeffK"
        Me.RichTextBoxExplanationCalculCoeffK.Size = New System.Drawing.Size(510, 240)
        Me.RichTextBoxExplanationCalculCoeffK.TabIndex = 0
        Me.RichTextBoxExplanationCalculCoeffK.Text = ""
        '
        'frm_coeffK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 264)
        Me.Controls.Add(Me.RichTextBoxExplanationCalculCoeffK)
        Me.Name = "frm_coeffK"
        Me.Text = "Formule de calcul du Coeffient K :"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBoxExplanationCalculCoeffK As System.Windows.Forms.RichTextBox
End Class
