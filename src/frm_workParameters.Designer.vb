<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_workParameters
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxMaterialName = New System.Windows.Forms.TextBox
        Me.TextBoxWorkName = New System.Windows.Forms.TextBox
        Me.NumericUpDownCMMO = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownNRJCost = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.NumericUpDownWorkingTime = New System.Windows.Forms.NumericUpDown
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonReset = New System.Windows.Forms.Button
        Me.ButtonValidate = New System.Windows.Forms.Button
        CType(Me.NumericUpDownCMMO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWorkingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(58, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Type de travail :"
        '
        'TextBoxMaterialName
        '
        Me.TextBoxMaterialName.Location = New System.Drawing.Point(161, 66)
        Me.TextBoxMaterialName.Name = "TextBoxMaterialName"
        Me.TextBoxMaterialName.Size = New System.Drawing.Size(153, 20)
        Me.TextBoxMaterialName.TabIndex = 2
        '
        'TextBoxWorkName
        '
        Me.TextBoxWorkName.Location = New System.Drawing.Point(161, 35)
        Me.TextBoxWorkName.Name = "TextBoxWorkName"
        Me.TextBoxWorkName.Size = New System.Drawing.Size(153, 20)
        Me.TextBoxWorkName.TabIndex = 1
        '
        'NumericUpDownCMMO
        '
        Me.NumericUpDownCMMO.DecimalPlaces = 2
        Me.NumericUpDownCMMO.Location = New System.Drawing.Point(161, 97)
        Me.NumericUpDownCMMO.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownCMMO.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownCMMO.Name = "NumericUpDownCMMO"
        Me.NumericUpDownCMMO.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownCMMO.TabIndex = 3
        Me.NumericUpDownCMMO.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'NumericUpDownNRJCost
        '
        Me.NumericUpDownNRJCost.DecimalPlaces = 2
        Me.NumericUpDownNRJCost.Location = New System.Drawing.Point(161, 126)
        Me.NumericUpDownNRJCost.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownNRJCost.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownNRJCost.Name = "NumericUpDownNRJCost"
        Me.NumericUpDownNRJCost.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownNRJCost.TabIndex = 4
        Me.NumericUpDownNRJCost.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Matériel type :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "CMMO (€/ha) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(38, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Coûts NRJ (GJ/ha) :"
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Temps de travail (h/ha) :"
        '
        'NumericUpDownWorkingTime
        '
        Me.NumericUpDownWorkingTime.DecimalPlaces = 2
        Me.NumericUpDownWorkingTime.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownWorkingTime.Location = New System.Drawing.Point(161, 156)
        Me.NumericUpDownWorkingTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownWorkingTime.Name = "NumericUpDownWorkingTime"
        Me.NumericUpDownWorkingTime.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownWorkingTime.TabIndex = 10
        Me.NumericUpDownWorkingTime.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'ButtonReset
        '
        Me.ButtonReset.Image = My.Resources.Resources.emblem_certified
        Me.ButtonReset.Location = New System.Drawing.Point(10, 200)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(111, 42)
        Me.ButtonReset.TabIndex = 9
        Me.ButtonReset.Text = "Annuler"
        Me.ButtonReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonReset.UseVisualStyleBackColor = True
        Me.ButtonReset.Visible = False
        '
        'ButtonValidate
        '
        Me.ButtonValidate.Image = My.Resources.Resources.emblem_certified_green
        Me.ButtonValidate.Location = New System.Drawing.Point(127, 200)
        Me.ButtonValidate.Name = "ButtonValidate"
        Me.ButtonValidate.Size = New System.Drawing.Size(111, 42)
        Me.ButtonValidate.TabIndex = 0
        Me.ButtonValidate.Text = "Valider"
        Me.ButtonValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidate.UseVisualStyleBackColor = True
        '
        'frm_workParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 264)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NumericUpDownWorkingTime)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDownNRJCost)
        Me.Controls.Add(Me.NumericUpDownCMMO)
        Me.Controls.Add(Me.TextBoxWorkName)
        Me.Controls.Add(Me.TextBoxMaterialName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonValidate)
        Me.Name = "frm_workParameters"
        Me.Text = "Travaux :"
        CType(Me.NumericUpDownCMMO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWorkingTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonValidate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMaterialName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWorkName As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownCMMO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNRJCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownWorkingTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
End Class
