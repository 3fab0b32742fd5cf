Partial Class frm_ItkExample
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label15
        '
        Me.Label15.Size = New System.Drawing.Size(181, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Nombre d'apports minéraux (N, P, K):"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(87, 230)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(142, 13)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Nombre d'apports de fumier :"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(95, 254)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(134, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Nombre d'apports de lisier :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(2, 184)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(140, 13)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Fertilisation organique :"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(15, 206)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(214, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Quantité totale d'azote organique apportée :"
        Me.ToolTiptiptool.SetToolTip(Me.Label33, "renseigner la quantité totale d'azote apportée et non la quantité disponible dans " & _
                "l'année – cette information sert au calcul du Bilan Bascule")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(64, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(165, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Quantité d'azote minéral apporté :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 17)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(131, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Fertilisation minérale :"
        '
        'GroupBoxCultureProtection
        '
        Me.GroupBoxCultureProtection.BackColor = System.Drawing.Color.NavajoWhite
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label_ProtectionCulture_BiologiqueCharges)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label59)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label_ProtectionCulture_MecaniqueHoueRotative)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label_ProtectionCulture_MecaniqueHerseEtrille)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label_ProtectionCulture_MecaniqueBineuse)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label_ProtectionCulture_HerbicidesCharges)
        Me.GroupBoxCultureProtection.Controls.Add(Me.GroupBox3)
        Me.GroupBoxCultureProtection.Controls.Add(Me.GroupBox4)
        Me.GroupBoxCultureProtection.Controls.Add(Me.GroupBox1)
        Me.GroupBoxCultureProtection.Controls.Add(Me.GroupBox9)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label43)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label44)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label45)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label46)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label47)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label48)
        Me.GroupBoxCultureProtection.Controls.Add(Me.Label49)
        Me.GroupBoxCultureProtection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCultureProtection.Location = New System.Drawing.Point(736, 3)
        Me.GroupBoxCultureProtection.Name = "GroupBoxCultureProtection"
        Me.GroupBoxCultureProtection.Size = New System.Drawing.Size(324, 678)
        Me.GroupBoxCultureProtection.TabIndex = 3
        Me.GroupBoxCultureProtection.TabStop = False
        Me.GroupBoxCultureProtection.Text = "Protection des cultures :"
        '
        'Label_ProtectionCulture_BiologiqueCharges
        '
        Me.Label_ProtectionCulture_BiologiqueCharges.AutoSize = True
        Me.Label_ProtectionCulture_BiologiqueCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_BiologiqueCharges.Location = New System.Drawing.Point(236, 640)
        Me.Label_ProtectionCulture_BiologiqueCharges.Name = "Label_ProtectionCulture_BiologiqueCharges"
        Me.Label_ProtectionCulture_BiologiqueCharges.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_BiologiqueCharges.TabIndex = 47
        Me.Label_ProtectionCulture_BiologiqueCharges.Text = "()"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(184, 642)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(52, 13)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "Charges :"
        '
        'Label_ProtectionCulture_MecaniqueHoueRotative
        '
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.AutoSize = True
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.Location = New System.Drawing.Point(236, 566)
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.Name = "Label_ProtectionCulture_MecaniqueHoueRotative"
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.TabIndex = 45
        Me.Label_ProtectionCulture_MecaniqueHoueRotative.Text = "()"
        '
        'Label_ProtectionCulture_MecaniqueHerseEtrille
        '
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.AutoSize = True
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.Location = New System.Drawing.Point(236, 541)
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.Name = "Label_ProtectionCulture_MecaniqueHerseEtrille"
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.TabIndex = 44
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille.Text = "()"
        '
        'Label_ProtectionCulture_MecaniqueBineuse
        '
        Me.Label_ProtectionCulture_MecaniqueBineuse.AutoSize = True
        Me.Label_ProtectionCulture_MecaniqueBineuse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_MecaniqueBineuse.Location = New System.Drawing.Point(236, 517)
        Me.Label_ProtectionCulture_MecaniqueBineuse.Name = "Label_ProtectionCulture_MecaniqueBineuse"
        Me.Label_ProtectionCulture_MecaniqueBineuse.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_MecaniqueBineuse.TabIndex = 43
        Me.Label_ProtectionCulture_MecaniqueBineuse.Text = "()"
        '
        'Label_ProtectionCulture_HerbicidesCharges
        '
        Me.Label_ProtectionCulture_HerbicidesCharges.AutoSize = True
        Me.Label_ProtectionCulture_HerbicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_HerbicidesCharges.Location = New System.Drawing.Point(235, 131)
        Me.Label_ProtectionCulture_HerbicidesCharges.Name = "Label_ProtectionCulture_HerbicidesCharges"
        Me.Label_ProtectionCulture_HerbicidesCharges.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_HerbicidesCharges.TabIndex = 39
        Me.Label_ProtectionCulture_HerbicidesCharges.Text = "()"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label_ProtectionCulture_AutresCharges)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 390)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 115)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Autres (molluscicides, régulateurs,...) :"
        '
        'Label_ProtectionCulture_AutresCharges
        '
        Me.Label_ProtectionCulture_AutresCharges.AutoSize = True
        Me.Label_ProtectionCulture_AutresCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_AutresCharges.Location = New System.Drawing.Point(215, 91)
        Me.Label_ProtectionCulture_AutresCharges.Name = "Label_ProtectionCulture_AutresCharges"
        Me.Label_ProtectionCulture_AutresCharges.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_AutresCharges.TabIndex = 42
        Me.Label_ProtectionCulture_AutresCharges.Text = "()"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(186, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "IFT :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(163, 93)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Charges :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(102, 40)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(113, 13)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "Nombre de passages :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label_ProtectionCulture_fongicidesCharges)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(20, 273)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(298, 115)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Fongicides :"
        '
        'Label_ProtectionCulture_fongicidesCharges
        '
        Me.Label_ProtectionCulture_fongicidesCharges.AutoSize = True
        Me.Label_ProtectionCulture_fongicidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_fongicidesCharges.Location = New System.Drawing.Point(215, 91)
        Me.Label_ProtectionCulture_fongicidesCharges.Name = "Label_ProtectionCulture_fongicidesCharges"
        Me.Label_ProtectionCulture_fongicidesCharges.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_fongicidesCharges.TabIndex = 41
        Me.Label_ProtectionCulture_fongicidesCharges.Text = "()"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(185, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 13)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "IFT :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(163, 93)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(52, 13)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "Charges :"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(101, 37)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(113, 13)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Nombre de passages :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_ProtectionCulture_InsecticidesCharges)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 115)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Insecticides :"
        '
        'Label_ProtectionCulture_InsecticidesCharges
        '
        Me.Label_ProtectionCulture_InsecticidesCharges.AutoSize = True
        Me.Label_ProtectionCulture_InsecticidesCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ProtectionCulture_InsecticidesCharges.Location = New System.Drawing.Point(215, 91)
        Me.Label_ProtectionCulture_InsecticidesCharges.Name = "Label_ProtectionCulture_InsecticidesCharges"
        Me.Label_ProtectionCulture_InsecticidesCharges.Size = New System.Drawing.Size(17, 15)
        Me.Label_ProtectionCulture_InsecticidesCharges.TabIndex = 40
        Me.Label_ProtectionCulture_InsecticidesCharges.Text = "()"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(185, 13)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "IFT :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(163, 93)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Charges :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(101, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Nombre de passages :"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label40)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(20, 39)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(298, 115)
        Me.GroupBox9.TabIndex = 17
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Herbicides :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(185, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 13)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "IFT :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(163, 93)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(52, 13)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "Charges :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(101, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(113, 13)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Nombre de passages :"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(18, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 13)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "Lutte chimique :"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(167, 543)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 13)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Herse étrille :"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(158, 568)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(77, 13)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "Houe rotative :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(19, 517)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(109, 13)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Lutte mécanique :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(184, 519)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(51, 13)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Bineuse :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(152, 612)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 13)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Moyen de lutte :"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(20, 592)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(106, 13)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Lutte biologique :"
        '
        'ComboBox_ProtectionCulture_BiologiqueMoyenLutte
        '
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.FormattingEnabled = True
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Location = New System.Drawing.Point(5, 609)
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Name = "ComboBox_ProtectionCulture_BiologiqueMoyenLutte"
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.TabIndex = 40
        '
        'GroupBoxIrrigation
        '
        Me.GroupBoxIrrigation.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBoxIrrigation.Controls.Add(Me.Label_Irrigation_QuantiteEauApportee)
        Me.GroupBoxIrrigation.Controls.Add(Me.Label55)
        Me.GroupBoxIrrigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIrrigation.Location = New System.Drawing.Point(1283, 12)
        Me.GroupBoxIrrigation.Name = "GroupBoxIrrigation"
        Me.GroupBoxIrrigation.Size = New System.Drawing.Size(324, 63)
        Me.GroupBoxIrrigation.TabIndex = 4
        Me.GroupBoxIrrigation.TabStop = False
        Me.GroupBoxIrrigation.Text = "Irrigation :"
        '
        'Label_Irrigation_QuantiteEauApportee
        '
        Me.Label_Irrigation_QuantiteEauApportee.AutoSize = True
        Me.Label_Irrigation_QuantiteEauApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Irrigation_QuantiteEauApportee.Location = New System.Drawing.Point(235, 25)
        Me.Label_Irrigation_QuantiteEauApportee.Name = "Label_Irrigation_QuantiteEauApportee"
        Me.Label_Irrigation_QuantiteEauApportee.Size = New System.Drawing.Size(17, 15)
        Me.Label_Irrigation_QuantiteEauApportee.TabIndex = 46
        Me.Label_Irrigation_QuantiteEauApportee.Text = "()"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(107, 27)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(127, 13)
        Me.Label55.TabIndex = 1
        Me.Label55.Text = "Quantité d'eau apportée :"
        '
        'GroupBoxHarvestCulture
        '
        Me.GroupBoxHarvestCulture.BackColor = System.Drawing.Color.MistyRose
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label65)
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label58)
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label_Recolte_Rendement)
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label51)
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label50)
        Me.GroupBoxHarvestCulture.Controls.Add(Me.Label39)
        Me.GroupBoxHarvestCulture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHarvestCulture.Location = New System.Drawing.Point(1283, 75)
        Me.GroupBoxHarvestCulture.Name = "GroupBoxHarvestCulture"
        Me.GroupBoxHarvestCulture.Size = New System.Drawing.Size(324, 224)
        Me.GroupBoxHarvestCulture.TabIndex = 5
        Me.GroupBoxHarvestCulture.TabStop = False
        Me.GroupBoxHarvestCulture.Text = "Récolte culture en grain :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(170, 108)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(64, 13)
        Me.Label65.TabIndex = 49
        Me.Label65.Text = "Fréquence :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(144, 83)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 13)
        Me.Label58.TabIndex = 48
        Me.Label58.Text = "Espèce récoltée :"
        '
        'Label_Recolte_Rendement
        '
        Me.Label_Recolte_Rendement.AutoSize = True
        Me.Label_Recolte_Rendement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Recolte_Rendement.Location = New System.Drawing.Point(235, 177)
        Me.Label_Recolte_Rendement.Name = "Label_Recolte_Rendement"
        Me.Label_Recolte_Rendement.Size = New System.Drawing.Size(17, 15)
        Me.Label_Recolte_Rendement.TabIndex = 47
        Me.Label_Recolte_Rendement.Text = "()"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(166, 179)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 13)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "Rendement :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(105, 155)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(129, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Exportation pailles/fanes :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(155, 131)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(79, 13)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "Matériel utilisé :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(1401, 748)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(108, 13)
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "Nombre de passage :"
        '
        'ComboBox_Recolte_ExportationPailles
        '
        Me.ComboBox_Recolte_ExportationPailles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Recolte_ExportationPailles.FormattingEnabled = True
        Me.ComboBox_Recolte_ExportationPailles.Location = New System.Drawing.Point(3, 78)
        Me.ComboBox_Recolte_ExportationPailles.Name = "ComboBox_Recolte_ExportationPailles"
        Me.ComboBox_Recolte_ExportationPailles.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_Recolte_ExportationPailles.TabIndex = 43
        '
        'ComboBox_Recolte_MaterielUtilise
        '
        Me.ComboBox_Recolte_MaterielUtilise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Recolte_MaterielUtilise.FormattingEnabled = True
        Me.ComboBox_Recolte_MaterielUtilise.Location = New System.Drawing.Point(3, 54)
        Me.ComboBox_Recolte_MaterielUtilise.Name = "ComboBox_Recolte_MaterielUtilise"
        Me.ComboBox_Recolte_MaterielUtilise.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_Recolte_MaterielUtilise.TabIndex = 42
        '
        'GroupBoxObservations
        '
        Me.GroupBoxObservations.Controls.Add(Me.RichTextBox_ObservationsSystemCulture_999)
        Me.GroupBoxObservations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxObservations.Location = New System.Drawing.Point(1283, 555)
        Me.GroupBoxObservations.Name = "GroupBoxObservations"
        Me.GroupBoxObservations.Size = New System.Drawing.Size(324, 136)
        Me.GroupBoxObservations.TabIndex = 6
        Me.GroupBoxObservations.TabStop = False
        Me.GroupBoxObservations.Text = "Observations :"
        '
        'RichTextBox_ObservationsSystemCulture_999
        '
        Me.RichTextBox_ObservationsSystemCulture_999.Location = New System.Drawing.Point(21, 26)
        Me.RichTextBox_ObservationsSystemCulture_999.Name = "RichTextBox_ObservationsSystemCulture_999"
        Me.RichTextBox_ObservationsSystemCulture_999.Size = New System.Drawing.Size(271, 95)
        Me.RichTextBox_ObservationsSystemCulture_999.TabIndex = 0
        Me.RichTextBox_ObservationsSystemCulture_999.Text = ""
        '
        'GroupBoxHarvestMultiAnnualCulture
        '
        Me.GroupBoxHarvestMultiAnnualCulture.BackColor = System.Drawing.Color.MistyRose
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label64)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label61)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label_RecoltPluriAnnuelle_Rendement)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label53)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label54)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label56)
        Me.GroupBoxHarvestMultiAnnualCulture.Controls.Add(Me.Label57)
        Me.GroupBoxHarvestMultiAnnualCulture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHarvestMultiAnnualCulture.Location = New System.Drawing.Point(1283, 305)
        Me.GroupBoxHarvestMultiAnnualCulture.Name = "GroupBoxHarvestMultiAnnualCulture"
        Me.GroupBoxHarvestMultiAnnualCulture.Size = New System.Drawing.Size(324, 244)
        Me.GroupBoxHarvestMultiAnnualCulture.TabIndex = 7
        Me.GroupBoxHarvestMultiAnnualCulture.TabStop = False
        Me.GroupBoxHarvestMultiAnnualCulture.Text = "Récolte culture fourragère annuelle/pluriannuelle :"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(170, 185)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(64, 13)
        Me.Label64.TabIndex = 50
        Me.Label64.Text = "Fréquence :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(144, 160)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(90, 13)
        Me.Label61.TabIndex = 49
        Me.Label61.Text = "Espèce récoltée :"
        '
        'Label_RecoltPluriAnnuelle_Rendement
        '
        Me.Label_RecoltPluriAnnuelle_Rendement.AutoSize = True
        Me.Label_RecoltPluriAnnuelle_Rendement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RecoltPluriAnnuelle_Rendement.Location = New System.Drawing.Point(235, 211)
        Me.Label_RecoltPluriAnnuelle_Rendement.Name = "Label_RecoltPluriAnnuelle_Rendement"
        Me.Label_RecoltPluriAnnuelle_Rendement.Size = New System.Drawing.Size(17, 15)
        Me.Label_RecoltPluriAnnuelle_Rendement.TabIndex = 47
        Me.Label_RecoltPluriAnnuelle_Rendement.Text = "()"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(166, 213)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(68, 13)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Rendement :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(55, 70)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(179, 13)
        Me.Label54.TabIndex = 5
        Me.Label54.Text = "Nombre de passages pour ensilage :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(77, 46)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(157, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Nombre de passages pour foin :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(61, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(173, 13)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "Nombre de passages pour fauche :"
        '
        'LabelItkDescription
        '
        Me.LabelItkDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItkDescription.Location = New System.Drawing.Point(1280, 739)
        Me.LabelItkDescription.Name = "LabelItkDescription"
        Me.LabelItkDescription.Size = New System.Drawing.Size(115, 50)
        Me.LabelItkDescription.TabIndex = 8
        Me.LabelItkDescription.Text = "Descriptif culture :"
        '
        'GroupBoxYearCulture
        '
        Me.GroupBoxYearCulture.Controls.Add(Me.TextBox_NomItk)
        Me.GroupBoxYearCulture.Controls.Add(Me.ButtonDelCulture)
        Me.GroupBoxYearCulture.Controls.Add(Me.ButtonImportCultureItk)
        Me.GroupBoxYearCulture.Controls.Add(Me.ButtonExportCultureItk)
        Me.GroupBoxYearCulture.Controls.Add(Me.ButtonAddCultureItk)
        Me.GroupBoxYearCulture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxYearCulture.Location = New System.Drawing.Point(1707, 726)
        Me.GroupBoxYearCulture.Name = "GroupBoxYearCulture"
        Me.GroupBoxYearCulture.Size = New System.Drawing.Size(142, 101)
        Me.GroupBoxYearCulture.TabIndex = 9
        Me.GroupBoxYearCulture.TabStop = False
        Me.GroupBoxYearCulture.Text = "Culture :"
        '
        'TextBox_NomItk
        '
        Me.TextBox_NomItk.Location = New System.Drawing.Point(6, 38)
        Me.TextBox_NomItk.Name = "TextBox_NomItk"
        Me.TextBox_NomItk.Size = New System.Drawing.Size(130, 21)
        Me.TextBox_NomItk.TabIndex = 42
        Me.TextBox_NomItk.TabStop = False
        '
        'ButtonDelCulture
        '
        Me.ButtonDelCulture.Image = My.Resources.Resources.del
        Me.ButtonDelCulture.Location = New System.Drawing.Point(72, 63)
        Me.ButtonDelCulture.Name = "ButtonDelCulture"
        Me.ButtonDelCulture.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDelCulture.TabIndex = 18
        Me.ButtonDelCulture.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelCulture, "Supprimer l'ITK en cours")
        Me.ButtonDelCulture.UseVisualStyleBackColor = True
        '
        'ButtonImportCultureItk
        '
        Me.ButtonImportCultureItk.Image = My.Resources.Resources.import2
        Me.ButtonImportCultureItk.Location = New System.Drawing.Point(38, 63)
        Me.ButtonImportCultureItk.Name = "ButtonImportCultureItk"
        Me.ButtonImportCultureItk.Size = New System.Drawing.Size(32, 32)
        Me.ButtonImportCultureItk.TabIndex = 16
        Me.ButtonImportCultureItk.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonImportCultureItk, "Charger un ITK pré-décrit")
        Me.ButtonImportCultureItk.UseVisualStyleBackColor = True
        '
        'ButtonExportCultureItk
        '
        Me.ButtonExportCultureItk.Image = My.Resources.Resources.export
        Me.ButtonExportCultureItk.Location = New System.Drawing.Point(4, 63)
        Me.ButtonExportCultureItk.Name = "ButtonExportCultureItk"
        Me.ButtonExportCultureItk.Size = New System.Drawing.Size(32, 32)
        Me.ButtonExportCultureItk.TabIndex = 17
        Me.ButtonExportCultureItk.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonExportCultureItk, "Exporter la description de l'ITK")
        Me.ButtonExportCultureItk.UseVisualStyleBackColor = True
        '
        'ButtonAddCultureItk
        '
        Me.ButtonAddCultureItk.Image = My.Resources.Resources.add
        Me.ButtonAddCultureItk.Location = New System.Drawing.Point(106, 63)
        Me.ButtonAddCultureItk.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAddCultureItk.Name = "ButtonAddCultureItk"
        Me.ButtonAddCultureItk.Size = New System.Drawing.Size(32, 32)
        Me.ButtonAddCultureItk.TabIndex = 19
        Me.ButtonAddCultureItk.TabStop = False
        Me.ButtonAddCultureItk.UseVisualStyleBackColor = True
        '
        'GroupBoxCBGestionInterculture
        '
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.TextBox_IntercultureManagement_ModeDestructionInterculture)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.Label_IntercultureManagement_EspeceSemeeSpe)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.Label_IntercultureManagement_TravauxSolRouleauSpe)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.Label_IntercultureManagement_TravauxSolDecompactageSpe)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.Label_IntercultureManagement_TravauxSolLabourSpe)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.Label_IntercultureManagement_BroyagePostMoissonSpe)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_TravauxSolLabour)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_TravauxSolDecompactage)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_TravauxSolRouleau)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_BroyagePostMoisson)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_EspeceSemee)
        Me.GroupBoxCBGestionInterculture.Controls.Add(Me.ComboBox_IntercultureManagement_MaterielUtilise)
        Me.GroupBoxCBGestionInterculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCBGestionInterculture.Location = New System.Drawing.Point(470, 2)
        Me.GroupBoxCBGestionInterculture.Name = "GroupBoxCBGestionInterculture"
        Me.GroupBoxCBGestionInterculture.Size = New System.Drawing.Size(242, 441)
        Me.GroupBoxCBGestionInterculture.TabIndex = 35
        Me.GroupBoxCBGestionInterculture.TabStop = False
        Me.GroupBoxCBGestionInterculture.Text = "Mode de gestion de l'interculture :"
        '
        'TextBox_IntercultureManagement_ModeDestructionInterculture
        '
        Me.TextBox_IntercultureManagement_ModeDestructionInterculture.Location = New System.Drawing.Point(5, 131)
        Me.TextBox_IntercultureManagement_ModeDestructionInterculture.Name = "TextBox_IntercultureManagement_ModeDestructionInterculture"
        Me.TextBox_IntercultureManagement_ModeDestructionInterculture.Size = New System.Drawing.Size(142, 23)
        Me.TextBox_IntercultureManagement_ModeDestructionInterculture.TabIndex = 27
        '
        'NumericUpDown_IntercultureManagement_EspeceSemeeFrequency
        '
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Location = New System.Drawing.Point(67, 84)
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Name = "NumericUpDown_IntercultureManagement_EspeceSemeeFrequency"
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.TabIndex = 26
        '
        'Label_IntercultureManagement_EspeceSemeeSpe
        '
        Me.Label_IntercultureManagement_EspeceSemeeSpe.AutoSize = True
        Me.Label_IntercultureManagement_EspeceSemeeSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IntercultureManagement_EspeceSemeeSpe.Location = New System.Drawing.Point(127, 87)
        Me.Label_IntercultureManagement_EspeceSemeeSpe.Name = "Label_IntercultureManagement_EspeceSemeeSpe"
        Me.Label_IntercultureManagement_EspeceSemeeSpe.Size = New System.Drawing.Size(16, 13)
        Me.Label_IntercultureManagement_EspeceSemeeSpe.TabIndex = 25
        Me.Label_IntercultureManagement_EspeceSemeeSpe.Text = "%"
        '
        'NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency
        '
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Location = New System.Drawing.Point(67, 404)
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Name = "NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency"
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency.TabIndex = 24
        '
        'NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency
        '
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Location = New System.Drawing.Point(67, 381)
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Name = "NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency"
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency.TabIndex = 23
        '
        'NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency
        '
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Location = New System.Drawing.Point(67, 335)
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Name = "NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency"
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency.Size = New System.Drawing.Size(54, 21)
    End Sub
#End Region
End Class
