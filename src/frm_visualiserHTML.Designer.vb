Partial Class frm_visualiserHTML
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents AxWebBrowserSummaryHtml As AxSHDocVw.AxWebBrowser

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_visualiserHTML))
        Me.AxWebBrowserSummaryHtml = New AxSHDocVw.AxWebBrowser
        Me.btApercu = New System.Windows.Forms.Button
        Me.btSave = New System.Windows.Forms.Button
        Me.btExcel = New System.Windows.Forms.Button
        CType(Me.AxWebBrowserSummaryHtml, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxWebBrowserSummaryHtml
        '
        Me.AxWebBrowserSummaryHtml.Enabled = True
        Me.AxWebBrowserSummaryHtml.Location = New System.Drawing.Point(8, 40)
        Me.AxWebBrowserSummaryHtml.OcxState = CType(resources.GetObject("AxWebBrowserSummaryHtml.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowserSummaryHtml.Size = New System.Drawing.Size(928, 600)
        Me.AxWebBrowserSummaryHtml.TabIndex = 0
        '
        'btApercu
        '
        Me.btApercu.Image = CType(resources.GetObject("btApercu.Image"), System.Drawing.Image)
        Me.btApercu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btApercu.Location = New System.Drawing.Point(208, 6)
        Me.btApercu.Name = "btApercu"
        Me.btApercu.Size = New System.Drawing.Size(176, 32)
        Me.btApercu.TabIndex = 1
        Me.btApercu.Text = "Aperçu avant impression"
        Me.btApercu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btSave
        '
        Me.btSave.Image = CType(resources.GetObject("btSave.Image"), System.Drawing.Image)
        Me.btSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSave.Location = New System.Drawing.Point(428, 6)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(136, 32)
        Me.btSave.TabIndex = 2
        Me.btSave.Text = "Enregistrer sous"
        Me.btSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btExcel
        '
        Me.btExcel.Image = CType(resources.GetObject("btExcel.Image"), System.Drawing.Image)
        Me.btExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExcel.Location = New System.Drawing.Point(608, 6)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(123, 32)
        Me.btExcel.TabIndex = 3
        Me.btExcel.Text = "Ouvrir sous Excel"
        Me.btExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_visualiserHTML
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(952, 653)
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btApercu)
        Me.Controls.Add(Me.AxWebBrowserSummaryHtml)
        Me.MinimumSize = New System.Drawing.Size(700, 120)
        Me.Name = "frm_visualiserHTML"
        CType(Me.AxWebBrowserSummaryHtml, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents btApercu As System.Windows.Forms.Button
    Friend WithEvents btExcel As System.Windows.Forms.Button
End Class
