<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_WorkSpaceManagement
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
        Me.TextBoxUserWorkSpaceName = New System.Windows.Forms.TextBox()
        Me.ButtonValidate = New System.Windows.Forms.Button()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'TextBoxUserWorkSpaceName
        '
        Me.TextBoxUserWorkSpaceName.Location = New System.Drawing.Point(26, 28)
        Me.TextBoxUserWorkSpaceName.Name = "TextBoxUserWorkSpaceName"
        Me.TextBoxUserWorkSpaceName.Size = New System.Drawing.Size(191, 20)
        Me.TextBoxUserWorkSpaceName.TabIndex = 0
        '
        'ButtonValidate
        '
        Me.ButtonValidate.Image = Global.CalculateurAlsaren.My.Resources.Resources.emblem_certified_green
        Me.ButtonValidate.Location = New System.Drawing.Point(72, 61)
        Me.ButtonValidate.Name = "ButtonValidate"
        Me.ButtonValidate.Size = New System.Drawing.Size(90, 41)
        Me.ButtonValidate.TabIndex = 10
        Me.ButtonValidate.Text = "Valider"
        Me.ButtonValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidate.UseVisualStyleBackColor = True
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'Frm_WorkSpaceManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 114)
        Me.Controls.Add(Me.ButtonValidate)
        Me.Controls.Add(Me.TextBoxUserWorkSpaceName)
        Me.Name = "Frm_WorkSpaceManagement"
        Me.Text = "Ajouter un espace de travail :"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxUserWorkSpaceName As System.Windows.Forms.TextBox
    Friend WithEvents ButtonValidate As System.Windows.Forms.Button
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
End Class
