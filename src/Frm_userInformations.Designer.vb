<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_userInformations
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBoxPersonalUserInformations = New System.Windows.Forms.GroupBox()
        Me.TextBoxAdminstrateurPassWord = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LabelTelPhoneNumberPort = New System.Windows.Forms.Label()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.ButtonValidateUser = New System.Windows.Forms.Button()
        Me.TextBoxPhoneNumberPort = New System.Windows.Forms.TextBox()
        Me.TextBoxPhoneNumberFixe = New System.Windows.Forms.TextBox()
        Me.LabelEmail = New System.Windows.Forms.Label()
        Me.LabelPhoneNumberFixe = New System.Windows.Forms.Label()
        Me.TextBoxEmail = New System.Windows.Forms.TextBox()
        Me.TextBoxFirstName = New System.Windows.Forms.TextBox()
        Me.LabelOrganization = New System.Windows.Forms.Label()
        Me.LabelFirstName = New System.Windows.Forms.Label()
        Me.TextBoxOrganization = New System.Windows.Forms.TextBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBoxPersonalUserInformations.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxPersonalUserInformations
        '
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.Label3)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.Label2)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxAdminstrateurPassWord)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.Label1)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxName)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelTelPhoneNumberPort)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelName)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.ButtonValidateUser)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxPhoneNumberPort)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxPhoneNumberFixe)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelEmail)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelPhoneNumberFixe)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxEmail)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxFirstName)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelOrganization)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.LabelFirstName)
        Me.GroupBoxPersonalUserInformations.Controls.Add(Me.TextBoxOrganization)
        Me.GroupBoxPersonalUserInformations.Location = New System.Drawing.Point(14, 12)
        Me.GroupBoxPersonalUserInformations.Name = "GroupBoxPersonalUserInformations"
        Me.GroupBoxPersonalUserInformations.Size = New System.Drawing.Size(403, 349)
        Me.GroupBoxPersonalUserInformations.TabIndex = 16
        Me.GroupBoxPersonalUserInformations.TabStop = False
        Me.GroupBoxPersonalUserInformations.Text = "Informations personnelles :"
        '
        'TextBoxAdminstrateurPassWord
        '
        Me.TextBoxAdminstrateurPassWord.Location = New System.Drawing.Point(177, 232)
        Me.TextBoxAdminstrateurPassWord.Name = "TextBoxAdminstrateurPassWord"
        Me.TextBoxAdminstrateurPassWord.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxAdminstrateurPassWord.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "mot de passe administrateur :"
        '
        'TextBoxName
        '
        Me.TextBoxName.Location = New System.Drawing.Point(177, 22)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxName.TabIndex = 0
        '
        'LabelTelPhoneNumberPort
        '
        Me.LabelTelPhoneNumberPort.AutoSize = True
        Me.LabelTelPhoneNumberPort.Location = New System.Drawing.Point(54, 167)
        Me.LabelTelPhoneNumberPort.Name = "LabelTelPhoneNumberPort"
        Me.LabelTelPhoneNumberPort.Size = New System.Drawing.Size(105, 13)
        Me.LabelTelPhoneNumberPort.TabIndex = 13
        Me.LabelTelPhoneNumberPort.Text = "Téléphone portable :"
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(111, 25)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(48, 13)
        Me.LabelName.TabIndex = 1
        Me.LabelName.Text = "Nom (*) :"
        '
        'ButtonValidateUser
        '
        Me.ButtonValidateUser.Image = My.Resources.Resources.emblem_certified_green
        Me.ButtonValidateUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonValidateUser.Location = New System.Drawing.Point(160, 294)
        Me.ButtonValidateUser.Name = "ButtonValidateUser"
        Me.ButtonValidateUser.Size = New System.Drawing.Size(95, 40)
        Me.ButtonValidateUser.TabIndex = 6
        Me.ButtonValidateUser.Text = "Valider"
        Me.ButtonValidateUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidateUser.UseVisualStyleBackColor = True
        '
        'TextBoxPhoneNumberPort
        '
        Me.TextBoxPhoneNumberPort.Location = New System.Drawing.Point(177, 164)
        Me.TextBoxPhoneNumberPort.Name = "TextBoxPhoneNumberPort"
        Me.TextBoxPhoneNumberPort.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxPhoneNumberPort.TabIndex = 4
        '
        'TextBoxPhoneNumberFixe
        '
        Me.TextBoxPhoneNumberFixe.Location = New System.Drawing.Point(177, 130)
        Me.TextBoxPhoneNumberFixe.Name = "TextBoxPhoneNumberFixe"
        Me.TextBoxPhoneNumberFixe.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxPhoneNumberFixe.TabIndex = 3
        '
        'LabelEmail
        '
        Me.LabelEmail.AutoSize = True
        Me.LabelEmail.Location = New System.Drawing.Point(119, 201)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(40, 13)
        Me.LabelEmail.TabIndex = 11
        Me.LabelEmail.Text = "e-mail :"
        '
        'LabelPhoneNumberFixe
        '
        Me.LabelPhoneNumberFixe.AutoSize = True
        Me.LabelPhoneNumberFixe.Location = New System.Drawing.Point(76, 133)
        Me.LabelPhoneNumberFixe.Name = "LabelPhoneNumberFixe"
        Me.LabelPhoneNumberFixe.Size = New System.Drawing.Size(83, 13)
        Me.LabelPhoneNumberFixe.TabIndex = 5
        Me.LabelPhoneNumberFixe.Text = "Téléphone fixe :"
        '
        'TextBoxEmail
        '
        Me.TextBoxEmail.Location = New System.Drawing.Point(177, 198)
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxEmail.TabIndex = 5
        '
        'TextBoxFirstName
        '
        Me.TextBoxFirstName.Location = New System.Drawing.Point(177, 56)
        Me.TextBoxFirstName.Name = "TextBoxFirstName"
        Me.TextBoxFirstName.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxFirstName.TabIndex = 1
        '
        'LabelOrganization
        '
        Me.LabelOrganization.AutoSize = True
        Me.LabelOrganization.Location = New System.Drawing.Point(96, 93)
        Me.LabelOrganization.Name = "LabelOrganization"
        Me.LabelOrganization.Size = New System.Drawing.Size(63, 13)
        Me.LabelOrganization.TabIndex = 9
        Me.LabelOrganization.Text = "Organisme :"
        '
        'LabelFirstName
        '
        Me.LabelFirstName.AutoSize = True
        Me.LabelFirstName.Location = New System.Drawing.Point(97, 56)
        Me.LabelFirstName.Name = "LabelFirstName"
        Me.LabelFirstName.Size = New System.Drawing.Size(62, 13)
        Me.LabelFirstName.TabIndex = 7
        Me.LabelFirstName.Text = "Prénom (*) :"
        '
        'TextBoxOrganization
        '
        Me.TextBoxOrganization.Location = New System.Drawing.Point(177, 90)
        Me.TextBoxOrganization.Name = "TextBoxOrganization"
        Me.TextBoxOrganization.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxOrganization.TabIndex = 2
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 500
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(278, 269)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "informations obligatoires"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(263, 269)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "*"
        '
        'Frm_userInformations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 410)
        Me.Controls.Add(Me.GroupBoxPersonalUserInformations)
        Me.Name = "Frm_userInformations"
        Me.Text = "Informations de l'utilisateur :"
        Me.GroupBoxPersonalUserInformations.ResumeLayout(False)
        Me.GroupBoxPersonalUserInformations.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxPersonalUserInformations As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelTelPhoneNumberPort As System.Windows.Forms.Label
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents ButtonValidateUser As System.Windows.Forms.Button
    Friend WithEvents TextBoxPhoneNumberPort As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPhoneNumberFixe As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents LabelPhoneNumberFixe As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFirstName As System.Windows.Forms.TextBox
    Friend WithEvents LabelOrganization As System.Windows.Forms.Label
    Friend WithEvents LabelFirstName As System.Windows.Forms.Label
    Friend WithEvents TextBoxOrganization As System.Windows.Forms.TextBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents TextBoxAdminstrateurPassWord As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
