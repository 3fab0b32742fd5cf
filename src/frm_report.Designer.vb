<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_report
    Inherits System.Windows.Forms.Form

    'Form reste à la disposition de Windows Forms.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RichTextBoxReport = New System.Windows.Forms.RichTextBox
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.PictureBoxReport = New System.Windows.Forms.PictureBox
        CType(Me.PictureBoxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBoxReport
        '
        Me.RichTextBoxReport.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBoxReport.Name = "RichTextBoxReport"
        Me.RichTextBoxReport.Size = New System.Drawing.Size(742, 534)
        Me.RichTextBoxReport.TabIndex = 0
        Me.RichTextBoxReport.Text = ""
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = My.Resources.Resources.fermer
        Me.ButtonClose.Location = New System.Drawing.Point(309, 552)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(100, 32)
        Me.ButtonClose.TabIndex = 1
        Me.ButtonClose.Text = "Fermer"
        Me.ButtonClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'PictureBoxReport
        '
        Me.PictureBoxReport.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxReport.Name = "PictureBoxReport"
        Me.PictureBoxReport.Size = New System.Drawing.Size(742, 534)
        Me.PictureBoxReport.TabIndex = 2
        Me.PictureBoxReport.TabStop = False
        '
        'frm_report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 591)
        Me.Controls.Add(Me.PictureBoxReport)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.RichTextBoxReport)
        Me.Name = "frm_report"
        Me.Text = "Descriptif des calculs effectués :"
        CType(Me.PictureBoxReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Public WithEvents RichTextBoxReport As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBoxReport As System.Windows.Forms.PictureBox
End Class
