<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_irrigationParameters
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabelIrrigation = New System.Windows.Forms.Label()
        Me.NumericUpDownCMMO = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownNRJCost = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.ButtonValidate = New System.Windows.Forms.Button()
        CType(Me.NumericUpDownCMMO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelIrrigation
        '
        Me.LabelIrrigation.AutoSize = True
        Me.LabelIrrigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIrrigation.Location = New System.Drawing.Point(141, 24)
        Me.LabelIrrigation.Name = "LabelIrrigation"
        Me.LabelIrrigation.Size = New System.Drawing.Size(57, 13)
        Me.LabelIrrigation.TabIndex = 1
        Me.LabelIrrigation.Text = "Irrigation"
        '
        'NumericUpDownCMMO
        '
        Me.NumericUpDownCMMO.DecimalPlaces = 2
        Me.NumericUpDownCMMO.Location = New System.Drawing.Point(178, 58)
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
        Me.NumericUpDownNRJCost.Location = New System.Drawing.Point(178, 87)
        Me.NumericUpDownNRJCost.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownNRJCost.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownNRJCost.Name = "NumericUpDownNRJCost"
        Me.NumericUpDownNRJCost.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownNRJCost.TabIndex = 4
        Me.NumericUpDownNRJCost.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "CMMO (€/ha) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Coûts NRJ (GJ/ha) :"
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Image = My.Resources.Resources.emblem_certified
        Me.ButtonReset.Location = New System.Drawing.Point(51, 137)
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
        Me.ButtonValidate.Location = New System.Drawing.Point(168, 137)
        Me.ButtonValidate.Name = "ButtonValidate"
        Me.ButtonValidate.Size = New System.Drawing.Size(111, 42)
        Me.ButtonValidate.TabIndex = 0
        Me.ButtonValidate.Text = "Valider"
        Me.ButtonValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidate.UseVisualStyleBackColor = True
        '
        'frm_irrigationParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 196)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NumericUpDownNRJCost)
        Me.Controls.Add(Me.NumericUpDownCMMO)
        Me.Controls.Add(Me.LabelIrrigation)
        Me.Controls.Add(Me.ButtonValidate)
        Me.Name = "frm_irrigationParameters"
        Me.Text = "Travaux :"
        CType(Me.NumericUpDownCMMO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonValidate As System.Windows.Forms.Button
    Friend WithEvents LabelIrrigation As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCMMO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNRJCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
End Class
