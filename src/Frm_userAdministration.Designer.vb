<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_userAdministration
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBoxSelectUser = New System.Windows.Forms.GroupBox
        Me.ButtonAddUser = New System.Windows.Forms.Button
        Me.ButtonDelUser = New System.Windows.Forms.Button
        Me.ButtonModifyUser = New System.Windows.Forms.Button
        Me.ButtonSelectUser = New System.Windows.Forms.Button
        Me.ListBoxUser = New System.Windows.Forms.ListBox
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxSelectUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxSelectUser
        '
        Me.GroupBoxSelectUser.Controls.Add(Me.ButtonAddUser)
        Me.GroupBoxSelectUser.Controls.Add(Me.ButtonDelUser)
        Me.GroupBoxSelectUser.Controls.Add(Me.ButtonModifyUser)
        Me.GroupBoxSelectUser.Controls.Add(Me.ButtonSelectUser)
        Me.GroupBoxSelectUser.Controls.Add(Me.ListBoxUser)
        Me.GroupBoxSelectUser.Location = New System.Drawing.Point(24, 12)
        Me.GroupBoxSelectUser.Name = "GroupBoxSelectUser"
        Me.GroupBoxSelectUser.Size = New System.Drawing.Size(327, 222)
        Me.GroupBoxSelectUser.TabIndex = 0
        Me.GroupBoxSelectUser.TabStop = False
        Me.GroupBoxSelectUser.Text = "Sélection d'un utilisateur"
        '
        'ButtonAddUser
        '
        Me.ButtonAddUser.Image = Global.CalculateurAlsaren.My.Resources.Resources.add
        Me.ButtonAddUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAddUser.Location = New System.Drawing.Point(209, 34)
        Me.ButtonAddUser.Name = "ButtonAddUser"
        Me.ButtonAddUser.Size = New System.Drawing.Size(92, 32)
        Me.ButtonAddUser.TabIndex = 4
        Me.ButtonAddUser.Text = "Ajouter"
        Me.ButtonAddUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonAddUser.UseVisualStyleBackColor = True
        '
        'ButtonDelUser
        '
        Me.ButtonDelUser.Image = Global.CalculateurAlsaren.My.Resources.Resources.del
        Me.ButtonDelUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDelUser.Location = New System.Drawing.Point(209, 123)
        Me.ButtonDelUser.Name = "ButtonDelUser"
        Me.ButtonDelUser.Size = New System.Drawing.Size(92, 32)
        Me.ButtonDelUser.TabIndex = 3
        Me.ButtonDelUser.Text = "Supprimer"
        Me.ButtonDelUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonDelUser.UseVisualStyleBackColor = True
        '
        'ButtonModifyUser
        '
        Me.ButtonModifyUser.Image = Global.CalculateurAlsaren.My.Resources.Resources.modify1
        Me.ButtonModifyUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonModifyUser.Location = New System.Drawing.Point(209, 77)
        Me.ButtonModifyUser.Name = "ButtonModifyUser"
        Me.ButtonModifyUser.Size = New System.Drawing.Size(92, 32)
        Me.ButtonModifyUser.TabIndex = 2
        Me.ButtonModifyUser.Text = "Modifier"
        Me.ButtonModifyUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonModifyUser.UseVisualStyleBackColor = True
        '
        'ButtonSelectUser
        '
        Me.ButtonSelectUser.Image = Global.CalculateurAlsaren.My.Resources.Resources.emblem_certified_green
        Me.ButtonSelectUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSelectUser.Location = New System.Drawing.Point(38, 166)
        Me.ButtonSelectUser.Name = "ButtonSelectUser"
        Me.ButtonSelectUser.Size = New System.Drawing.Size(123, 41)
        Me.ButtonSelectUser.TabIndex = 1
        Me.ButtonSelectUser.Text = "Sélectionner"
        Me.ButtonSelectUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonSelectUser.UseVisualStyleBackColor = True
        '
        'ListBoxUser
        '
        Me.ListBoxUser.FormattingEnabled = True
        Me.ListBoxUser.Location = New System.Drawing.Point(6, 34)
        Me.ListBoxUser.Name = "ListBoxUser"
        Me.ListBoxUser.Size = New System.Drawing.Size(180, 121)
        Me.ListBoxUser.TabIndex = 0
        '
        'Frm_userAdministration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 246)
        Me.Controls.Add(Me.GroupBoxSelectUser)
        Me.Name = "Frm_userAdministration"
        Me.Text = "Gestion des utilisateur"
        Me.GroupBoxSelectUser.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxSelectUser As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDelUser As System.Windows.Forms.Button
    Friend WithEvents ButtonModifyUser As System.Windows.Forms.Button
    Friend WithEvents ButtonSelectUser As System.Windows.Forms.Button
    Friend WithEvents ListBoxUser As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAddUser As System.Windows.Forms.Button
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
End Class
