<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SoftwareInformations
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
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LinkLabelMail = New System.Windows.Forms.LinkLabel()
        Me.LabelMail = New System.Windows.Forms.Label()
        Me.LabelRotAssolVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelUserName = New System.Windows.Forms.Label()
        Me.LabelParametersVersion = New System.Windows.Forms.Label()
        Me.LabelParametersVersionDate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLogoTalbezo = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Labeldescription = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabelMail1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogoTalbezo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(159, 377)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(121, 13)
        Me.LabelVersion.TabIndex = 8
        Me.LabelVersion.Text = "Version de l'application :"
        '
        'LinkLabelMail
        '
        Me.LinkLabelMail.AutoSize = True
        Me.LinkLabelMail.Location = New System.Drawing.Point(331, 546)
        Me.LinkLabelMail.Name = "LinkLabelMail"
        Me.LinkLabelMail.Size = New System.Drawing.Size(119, 13)
        Me.LinkLabelMail.TabIndex = 7
        Me.LinkLabelMail.TabStop = True
        Me.LinkLabelMail.Text = "concepteur@courriel.example"
        '
        'LabelMail
        '
        Me.LabelMail.AutoSize = True
        Me.LabelMail.Location = New System.Drawing.Point(125, 519)
        Me.LabelMail.Name = "LabelMail"
        Me.LabelMail.Size = New System.Drawing.Size(171, 13)
        Me.LabelMail.TabIndex = 6
        Me.LabelMail.Text = "Pour toute demande d'information :"
        '
        'LabelRotAssolVersion
        '
        Me.LabelRotAssolVersion.AutoSize = True
        Me.LabelRotAssolVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRotAssolVersion.Location = New System.Drawing.Point(286, 377)
        Me.LabelRotAssolVersion.Name = "LabelRotAssolVersion"
        Me.LabelRotAssolVersion.Size = New System.Drawing.Size(114, 13)
        Me.LabelRotAssolVersion.TabIndex = 9
        Me.LabelRotAssolVersion.Text = "version application"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(139, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Utilisateur en cours :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Version des paramètres :"
        '
        'LabelUserName
        '
        Me.LabelUserName.AutoSize = True
        Me.LabelUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUserName.Location = New System.Drawing.Point(264, 22)
        Me.LabelUserName.Name = "LabelUserName"
        Me.LabelUserName.Size = New System.Drawing.Size(62, 13)
        Me.LabelUserName.TabIndex = 25
        Me.LabelUserName.Text = "utilisateur"
        '
        'LabelParametersVersion
        '
        Me.LabelParametersVersion.AutoSize = True
        Me.LabelParametersVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelParametersVersion.Location = New System.Drawing.Point(264, 47)
        Me.LabelParametersVersion.Name = "LabelParametersVersion"
        Me.LabelParametersVersion.Size = New System.Drawing.Size(48, 13)
        Me.LabelParametersVersion.TabIndex = 26
        Me.LabelParametersVersion.Text = "version"
        '
        'LabelParametersVersionDate
        '
        Me.LabelParametersVersionDate.AutoSize = True
        Me.LabelParametersVersionDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelParametersVersionDate.Location = New System.Drawing.Point(264, 73)
        Me.LabelParametersVersionDate.Name = "LabelParametersVersionDate"
        Me.LabelParametersVersionDate.Size = New System.Drawing.Size(48, 13)
        Me.LabelParametersVersionDate.TabIndex = 28
        Me.LabelParametersVersionDate.Text = "version"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Date de dernière modification des paramètres :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelParametersVersionDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LabelUserName)
        Me.GroupBox1.Controls.Add(Me.LabelParametersVersion)
        Me.GroupBox1.Location = New System.Drawing.Point(54, 404)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(493, 100)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informations sur les paramètres de l'utilisateur :"
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = My.Resources.Resources.logo_ecoPhyto_2018_grand
        Me.PictureBox4.Location = New System.Drawing.Point(230, 44)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(293, 54)
        Me.PictureBox4.TabIndex = 32
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.MAAPRAT
        Me.PictureBox3.Location = New System.Drawing.Point(73, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(139, 178)
        Me.PictureBox3.TabIndex = 31
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.Logo_onema_grand
        Me.PictureBox2.Location = New System.Drawing.Point(301, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(302, 136)
        Me.PictureBox2.TabIndex = 30
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBoxLogoTalbezo
        '
        Me.PictureBoxLogoTalbezo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxLogoTalbezo.Image = My.Resources.Resources.Nouveau_logo_TALBEZO_Grand
        Me.PictureBoxLogoTalbezo.Location = New System.Drawing.Point(108, 191)
        Me.PictureBoxLogoTalbezo.Name = "PictureBoxLogoTalbezo"
        Me.PictureBoxLogoTalbezo.Size = New System.Drawing.Size(331, 140)
        Me.PictureBoxLogoTalbezo.TabIndex = 22
        Me.PictureBoxLogoTalbezo.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.logo_RMT
        Me.PictureBox1.Location = New System.Drawing.Point(289, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(199, 152)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = My.Resources.Resources.fermer
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonClose.Location = New System.Drawing.Point(230, 576)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(95, 29)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "Fermer"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Labeldescription
        '
        Me.Labeldescription.AutoSize = True
        Me.Labeldescription.Location = New System.Drawing.Point(118, 339)
        Me.Labeldescription.Name = "Labeldescription"
        Me.Labeldescription.Size = New System.Drawing.Size(314, 26)
        Me.Labeldescription.TabIndex = 33
        Me.Labeldescription.Text = "Ce calculateur a été conçu avec le soutien financier de l'ONEMA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "et du pla" & _
            "n ECOPHYTO 2018"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(98, 546)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(230, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Conception du calculateur, Jean Dupont :"
        '
        'LinkLabelMail1
        '
        Me.LinkLabelMail1.AutoSize = True
        Me.LinkLabelMail1.Location = New System.Drawing.Point(302, 519)
        Me.LinkLabelMail1.Name = "LinkLabelMail1"
        Me.LinkLabelMail1.Size = New System.Drawing.Size(173, 13)
        Me.LinkLabelMail1.TabIndex = 35
        Me.LinkLabelMail1.TabStop = True
        Me.LinkLabelMail1.Text = "contact@recherche.example"
        '
        'Frm_SoftwareInformations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 616)
        Me.Controls.Add(Me.LinkLabelMail1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Labeldescription)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBoxLogoTalbezo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelRotAssolVersion)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LinkLabelMail)
        Me.Controls.Add(Me.LabelMail)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_SoftwareInformations"
        Me.Text = "Informations sur le Calculateur Alsaren :"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogoTalbezo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LinkLabelMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelMail As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents LabelRotAssolVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLogoTalbezo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelUserName As System.Windows.Forms.Label
    Friend WithEvents LabelParametersVersion As System.Windows.Forms.Label
    Friend WithEvents LabelParametersVersionDate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Labeldescription As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelMail1 As System.Windows.Forms.LinkLabel
End Class
