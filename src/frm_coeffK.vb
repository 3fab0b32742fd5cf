''' <summary>
''' Fills a rich text box with fixed French help text when the form loads. The text explains the
''' coefficient K in the seed cost formula (density × seed cost × K) and how K depends on the sowing
''' density and seed cost units, across four cases.
''' </summary>
Public Class frm_coeffK

    Private Sub frm_coeffK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every line but the last ends in vbCrLf, so the text has no trailing blank line.
        Dim toTypeInRichTextBox As String
        toTypeInRichTextBox = "------ Charges semences (en €/ha) = Densité*Coût semences* K ------" & vbCrLf
        toTypeInRichTextBox &= "Pour la valeur de K, actuellement dans les paramètres en dur dans l’outil il y a 4 principales possibilités (il y a peut-être des variantes pour c et d) :" & vbCrLf
        toTypeInRichTextBox &= "a. Si Unité de densité de semis = kg/ha, et Unité coût semences= €/kg" & vbCrLf
        toTypeInRichTextBox &= "      alors K = 1" & vbCrLf
        toTypeInRichTextBox &= "      Exemple: chanvre" & vbCrLf
        toTypeInRichTextBox &= "b. Si Unité de densité de semis = gr/m2, et Unité coût semences= €/kg" & vbCrLf
        ' For example, a thousand-grain weight of 45 g gives K = 45 / 100 = 0.45.
        toTypeInRichTextBox &= "      alors K = PMG (en g) /100" & vbCrLf
        toTypeInRichTextBox &= "      Exemple: blé" & vbCrLf
        toTypeInRichTextBox &= "c. Si Unité de densité de semis = gr/m2, et Unité coût semences= €/10^6 gr" & vbCrLf
        toTypeInRichTextBox &= "      alors K = 0.01" & vbCrLf
        toTypeInRichTextBox &= "      Exemple : colza de printemps" & vbCrLf
        toTypeInRichTextBox &= "d. Si Unité de densité de semis = gr/ha, et Unité coût semences= €/50000 gr" & vbCrLf
        toTypeInRichTextBox &= "      alors K = 1 / 50000" & vbCrLf
        toTypeInRichTextBox &= "      Exemple : maïs grain"

        ' Assigning Text replaces whatever the box held before.
        Me.RichTextBoxExplanationCalculCoeffK.Text = toTypeInRichTextBox

    End Sub
End Class
