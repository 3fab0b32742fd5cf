Partial Class frm_ItkExample
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.TabIndex = 22
        '
        'NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency
        '
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Location = New System.Drawing.Point(67, 37)
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Name = "NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency"
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency.TabIndex = 21
        '
        'Label_IntercultureManagement_TravauxSolRouleauSpe
        '
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.AutoSize = True
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.Location = New System.Drawing.Point(127, 408)
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.Name = "Label_IntercultureManagement_TravauxSolRouleauSpe"
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.TabIndex = 20
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe.Text = "%"
        '
        'Label_IntercultureManagement_TravauxSolDecompactageSpe
        '
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.AutoSize = True
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.Location = New System.Drawing.Point(127, 384)
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.Name = "Label_IntercultureManagement_TravauxSolDecompactageSpe"
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.TabIndex = 18
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe.Text = "%"
        '
        'Label_IntercultureManagement_TravauxSolLabourSpe
        '
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.AutoSize = True
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.Location = New System.Drawing.Point(127, 338)
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.Name = "Label_IntercultureManagement_TravauxSolLabourSpe"
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.TabIndex = 16
        Me.Label_IntercultureManagement_TravauxSolLabourSpe.Text = "%"
        '
        'Label_IntercultureManagement_BroyagePostMoissonSpe
        '
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.AutoSize = True
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.Location = New System.Drawing.Point(127, 40)
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.Name = "Label_IntercultureManagement_BroyagePostMoissonSpe"
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.TabIndex = 14
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe.Text = "%"
        '
        'CheckBox_IntercultureManagement_DesherbageChimiqueCharges
        '
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.Location = New System.Drawing.Point(5, 235)
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.Name = "CheckBox_IntercultureManagement_DesherbageChimiqueCharges"
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.Size = New System.Drawing.Size(142, 28)
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.TabIndex = 12
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.Text = "Voulez-vous modifier cette" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur pour le calcul ?"
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges.UseVisualStyleBackColor = True
        '
        'NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels
        '
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.DecimalPlaces = 1
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.Location = New System.Drawing.Point(5, 358)
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.Name = "NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels"
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels.TabIndex = 9
        '
        'NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges
        '
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.DecimalPlaces = 1
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Enabled = False
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Location = New System.Drawing.Point(5, 271)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Name = "NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges"
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.TabIndex = 7
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages
        '
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.DecimalPlaces = 1
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.Location = New System.Drawing.Point(5, 207)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.Name = "NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages"
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages.TabIndex = 6
        '
        'NumericUpDown_IntercultureManagement_DesherbageChimiqueIft
        '
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.DecimalPlaces = 1
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Location = New System.Drawing.Point(5, 184)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Name = "NumericUpDown_IntercultureManagement_DesherbageChimiqueIft"
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft.TabIndex = 5
        '
        'GroupBoxCBSemisCulturePrincipale
        '
        Me.GroupBoxCBSemisCulturePrincipale.Controls.Add(Me.Button_SemisCulturePrincipale_DelSemis)
        Me.GroupBoxCBSemisCulturePrincipale.Controls.Add(Me.Button_SemisCulturePrincipale_AddSemis)
        Me.GroupBoxCBSemisCulturePrincipale.Controls.Add(Me.TabControl_SemisCulturePrincipale_Semis)
        Me.GroupBoxCBSemisCulturePrincipale.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBSemisCulturePrincipale.Location = New System.Drawing.Point(470, 459)
        Me.GroupBoxCBSemisCulturePrincipale.Name = "GroupBoxCBSemisCulturePrincipale"
        Me.GroupBoxCBSemisCulturePrincipale.Size = New System.Drawing.Size(242, 307)
        Me.GroupBoxCBSemisCulturePrincipale.TabIndex = 36
        Me.GroupBoxCBSemisCulturePrincipale.TabStop = False
        Me.GroupBoxCBSemisCulturePrincipale.Text = "Semis de la culture principale :"
        '
        'Button_SemisCulturePrincipale_DelSemis
        '
        Me.Button_SemisCulturePrincipale_DelSemis.Image = My.Resources.Resources.del
        Me.Button_SemisCulturePrincipale_DelSemis.Location = New System.Drawing.Point(84, 19)
        Me.Button_SemisCulturePrincipale_DelSemis.Name = "Button_SemisCulturePrincipale_DelSemis"
        Me.Button_SemisCulturePrincipale_DelSemis.Size = New System.Drawing.Size(32, 32)
        Me.Button_SemisCulturePrincipale_DelSemis.TabIndex = 43
        Me.Button_SemisCulturePrincipale_DelSemis.TabStop = False
        Me.Button_SemisCulturePrincipale_DelSemis.UseVisualStyleBackColor = True
        '
        'Button_SemisCulturePrincipale_AddSemis
        '
        Me.Button_SemisCulturePrincipale_AddSemis.Image = My.Resources.Resources.add
        Me.Button_SemisCulturePrincipale_AddSemis.Location = New System.Drawing.Point(50, 19)
        Me.Button_SemisCulturePrincipale_AddSemis.Name = "Button_SemisCulturePrincipale_AddSemis"
        Me.Button_SemisCulturePrincipale_AddSemis.Size = New System.Drawing.Size(32, 32)
        Me.Button_SemisCulturePrincipale_AddSemis.TabIndex = 42
        Me.Button_SemisCulturePrincipale_AddSemis.TabStop = False
        Me.Button_SemisCulturePrincipale_AddSemis.UseVisualStyleBackColor = True
        '
        'TabControl_SemisCulturePrincipale_Semis
        '
        Me.TabControl_SemisCulturePrincipale_Semis.Controls.Add(Me.SemisCulturePrincipale_Semis)
        Me.TabControl_SemisCulturePrincipale_Semis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_SemisCulturePrincipale_Semis.Location = New System.Drawing.Point(5, 53)
        Me.TabControl_SemisCulturePrincipale_Semis.Name = "TabControl_SemisCulturePrincipale_Semis"
        Me.TabControl_SemisCulturePrincipale_Semis.SelectedIndex = 0
        Me.TabControl_SemisCulturePrincipale_Semis.Size = New System.Drawing.Size(146, 230)
        Me.TabControl_SemisCulturePrincipale_Semis.TabIndex = 41
        Me.TabControl_SemisCulturePrincipale_Semis.TabStop = False
        '
        'SemisCulturePrincipale_Semis
        '
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.TextBox_SemisCulturePrincipale_DateSemis)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.ComboBox_SemisCulturePrincipale_MaterielUtilise)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.ComboBox_SemisCulturePrincipale_EspeceSemee)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.ComboBox_SemisCulturePrincipale_TraitementSemences)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.Label_SemisCulturePrincipale_DensiteSemisSpe)
        Me.SemisCulturePrincipale_Semis.Controls.Add(Me.Label_SemisCulturePrincipale_TraitementSemencesSpe)
        Me.SemisCulturePrincipale_Semis.Location = New System.Drawing.Point(4, 24)
        Me.SemisCulturePrincipale_Semis.Name = "SemisCulturePrincipale_Semis"
        Me.SemisCulturePrincipale_Semis.Padding = New System.Windows.Forms.Padding(3)
        Me.SemisCulturePrincipale_Semis.Size = New System.Drawing.Size(138, 202)
        Me.SemisCulturePrincipale_Semis.TabIndex = 0
        Me.SemisCulturePrincipale_Semis.Text = "TabPage"
        Me.SemisCulturePrincipale_Semis.UseVisualStyleBackColor = True
        '
        'TextBox_SemisCulturePrincipale_DateSemis
        '
        Me.TextBox_SemisCulturePrincipale_DateSemis.Location = New System.Drawing.Point(3, 7)
        Me.TextBox_SemisCulturePrincipale_DateSemis.Name = "TextBox_SemisCulturePrincipale_DateSemis"
        Me.TextBox_SemisCulturePrincipale_DateSemis.Size = New System.Drawing.Size(132, 21)
        Me.TextBox_SemisCulturePrincipale_DateSemis.TabIndex = 38
        '
        'NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency
        '
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Location = New System.Drawing.Point(3, 56)
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Name = "NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency"
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency.TabIndex = 40
        '
        'Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe
        '
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.AutoSize = True
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.Location = New System.Drawing.Point(89, 60)
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.Name = "Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe"
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.TabIndex = 39
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe.Text = "%"
        '
        'NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees
        '
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Location = New System.Drawing.Point(3, 103)
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Name = "NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees"
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.TabIndex = 15
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown_SemisCulturePrincipale_DensiteSemis
        '
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Location = New System.Drawing.Point(3, 127)
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Name = "NumericUpDown_SemisCulturePrincipale_DensiteSemis"
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.TabIndex = 16
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency
        '
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Location = New System.Drawing.Point(65, 177)
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Name = "NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency"
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.Size = New System.Drawing.Size(45, 21)
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency.TabIndex = 37
        '
        'NumericUpDown_SemisCulturePrincipale_EcartementRangs
        '
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.Location = New System.Drawing.Point(3, 152)
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.Name = "NumericUpDown_SemisCulturePrincipale_EcartementRangs"
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.Size = New System.Drawing.Size(132, 21)
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs.TabIndex = 17
        '
        'Label_SemisCulturePrincipale_DensiteSemisSpe
        '
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe.Location = New System.Drawing.Point(89, 129)
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe.Name = "Label_SemisCulturePrincipale_DensiteSemisSpe"
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe.Size = New System.Drawing.Size(50, 17)
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe.TabIndex = 35
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe.Text = "()"
        '
        'Label_SemisCulturePrincipale_TraitementSemencesSpe
        '
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.AutoSize = True
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.Location = New System.Drawing.Point(116, 182)
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.Name = "Label_SemisCulturePrincipale_TraitementSemencesSpe"
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.TabIndex = 36
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe.Text = "%"
        '
        'GroupBoxCBFertilisation
        '
        Me.GroupBoxCBFertilisation.Controls.Add(Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.CheckBox_fertilisation_MineraleCoutFertilisation)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_MineraleCoutFertilisation)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_MineraleNombreApports)
        Me.GroupBoxCBFertilisation.Controls.Add(Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee)
        Me.GroupBoxCBFertilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBFertilisation.Location = New System.Drawing.Point(1080, 689)
        Me.GroupBoxCBFertilisation.Name = "GroupBoxCBFertilisation"
        Me.GroupBoxCBFertilisation.Size = New System.Drawing.Size(187, 307)
        Me.GroupBoxCBFertilisation.TabIndex = 37
        Me.GroupBoxCBFertilisation.TabStop = False
        Me.GroupBoxCBFertilisation.Text = "Fertilisation :"
        '
        'CheckBox_fertilisation_MineraleQuantitePhosphoreApportee
        '
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.Location = New System.Drawing.Point(5, 59)
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.Name = "CheckBox_fertilisation_MineraleQuantitePhosphoreApportee"
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.Size = New System.Drawing.Size(65, 32)
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.TabIndex = 48
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.Text = "Modifier la valeur :"
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee.UseVisualStyleBackColor = True
        '
        'NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee
        '
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Enabled = False
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Location = New System.Drawing.Point(76, 63)
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Name = "NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee"
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.Size = New System.Drawing.Size(71, 23)
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.TabIndex = 47
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_fertilisation_MineraleCoutFertilisation
        '
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.Location = New System.Drawing.Point(5, 149)
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.Name = "CheckBox_fertilisation_MineraleCoutFertilisation"
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.Size = New System.Drawing.Size(65, 32)
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.TabIndex = 46
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.Text = "Modifier la valeur :"
        Me.CheckBox_fertilisation_MineraleCoutFertilisation.UseVisualStyleBackColor = True
        '
        'NumericUpDown_fertilisation_MineraleCoutFertilisation
        '
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Enabled = False
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Location = New System.Drawing.Point(76, 153)
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Name = "NumericUpDown_fertilisation_MineraleCoutFertilisation"
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.Size = New System.Drawing.Size(71, 23)
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.TabIndex = 45
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_fertilisation_MineraleQuantitePotasseApportee
        '
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.Location = New System.Drawing.Point(5, 90)
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.Name = "CheckBox_fertilisation_MineraleQuantitePotasseApportee"
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.Size = New System.Drawing.Size(65, 32)
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.TabIndex = 44
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.Text = "Modifier la valeur :"
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee.UseVisualStyleBackColor = True
        '
        'NumericUpDown_fertilisation_MineraleQuantitePotasseApportee
        '
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Enabled = False
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Location = New System.Drawing.Point(76, 94)
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Name = "NumericUpDown_fertilisation_MineraleQuantitePotasseApportee"
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.Size = New System.Drawing.Size(71, 23)
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.TabIndex = 43
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_fertilisation_OrganiqueCoutFertilisation
        '
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.Location = New System.Drawing.Point(5, 274)
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.Name = "NumericUpDown_fertilisation_OrganiqueCoutFertilisation"
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation.TabIndex = 24
        '
        'NumericUpDown_fertilisation_OrganiqueNombreApportLisier
        '
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.Location = New System.Drawing.Point(5, 250)
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.Name = "NumericUpDown_fertilisation_OrganiqueNombreApportLisier"
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier.TabIndex = 23
        '
        'NumericUpDown_fertilisation_OrganiqueNombreApportFumier
        '
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.Location = New System.Drawing.Point(5, 226)
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.Name = "NumericUpDown_fertilisation_OrganiqueNombreApportFumier"
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier.TabIndex = 22
        '
        'NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee
        '
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.Location = New System.Drawing.Point(5, 202)
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.Name = "NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee"
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee.TabIndex = 21
        Me.ToolTiptiptool.SetToolTip(Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee, "renseigner la quantité totale d'azote apportée et non la quantité disponible dans" & _
        " l'année – cette information sert au calcul du Bilan Bascule")
        '
        'NumericUpDown_fertilisation_MineraleNombreApports
        '
        Me.NumericUpDown_fertilisation_MineraleNombreApports.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_MineraleNombreApports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_MineraleNombreApports.Location = New System.Drawing.Point(6, 124)
        Me.NumericUpDown_fertilisation_MineraleNombreApports.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_MineraleNombreApports.Name = "NumericUpDown_fertilisation_MineraleNombreApports"
        Me.NumericUpDown_fertilisation_MineraleNombreApports.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_MineraleNombreApports.TabIndex = 20
        '
        'NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee
        '
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.DecimalPlaces = 1
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.InterceptArrowKeys = False
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.Location = New System.Drawing.Point(5, 35)
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.Name = "NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee"
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee.TabIndex = 19
        '
        'GroupBoxCBProtectionCulture
        '
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_BiologiqueCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.CheckBox_ProtectionCulture_AutresCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.CheckBox_ProtectionCulture_fongicidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.CheckBox_ProtectionCulture_InsecticidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.CheckBox_ProtectionCulture_HerbicidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_AutresCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_AutresNombrePassages)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_AutresIft)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_fongicidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_fongicidesIft)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_InsecticidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_InsecticidesIft)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_HerbicidesCharges)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.NumericUpDown_ProtectionCulture_HerbicidesIft)
        Me.GroupBoxCBProtectionCulture.Controls.Add(Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte)
        Me.GroupBoxCBProtectionCulture.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBProtectionCulture.Location = New System.Drawing.Point(1080, 3)
        Me.GroupBoxCBProtectionCulture.Name = "GroupBoxCBProtectionCulture"
        Me.GroupBoxCBProtectionCulture.Size = New System.Drawing.Size(187, 678)
        Me.GroupBoxCBProtectionCulture.TabIndex = 38
        Me.GroupBoxCBProtectionCulture.TabStop = False
        Me.GroupBoxCBProtectionCulture.Text = "Protection des cultures :"
        '
        'NumericUpDown_ProtectionCulture_BiologiqueCharges
        '
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.Location = New System.Drawing.Point(5, 638)
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.Name = "NumericUpDown_ProtectionCulture_BiologiqueCharges"
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.TabIndex = 47
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency
        '
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Location = New System.Drawing.Point(67, 609)
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Name = "NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency"
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency.TabIndex = 46
        '
        'Label_ProtectionCulture_BiologiqueMoyenLutteSpe
        '
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.AutoSize = True
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.Location = New System.Drawing.Point(127, 613)
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.Name = "Label_ProtectionCulture_BiologiqueMoyenLutteSpe"
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.TabIndex = 45
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe.Text = "%"
        '
        'CheckBox_ProtectionCulture_AutresCharges
        '
        Me.CheckBox_ProtectionCulture_AutresCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_ProtectionCulture_AutresCharges.Location = New System.Drawing.Point(5, 449)
        Me.CheckBox_ProtectionCulture_AutresCharges.Name = "CheckBox_ProtectionCulture_AutresCharges"
        Me.CheckBox_ProtectionCulture_AutresCharges.Size = New System.Drawing.Size(142, 28)
        Me.CheckBox_ProtectionCulture_AutresCharges.TabIndex = 44
        Me.CheckBox_ProtectionCulture_AutresCharges.Text = "Voulez-vous modifier cette" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur pour le calcul ?"
        Me.CheckBox_ProtectionCulture_AutresCharges.UseVisualStyleBackColor = True
        '
        'CheckBox_ProtectionCulture_fongicidesCharges
        '
        Me.CheckBox_ProtectionCulture_fongicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_ProtectionCulture_fongicidesCharges.Location = New System.Drawing.Point(5, 331)
        Me.CheckBox_ProtectionCulture_fongicidesCharges.Name = "CheckBox_ProtectionCulture_fongicidesCharges"
        Me.CheckBox_ProtectionCulture_fongicidesCharges.Size = New System.Drawing.Size(142, 28)
        Me.CheckBox_ProtectionCulture_fongicidesCharges.TabIndex = 43
        Me.CheckBox_ProtectionCulture_fongicidesCharges.Text = "Voulez-vous modifier cette" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur pour le calcul ?"
        Me.CheckBox_ProtectionCulture_fongicidesCharges.UseVisualStyleBackColor = True
        '
        'CheckBox_ProtectionCulture_InsecticidesCharges
        '
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.Location = New System.Drawing.Point(5, 213)
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.Name = "CheckBox_ProtectionCulture_InsecticidesCharges"
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.Size = New System.Drawing.Size(142, 28)
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.TabIndex = 42
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.Text = "Voulez-vous modifier cette" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur pour le calcul ?"
        Me.CheckBox_ProtectionCulture_InsecticidesCharges.UseVisualStyleBackColor = True
        '
        'CheckBox_ProtectionCulture_HerbicidesCharges
        '
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.Location = New System.Drawing.Point(5, 93)
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.Name = "CheckBox_ProtectionCulture_HerbicidesCharges"
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.Size = New System.Drawing.Size(142, 28)
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.TabIndex = 41
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.Text = "Voulez-vous modifier cette" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur pour le calcul ?"
        Me.CheckBox_ProtectionCulture_HerbicidesCharges.UseVisualStyleBackColor = True
        '
        'NumericUpDown_ProtectionCulture_MecaniqueHoueRotative
        '
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.Location = New System.Drawing.Point(5, 562)
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.Name = "NumericUpDown_ProtectionCulture_MecaniqueHoueRotative"
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative.TabIndex = 39
        '
        'NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille
        '
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.Location = New System.Drawing.Point(5, 538)
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.Name = "NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille"
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille.TabIndex = 38
        '
        'NumericUpDown_ProtectionCulture_MecaniqueBineuse
        '
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.Location = New System.Drawing.Point(5, 515)
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.Name = "NumericUpDown_ProtectionCulture_MecaniqueBineuse"
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse.TabIndex = 37
        '
        'NumericUpDown_ProtectionCulture_AutresCharges
        '
        Me.NumericUpDown_ProtectionCulture_AutresCharges.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Enabled = False
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Location = New System.Drawing.Point(5, 479)
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Name = "NumericUpDown_ProtectionCulture_AutresCharges"
        Me.NumericUpDown_ProtectionCulture_AutresCharges.Size = New System.Drawing.Size(142, 23)
        Me.NumericUpDown_ProtectionCulture_AutresCharges.TabIndex = 36
        Me.NumericUpDown_ProtectionCulture_AutresCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_ProtectionCulture_AutresNombrePassages
        '
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.Location = New System.Drawing.Point(5, 426)
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.Name = "NumericUpDown_ProtectionCulture_AutresNombrePassages"
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.Size = New System.Drawing.Size(142, 21)
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages.TabIndex = 35
        '
        'NumericUpDown_ProtectionCulture_AutresIft
        '
        Me.NumericUpDown_ProtectionCulture_AutresIft.DecimalPlaces = 1
        Me.NumericUpDown_ProtectionCulture_AutresIft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_ProtectionCulture_AutresIft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    End Sub

End Class
