Partial Class frm_ItkExample
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.NumericUpDown_ProtectionCulture_AutresIft.Location = New System.Drawing.Point(5, 403)
        Me.NumericUpDown_ProtectionCulture_AutresIft.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_AutresIft.Name = "NumericUpDown_ProtectionCulture_AutresIft"
        Me.NumericUpDown_ProtectionCulture_AutresIft.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_AutresIft.TabIndex = 34
        '
        'NumericUpDown_ProtectionCulture_fongicidesCharges
        '
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Enabled = False
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Location = New System.Drawing.Point(5, 362)
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Name = "NumericUpDown_ProtectionCulture_fongicidesCharges"
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.TabIndex = 33
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_ProtectionCulture_fongicidesNombrePassages
        '
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.Location = New System.Drawing.Point(5, 306)
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.Name = "NumericUpDown_ProtectionCulture_fongicidesNombrePassages"
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages.TabIndex = 32
        '
        'NumericUpDown_ProtectionCulture_fongicidesIft
        '
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Location = New System.Drawing.Point(5, 283)
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Name = "NumericUpDown_ProtectionCulture_fongicidesIft"
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_fongicidesIft.TabIndex = 31
        '
        'NumericUpDown_ProtectionCulture_InsecticidesCharges
        '
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Enabled = False
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Location = New System.Drawing.Point(5, 245)
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Name = "NumericUpDown_ProtectionCulture_InsecticidesCharges"
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.TabIndex = 30
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_ProtectionCulture_InsecticidesNombrePassages
        '
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.Location = New System.Drawing.Point(5, 188)
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.Name = "NumericUpDown_ProtectionCulture_InsecticidesNombrePassages"
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages.TabIndex = 29
        '
        'NumericUpDown_ProtectionCulture_InsecticidesIft
        '
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Location = New System.Drawing.Point(5, 165)
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Name = "NumericUpDown_ProtectionCulture_InsecticidesIft"
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft.TabIndex = 28
        '
        'NumericUpDown_ProtectionCulture_HerbicidesCharges
        '
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Enabled = False
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Location = New System.Drawing.Point(5, 124)
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Name = "NumericUpDown_ProtectionCulture_HerbicidesCharges"
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.TabIndex = 27
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_ProtectionCulture_HerbicidesNombrePassages
        '
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.Location = New System.Drawing.Point(5, 69)
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.Name = "NumericUpDown_ProtectionCulture_HerbicidesNombrePassages"
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages.TabIndex = 26
        '
        'NumericUpDown_ProtectionCulture_HerbicidesIft
        '
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Location = New System.Drawing.Point(5, 46)
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Name = "NumericUpDown_ProtectionCulture_HerbicidesIft"
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft.TabIndex = 25
        '
        'GroupBoxCBRecoltePluriAnnuelle
        '
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.Button_RecoltPluriAnnuelle_Delrecolte)
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.TabControl_RecoltPluriAnnuelle_Recoltes)
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.Button_RecoltPluriAnnuelle_Addrecolte)
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches)
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin)
        Me.GroupBoxCBRecoltePluriAnnuelle.Controls.Add(Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage)
        Me.GroupBoxCBRecoltePluriAnnuelle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBRecoltePluriAnnuelle.Location = New System.Drawing.Point(1627, 305)
        Me.GroupBoxCBRecoltePluriAnnuelle.Name = "GroupBoxCBRecoltePluriAnnuelle"
        Me.GroupBoxCBRecoltePluriAnnuelle.Size = New System.Drawing.Size(187, 244)
        Me.GroupBoxCBRecoltePluriAnnuelle.TabIndex = 11
        Me.GroupBoxCBRecoltePluriAnnuelle.TabStop = False
        Me.GroupBoxCBRecoltePluriAnnuelle.Text = "Récolte culture pluri-annuelle :"
        '
        'Button_RecoltPluriAnnuelle_Delrecolte
        '
        Me.Button_RecoltPluriAnnuelle_Delrecolte.Image = Global.CalculateurAlsaren.My.Resources.Resources.del
        Me.Button_RecoltPluriAnnuelle_Delrecolte.Location = New System.Drawing.Point(83, 92)
        Me.Button_RecoltPluriAnnuelle_Delrecolte.Name = "Button_RecoltPluriAnnuelle_Delrecolte"
        Me.Button_RecoltPluriAnnuelle_Delrecolte.Size = New System.Drawing.Size(32, 32)
        Me.Button_RecoltPluriAnnuelle_Delrecolte.TabIndex = 47
        Me.Button_RecoltPluriAnnuelle_Delrecolte.TabStop = False
        Me.Button_RecoltPluriAnnuelle_Delrecolte.UseVisualStyleBackColor = True
        '
        'TabControl_RecoltPluriAnnuelle_Recoltes
        '
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.Controls.Add(Me.TabPage1)
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.Location = New System.Drawing.Point(6, 127)
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.Name = "TabControl_RecoltPluriAnnuelle_Recoltes"
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.SelectedIndex = 0
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.Size = New System.Drawing.Size(146, 110)
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.TabIndex = 42
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency)
        Me.TabPage1.Controls.Add(Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe)
        Me.TabPage1.Controls.Add(Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee)
        Me.TabPage1.Controls.Add(Me.NumericUpDown_RecoltPluriAnnuelle_Rendement)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(138, 82)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency
        '
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Location = New System.Drawing.Point(3, 30)
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Name = "NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency"
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency.TabIndex = 51
        '
        'Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe
        '
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.AutoSize = True
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.Location = New System.Drawing.Point(89, 34)
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.Name = "Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe"
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.TabIndex = 50
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe.Text = "%"
        '
        'ComboBox_RecoltPluriAnnuelle_EspeceRecoltee
        '
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.FormattingEnabled = True
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Location = New System.Drawing.Point(3, 6)
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Name = "ComboBox_RecoltPluriAnnuelle_EspeceRecoltee"
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.TabIndex = 49
        '
        'NumericUpDown_RecoltPluriAnnuelle_Rendement
        '
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.DecimalPlaces = 1
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Location = New System.Drawing.Point(3, 57)
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Name = "NumericUpDown_RecoltPluriAnnuelle_Rendement"
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement.TabIndex = 48
        '
        'Button_RecoltPluriAnnuelle_Addrecolte
        '
        Me.Button_RecoltPluriAnnuelle_Addrecolte.Image = Global.CalculateurAlsaren.My.Resources.Resources.add
        Me.Button_RecoltPluriAnnuelle_Addrecolte.Location = New System.Drawing.Point(49, 92)
        Me.Button_RecoltPluriAnnuelle_Addrecolte.Name = "Button_RecoltPluriAnnuelle_Addrecolte"
        Me.Button_RecoltPluriAnnuelle_Addrecolte.Size = New System.Drawing.Size(32, 32)
        Me.Button_RecoltPluriAnnuelle_Addrecolte.TabIndex = 46
        Me.Button_RecoltPluriAnnuelle_Addrecolte.TabStop = False
        Me.Button_RecoltPluriAnnuelle_Addrecolte.UseVisualStyleBackColor = True
        '
        'NumericUpDown_RecoltPluriAnnuelle_NombreFauches
        '
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.DecimalPlaces = 1
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.Location = New System.Drawing.Point(13, 18)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.Name = "NumericUpDown_RecoltPluriAnnuelle_NombreFauches"
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches.TabIndex = 45
        '
        'NumericUpDown_RecoltPluriAnnuelle_NombreFoin
        '
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.DecimalPlaces = 1
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.Location = New System.Drawing.Point(13, 42)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.Name = "NumericUpDown_RecoltPluriAnnuelle_NombreFoin"
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin.TabIndex = 46
        '
        'NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage
        '
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.DecimalPlaces = 1
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.Location = New System.Drawing.Point(13, 66)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.Name = "NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage"
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage.TabIndex = 47
        '
        'GroupBoxCBObservations
        '
        Me.GroupBoxCBObservations.Controls.Add(Me.RichTextBox_Observations)
        Me.GroupBoxCBObservations.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBObservations.Location = New System.Drawing.Point(1627, 555)
        Me.GroupBoxCBObservations.Name = "GroupBoxCBObservations"
        Me.GroupBoxCBObservations.Size = New System.Drawing.Size(187, 136)
        Me.GroupBoxCBObservations.TabIndex = 10
        Me.GroupBoxCBObservations.TabStop = False
        Me.GroupBoxCBObservations.Text = "Observations :"
        '
        'RichTextBox_Observations
        '
        Me.RichTextBox_Observations.Location = New System.Drawing.Point(5, 25)
        Me.RichTextBox_Observations.Name = "RichTextBox_Observations"
        Me.RichTextBox_Observations.Size = New System.Drawing.Size(142, 95)
        Me.RichTextBox_Observations.TabIndex = 49
        Me.RichTextBox_Observations.Text = ""
        '
        'GroupBoxCBRecolte
        '
        Me.GroupBoxCBRecolte.Controls.Add(Me.Button_Recolte_DelRecolte)
        Me.GroupBoxCBRecolte.Controls.Add(Me.Button_Recolte_AddRecolte)
        Me.GroupBoxCBRecolte.Controls.Add(Me.TabControl_Recolte_recoltes)
        Me.GroupBoxCBRecolte.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBRecolte.Location = New System.Drawing.Point(1627, 75)
        Me.GroupBoxCBRecolte.Name = "GroupBoxCBRecolte"
        Me.GroupBoxCBRecolte.Size = New System.Drawing.Size(187, 221)
        Me.GroupBoxCBRecolte.TabIndex = 9
        Me.GroupBoxCBRecolte.TabStop = False
        Me.GroupBoxCBRecolte.Text = "Récolte :"
        '
        'Button_Recolte_DelRecolte
        '
        Me.Button_Recolte_DelRecolte.Image = Global.CalculateurAlsaren.My.Resources.Resources.del
        Me.Button_Recolte_DelRecolte.Location = New System.Drawing.Point(83, 16)
        Me.Button_Recolte_DelRecolte.Name = "Button_Recolte_DelRecolte"
        Me.Button_Recolte_DelRecolte.Size = New System.Drawing.Size(32, 32)
        Me.Button_Recolte_DelRecolte.TabIndex = 45
        Me.Button_Recolte_DelRecolte.TabStop = False
        Me.Button_Recolte_DelRecolte.UseVisualStyleBackColor = True
        '
        'Button_Recolte_AddRecolte
        '
        Me.Button_Recolte_AddRecolte.Image = Global.CalculateurAlsaren.My.Resources.Resources.add
        Me.Button_Recolte_AddRecolte.Location = New System.Drawing.Point(49, 16)
        Me.Button_Recolte_AddRecolte.Name = "Button_Recolte_AddRecolte"
        Me.Button_Recolte_AddRecolte.Size = New System.Drawing.Size(32, 32)
        Me.Button_Recolte_AddRecolte.TabIndex = 44
        Me.Button_Recolte_AddRecolte.TabStop = False
        Me.Button_Recolte_AddRecolte.UseVisualStyleBackColor = True
        '
        'TabControl_Recolte_recoltes
        '
        Me.TabControl_Recolte_recoltes.Controls.Add(Me.TabPage2)
        Me.TabControl_Recolte_recoltes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_Recolte_recoltes.Location = New System.Drawing.Point(6, 50)
        Me.TabControl_Recolte_recoltes.Name = "TabControl_Recolte_recoltes"
        Me.TabControl_Recolte_recoltes.SelectedIndex = 0
        Me.TabControl_Recolte_recoltes.Size = New System.Drawing.Size(146, 163)
        Me.TabControl_Recolte_recoltes.TabIndex = 43
        Me.TabControl_Recolte_recoltes.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.NumericUpDown_Recolte_EspeceSemeeFrequency)
        Me.TabPage2.Controls.Add(Me.Label_Recolte_EspeceSemeeFrequencySpe)
        Me.TabPage2.Controls.Add(Me.ComboBox_Recolte_EspeceRecoltee)
        Me.TabPage2.Controls.Add(Me.NumericUpDown_Recolte_ExportationPaillesFrequency)
        Me.TabPage2.Controls.Add(Me.ComboBox_Recolte_ExportationPailles)
        Me.TabPage2.Controls.Add(Me.Label_Recolte_ExportationPaillesSpe)
        Me.TabPage2.Controls.Add(Me.ComboBox_Recolte_MaterielUtilise)
        Me.TabPage2.Controls.Add(Me.NumericUpDown_Recolte_Rendement)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(138, 135)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "TabPage"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'NumericUpDown_Recolte_EspeceSemeeFrequency
        '
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Location = New System.Drawing.Point(3, 30)
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Name = "NumericUpDown_Recolte_EspeceSemeeFrequency"
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency.TabIndex = 49
        '
        'Label_Recolte_EspeceSemeeFrequencySpe
        '
        Me.Label_Recolte_EspeceSemeeFrequencySpe.AutoSize = True
        Me.Label_Recolte_EspeceSemeeFrequencySpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Recolte_EspeceSemeeFrequencySpe.Location = New System.Drawing.Point(89, 34)
        Me.Label_Recolte_EspeceSemeeFrequencySpe.Name = "Label_Recolte_EspeceSemeeFrequencySpe"
        Me.Label_Recolte_EspeceSemeeFrequencySpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_Recolte_EspeceSemeeFrequencySpe.TabIndex = 48
        Me.Label_Recolte_EspeceSemeeFrequencySpe.Text = "%"
        '
        'ComboBox_Recolte_EspeceRecoltee
        '
        Me.ComboBox_Recolte_EspeceRecoltee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Recolte_EspeceRecoltee.FormattingEnabled = True
        Me.ComboBox_Recolte_EspeceRecoltee.Location = New System.Drawing.Point(3, 6)
        Me.ComboBox_Recolte_EspeceRecoltee.Name = "ComboBox_Recolte_EspeceRecoltee"
        Me.ComboBox_Recolte_EspeceRecoltee.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_Recolte_EspeceRecoltee.TabIndex = 47
        '
        'NumericUpDown_Recolte_ExportationPaillesFrequency
        '
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Location = New System.Drawing.Point(66, 78)
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Name = "NumericUpDown_Recolte_ExportationPaillesFrequency"
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.Size = New System.Drawing.Size(44, 21)
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency.TabIndex = 46
        '
        'Label_Recolte_ExportationPaillesSpe
        '
        Me.Label_Recolte_ExportationPaillesSpe.AutoSize = True
        Me.Label_Recolte_ExportationPaillesSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Recolte_ExportationPaillesSpe.Location = New System.Drawing.Point(116, 82)
        Me.Label_Recolte_ExportationPaillesSpe.Name = "Label_Recolte_ExportationPaillesSpe"
        Me.Label_Recolte_ExportationPaillesSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_Recolte_ExportationPaillesSpe.TabIndex = 45
        Me.Label_Recolte_ExportationPaillesSpe.Text = "%"
        '
        'NumericUpDown_Recolte_Rendement
        '
        Me.NumericUpDown_Recolte_Rendement.DecimalPlaces = 1
        Me.NumericUpDown_Recolte_Rendement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_Recolte_Rendement.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_Recolte_Rendement.Location = New System.Drawing.Point(3, 102)
        Me.NumericUpDown_Recolte_Rendement.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_Recolte_Rendement.Name = "NumericUpDown_Recolte_Rendement"
        Me.NumericUpDown_Recolte_Rendement.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_Recolte_Rendement.TabIndex = 44
        '
        'NumericUpDown_Recolte_NombrePassages
        '
        Me.NumericUpDown_Recolte_NombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_Recolte_NombrePassages.Location = New System.Drawing.Point(1515, 746)
        Me.NumericUpDown_Recolte_NombrePassages.Name = "NumericUpDown_Recolte_NombrePassages"
        Me.NumericUpDown_Recolte_NombrePassages.Size = New System.Drawing.Size(122, 21)
        Me.NumericUpDown_Recolte_NombrePassages.TabIndex = 41
        Me.NumericUpDown_Recolte_NombrePassages.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxCBIrrigation
        '
        Me.GroupBoxCBIrrigation.Controls.Add(Me.NumericUpDown_Irrigation_QuantiteEauApportee)
        Me.GroupBoxCBIrrigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBIrrigation.Location = New System.Drawing.Point(1627, 12)
        Me.GroupBoxCBIrrigation.Name = "GroupBoxCBIrrigation"
        Me.GroupBoxCBIrrigation.Size = New System.Drawing.Size(187, 61)
        Me.GroupBoxCBIrrigation.TabIndex = 8
        Me.GroupBoxCBIrrigation.TabStop = False
        Me.GroupBoxCBIrrigation.Text = "Irrigation :"
        '
        'NumericUpDown_Irrigation_QuantiteEauApportee
        '
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.Location = New System.Drawing.Point(5, 24)
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.Name = "NumericUpDown_Irrigation_QuantiteEauApportee"
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_Irrigation_QuantiteEauApportee.TabIndex = 41
        '
        'frm_ItkExample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1588, 865)
        Me.Controls.Add(Me.NumericUpDown_Recolte_NombrePassages)
        Me.Controls.Add(Me.LabelItkDescription)
        Me.Controls.Add(Me.GroupBoxCBRecoltePluriAnnuelle)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.GroupBoxCBRecolte)
        Me.Controls.Add(Me.GroupBoxCBProtectionCulture)
        Me.Controls.Add(Me.GroupBoxCBObservations)
        Me.Controls.Add(Me.GroupBoxCBFertilisation)
        Me.Controls.Add(Me.GroupBoxHarvestMultiAnnualCulture)
        Me.Controls.Add(Me.GroupBoxCBSemisCulturePrincipale)
        Me.Controls.Add(Me.GroupBoxCBIrrigation)
        Me.Controls.Add(Me.GroupBoxCBGestionInterculture)
        Me.Controls.Add(Me.GroupBoxYearCulture)
        Me.Controls.Add(Me.GroupBoxCultureProtection)
        Me.Controls.Add(Me.GroupBoxObservations)
        Me.Controls.Add(Me.GroupBoxHarvestCulture)
        Me.Controls.Add(Me.GroupBoxIrrigation)
        Me.Controls.Add(Me.GroupBoxFertilizer)
        Me.Controls.Add(Me.GroupBoxSemisPrincipalCulture)
        Me.Controls.Add(Me.GroupBoxIntermediateCultureManagement)
        Me.Name = "frm_ItkExample"
        Me.Text = "Elements de description d'un ITK"
        Me.GroupBoxIntermediateCultureManagement.ResumeLayout(False)
        Me.GroupBoxIntermediateCultureManagement.PerformLayout()
        Me.GroupBoxIntercultureSoilWork.ResumeLayout(False)
        Me.GroupBoxIntercultureSoilWork.PerformLayout()
        Me.GroupBoxIntercultureChimical.ResumeLayout(False)
        Me.GroupBoxIntercultureChimical.PerformLayout()
        Me.GroupBoxSemisPrincipalCulture.ResumeLayout(False)
        Me.GroupBoxSemisPrincipalCulture.PerformLayout()
        Me.GroupBoxFertilizer.ResumeLayout(False)
        Me.GroupBoxFertilizer.PerformLayout()
        Me.GroupBoxCultureProtection.ResumeLayout(False)
        Me.GroupBoxCultureProtection.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxIrrigation.ResumeLayout(False)
        Me.GroupBoxIrrigation.PerformLayout()
        Me.GroupBoxHarvestCulture.ResumeLayout(False)
        Me.GroupBoxHarvestCulture.PerformLayout()
        Me.GroupBoxObservations.ResumeLayout(False)
        Me.GroupBoxHarvestMultiAnnualCulture.ResumeLayout(False)
        Me.GroupBoxHarvestMultiAnnualCulture.PerformLayout()
        Me.GroupBoxYearCulture.ResumeLayout(False)
        Me.GroupBoxYearCulture.PerformLayout()
        Me.GroupBoxCBGestionInterculture.ResumeLayout(False)
        Me.GroupBoxCBGestionInterculture.PerformLayout()
        CType(Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBSemisCulturePrincipale.ResumeLayout(False)
        Me.TabControl_SemisCulturePrincipale_Semis.ResumeLayout(False)
        Me.SemisCulturePrincipale_Semis.ResumeLayout(False)
        Me.SemisCulturePrincipale_Semis.PerformLayout()
        CType(Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBFertilisation.ResumeLayout(False)
        CType(Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_MineraleCoutFertilisation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_MineraleNombreApports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBProtectionCulture.ResumeLayout(False)
        Me.GroupBoxCBProtectionCulture.PerformLayout()
        CType(Me.NumericUpDown_ProtectionCulture_BiologiqueCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresNombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresIft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesIft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesIft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesIft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBRecoltePluriAnnuelle.ResumeLayout(False)
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_Rendement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBObservations.ResumeLayout(False)
        Me.GroupBoxCBRecolte.ResumeLayout(False)
        Me.TabControl_Recolte_recoltes.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NumericUpDown_Recolte_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Recolte_ExportationPaillesFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Recolte_Rendement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Recolte_NombrePassages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCBIrrigation.ResumeLayout(False)
        CType(Me.NumericUpDown_Irrigation_QuantiteEauApportee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
