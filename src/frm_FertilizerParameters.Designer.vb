<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FertilizerParameters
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxWorkName = New System.Windows.Forms.TextBox()
        Me.NumericUpDownHighPriceContext = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownNRJCost = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownMiddlePriceContext = New System.Windows.Forms.NumericUpDown()
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.ButtonValidate = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDownLowPriceContext = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.NumericUpDownHighPriceContext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMiddlePriceContext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLowPriceContext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(63, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nom de l'engrai :"
        '
        'TextBoxWorkName
        '
        Me.TextBoxWorkName.Enabled = False
        Me.TextBoxWorkName.Location = New System.Drawing.Point(166, 24)
        Me.TextBoxWorkName.Name = "TextBoxWorkName"
        Me.TextBoxWorkName.Size = New System.Drawing.Size(153, 20)
        Me.TextBoxWorkName.TabIndex = 1
        '
        'NumericUpDownHighPriceContext
        '
        Me.NumericUpDownHighPriceContext.DecimalPlaces = 2
        Me.NumericUpDownHighPriceContext.Location = New System.Drawing.Point(212, 94)
        Me.NumericUpDownHighPriceContext.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownHighPriceContext.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownHighPriceContext.Name = "NumericUpDownHighPriceContext"
        Me.NumericUpDownHighPriceContext.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownHighPriceContext.TabIndex = 3
        Me.NumericUpDownHighPriceContext.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'NumericUpDownNRJCost
        '
        Me.NumericUpDownNRJCost.DecimalPlaces = 3
        Me.NumericUpDownNRJCost.Location = New System.Drawing.Point(212, 73)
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
        Me.Label3.Location = New System.Drawing.Point(47, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Contexte de prix haut (€/kg) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(89, 75)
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
        Me.Label5.Location = New System.Drawing.Point(37, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Contexte de prix moyen (€/kg) :"
        '
        'NumericUpDownMiddlePriceContext
        '
        Me.NumericUpDownMiddlePriceContext.DecimalPlaces = 2
        Me.NumericUpDownMiddlePriceContext.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownMiddlePriceContext.Location = New System.Drawing.Point(212, 63)
        Me.NumericUpDownMiddlePriceContext.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownMiddlePriceContext.Name = "NumericUpDownMiddlePriceContext"
        Me.NumericUpDownMiddlePriceContext.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownMiddlePriceContext.TabIndex = 10
        Me.NumericUpDownMiddlePriceContext.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'ButtonReset
        '
        Me.ButtonReset.Image = My.Resources.Resources.emblem_certified
        Me.ButtonReset.Location = New System.Drawing.Point(95, 294)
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
        Me.ButtonValidate.Location = New System.Drawing.Point(212, 294)
        Me.ButtonValidate.Name = "ButtonValidate"
        Me.ButtonValidate.Size = New System.Drawing.Size(111, 42)
        Me.ButtonValidate.TabIndex = 0
        Me.ButtonValidate.Text = "Valider"
        Me.ButtonValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidate.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Contexte de prix bas (€/kg) :"
        '
        'NumericUpDownLowPriceContext
        '
        Me.NumericUpDownLowPriceContext.DecimalPlaces = 2
        Me.NumericUpDownLowPriceContext.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownLowPriceContext.Location = New System.Drawing.Point(212, 29)
        Me.NumericUpDownLowPriceContext.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownLowPriceContext.Name = "NumericUpDownLowPriceContext"
        Me.NumericUpDownLowPriceContext.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDownLowPriceContext.TabIndex = 12
        Me.NumericUpDownLowPriceContext.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownHighPriceContext)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownLowPriceContext)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownMiddlePriceContext)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 142)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coût de l'engrai :"
        '
        'frm_FertilizerParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 348)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NumericUpDownNRJCost)
        Me.Controls.Add(Me.TextBoxWorkName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonValidate)
        Me.Name = "frm_FertilizerParameters"
        Me.Text = "Travaux :"
        CType(Me.NumericUpDownHighPriceContext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNRJCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMiddlePriceContext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLowPriceContext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonValidate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxWorkName As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownHighPriceContext As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNRJCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMiddlePriceContext As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLowPriceContext As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
