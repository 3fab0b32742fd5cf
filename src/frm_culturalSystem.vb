Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

    'Info about the opened Culture System

    'Variables
    Friend Delegate Sub TimeExpiredEventHandler(ByVal message As String)
    ''' <summary>
    ''' Being Private, this event can only be raised from inside this class, and each handler
    ''' receives a single message string, as the delegate above defines.
    ''' </summary>
    Private Event TimeExpired As TimeExpiredEventHandler 'Event used to refesh the current item selection when the number of days selected by the user is overtaken

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed parts are released only when disposing is True. On the finalizer path they
            ' are skipped.
            If disposing AndAlso components IsNot Nothing Then
                ' This releases the ImageList and ToolTip, because both were created with
                ' Me.components as their container.
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if components.Dispose
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_culturalSystem))
        Me.CheckBoxCheckAll = New System.Windows.Forms.CheckBox()
        Me.ListViewGpDisplayed = New System.Windows.Forms.ListView()
        Me.ImageListListViewGpDisplayed = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxPriceContextImputs = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonSaveCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonRefreshCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonExportCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonDisplayFrmImage = New System.Windows.Forms.Button()
        Me.LabelItkDescription = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxPriceContextHarvestSell = New System.Windows.Forms.ComboBox()
        Me.GroupBoxLegende = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxCultureSystemInformations = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelCulturalSystemName = New System.Windows.Forms.Label()
        Me.GroupBoxLegende.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBoxCheckAll
        '
        Me.CheckBoxCheckAll.AutoSize = True
        Me.CheckBoxCheckAll.Location = New System.Drawing.Point(156, 171)
        Me.CheckBoxCheckAll.Name = "CheckBoxCheckAll"
        Me.CheckBoxCheckAll.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxCheckAll.TabIndex = 21
        Me.CheckBoxCheckAll.Text = "cocher tout"
        Me.CheckBoxCheckAll.UseVisualStyleBackColor = True
        Me.CheckBoxCheckAll.Visible = False
        '
        'ListViewGpDisplayed
        '
        Me.ListViewGpDisplayed.CheckBoxes = True
        Me.ListViewGpDisplayed.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListViewGpDisplayed.Location = New System.Drawing.Point(15, 41)
        Me.ListViewGpDisplayed.Name = "ListViewGpDisplayed"
        Me.ListViewGpDisplayed.Scrollable = False
        Me.ListViewGpDisplayed.Size = New System.Drawing.Size(221, 125)
        Me.ListViewGpDisplayed.SmallImageList = Me.ImageListListViewGpDisplayed
        Me.ListViewGpDisplayed.TabIndex = 22
        Me.ListViewGpDisplayed.UseCompatibleStateImageBehavior = False
        Me.ListViewGpDisplayed.Visible = False
        '
        'ImageListListViewGpDisplayed
        '
        Me.ImageListListViewGpDisplayed.ImageStream = CType(resources.GetObject("ImageListListViewGpDisplayed.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListListViewGpDisplayed.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListListViewGpDisplayed.Images.SetKeyName(0, "emblem-certified.png")
        Me.ImageListListViewGpDisplayed.Images.SetKeyName(1, "emblem-certified-green.png")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(447, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Nom du système de culture :"
        '
        'ComboBoxPriceContextImputs
        '
        Me.ComboBoxPriceContextImputs.FormattingEnabled = True
        Me.ComboBoxPriceContextImputs.Location = New System.Drawing.Point(467, 115)
        Me.ComboBoxPriceContextImputs.Name = "ComboBoxPriceContextImputs"
        Me.ComboBoxPriceContextImputs.Size = New System.Drawing.Size(99, 21)
        Me.ComboBoxPriceContextImputs.TabIndex = 26
        Me.ComboBoxPriceContextImputs.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(260, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Contexte de prix d'achat des fertilisants :"
        '
        'ButtonSaveCulturalSystem
        '
        Me.ButtonSaveCulturalSystem.Image = Global.CalculateurAlsaren.My.Resources.Resources.save
        Me.ButtonSaveCulturalSystem.Location = New System.Drawing.Point(835, 12)
        Me.ButtonSaveCulturalSystem.Name = "ButtonSaveCulturalSystem"
        Me.ButtonSaveCulturalSystem.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSaveCulturalSystem.TabIndex = 25
        Me.ButtonSaveCulturalSystem.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSaveCulturalSystem, "Enregistrer la description du système de culture")
        Me.ButtonSaveCulturalSystem.UseVisualStyleBackColor = True
        '
        'ButtonRefreshCulturalSystem
        '
        Me.ButtonRefreshCulturalSystem.Image = Global.CalculateurAlsaren.My.Resources.Resources.Refresh3
        Me.ButtonRefreshCulturalSystem.Location = New System.Drawing.Point(873, 13)
        Me.ButtonRefreshCulturalSystem.Name = "ButtonRefreshCulturalSystem"
        Me.ButtonRefreshCulturalSystem.Size = New System.Drawing.Size(32, 32)
        Me.ButtonRefreshCulturalSystem.TabIndex = 1
        Me.ButtonRefreshCulturalSystem.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonRefreshCulturalSystem, "Actualiser l'affichage")
        Me.ButtonRefreshCulturalSystem.UseVisualStyleBackColor = True
        Me.ButtonRefreshCulturalSystem.Visible = False
        '
        'ButtonExportCulturalSystem
        '
        Me.ButtonExportCulturalSystem.Image = Global.CalculateurAlsaren.My.Resources.Resources.export
        Me.ButtonExportCulturalSystem.Location = New System.Drawing.Point(835, 48)
        Me.ButtonExportCulturalSystem.Name = "ButtonExportCulturalSystem"
        Me.ButtonExportCulturalSystem.Size = New System.Drawing.Size(32, 32)
        Me.ButtonExportCulturalSystem.TabIndex = 52
        Me.ButtonExportCulturalSystem.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonExportCulturalSystem, "exporter la description du système de culture")
        Me.ButtonExportCulturalSystem.UseVisualStyleBackColor = True
        '
        'ButtonDisplayFrmImage
        '
        Me.ButtonDisplayFrmImage.Image = Global.CalculateurAlsaren.My.Resources.Resources.gnome_settings_accessibility_technologies
        Me.ButtonDisplayFrmImage.Location = New System.Drawing.Point(873, 48)
        Me.ButtonDisplayFrmImage.Name = "ButtonDisplayFrmImage"
        Me.ButtonDisplayFrmImage.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDisplayFrmImage.TabIndex = 53
        Me.ButtonDisplayFrmImage.TabStop = False
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDisplayFrmImage, "Visualiser l'image descriptive du système de culture")
        Me.ButtonDisplayFrmImage.UseVisualStyleBackColor = True
        Me.ButtonDisplayFrmImage.Visible = False
        '
        'LabelItkDescription
        '
        Me.LabelItkDescription.AutoSize = True
        Me.LabelItkDescription.Location = New System.Drawing.Point(12, 23)
        Me.LabelItkDescription.Name = "LabelItkDescription"
        Me.LabelItkDescription.Size = New System.Drawing.Size(211, 13)
        Me.LabelItkDescription.TabIndex = 28
        Me.LabelItkDescription.Text = "Elements de description de l'ITK à afficher :"
        Me.LabelItkDescription.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(261, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(195, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Contexte de prix de vente de la récolte :"
        '
        'ComboBoxPriceContextHarvestSell
        '
        Me.ComboBoxPriceContextHarvestSell.FormattingEnabled = True
        Me.ComboBoxPriceContextHarvestSell.Location = New System.Drawing.Point(467, 142)
        Me.ComboBoxPriceContextHarvestSell.Name = "ComboBoxPriceContextHarvestSell"
        Me.ComboBoxPriceContextHarvestSell.Size = New System.Drawing.Size(99, 21)
        Me.ComboBoxPriceContextHarvestSell.TabIndex = 29
        Me.ComboBoxPriceContextHarvestSell.TabStop = False
        '
        'GroupBoxLegende
        '
        Me.GroupBoxLegende.Controls.Add(Me.Label58)
        Me.GroupBoxLegende.Controls.Add(Me.Label59)
        Me.GroupBoxLegende.Controls.Add(Me.Label60)
        Me.GroupBoxLegende.Controls.Add(Me.Panel3)
        Me.GroupBoxLegende.Controls.Add(Me.Panel2)
        Me.GroupBoxLegende.Controls.Add(Me.Panel1)
        Me.GroupBoxLegende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLegende.Location = New System.Drawing.Point(230, 5)
        Me.GroupBoxLegende.Name = "GroupBoxLegende"
        Me.GroupBoxLegende.Size = New System.Drawing.Size(202, 88)
        Me.GroupBoxLegende.TabIndex = 43
        Me.GroupBoxLegende.TabStop = False
        Me.GroupBoxLegende.Text = "Légende (type d'information) :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(53, 66)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(111, 13)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "Information complétée"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(53, 44)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(111, 13)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "Information facultative"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(53, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 13)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "Information requise"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel3.Location = New System.Drawing.Point(17, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(20, 20)
        Me.Panel3.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(17, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(20, 20)
        Me.Panel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCoral
        Me.Panel1.Location = New System.Drawing.Point(17, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(20, 20)
        Me.Panel1.TabIndex = 0
        '
        'GroupBoxCultureSystemInformations
        '
        Me.GroupBoxCultureSystemInformations.Location = New System.Drawing.Point(10, 337)
        Me.GroupBoxCultureSystemInformations.Name = "GroupBoxCultureSystemInformations"
        Me.GroupBoxCultureSystemInformations.Size = New System.Drawing.Size(139, 153)
        Me.GroupBoxCultureSystemInformations.TabIndex = 51
        Me.GroupBoxCultureSystemInformations.TabStop = False
        Me.GroupBoxCultureSystemInformations.Text = "Informations du système de culture :"
        Me.GroupBoxCultureSystemInformations.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(654, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 23)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "Vérif nbre item"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'LabelCulturalSystemName
        '
        Me.LabelCulturalSystemName.AutoSize = True
        Me.LabelCulturalSystemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCulturalSystemName.Location = New System.Drawing.Point(668, 41)
        Me.LabelCulturalSystemName.Name = "LabelCulturalSystemName"
        Me.LabelCulturalSystemName.Size = New System.Drawing.Size(55, 16)
        Me.LabelCulturalSystemName.TabIndex = 55
        Me.LabelCulturalSystemName.Text = "Label4"
        '
        'frm_culturalSystem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1349, 616)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelCulturalSystemName)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonDisplayFrmImage)
        Me.Controls.Add(Me.ButtonExportCulturalSystem)
        Me.Controls.Add(Me.GroupBoxCultureSystemInformations)
        Me.Controls.Add(Me.GroupBoxLegende)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxPriceContextHarvestSell)
        Me.Controls.Add(Me.LabelItkDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxPriceContextImputs)
        Me.Controls.Add(Me.ButtonSaveCulturalSystem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListViewGpDisplayed)
        Me.Controls.Add(Me.CheckBoxCheckAll)
        Me.Controls.Add(Me.ButtonRefreshCulturalSystem)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Location = New System.Drawing.Point(224, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_culturalSystem"
        Me.Text = "Description des systèmes de culture"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBoxLegende.ResumeLayout(False)
        Me.GroupBoxLegende.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to its Click event; the button starts
    ''' hidden and is skipped by Tab navigation.
    ''' </summary>
    Friend WithEvents ButtonRefreshCulturalSystem As System.Windows.Forms.Button
    ''' <summary>
    ''' Placed at y 171, just below ListViewGpDisplayed, whose bottom edge is at 41 + 125 = 166; it
    ''' starts hidden like the list.
    ''' </summary>
    Friend WithEvents CheckBoxCheckAll As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Checkbox items with no header and Scrollable set to False, so items beyond the 221 by 125
    ''' area are clipped rather than reachable by scrolling.
    ''' </summary>
    Friend WithEvents ListViewGpDisplayed As System.Windows.Forms.ListView
    ''' <summary>
    ''' ListViewGpDisplayed takes its small icons from this list, keyed emblem-certified at index 0
    ''' and emblem-certified-green at index 1.
    ''' </summary>
    Friend WithEvents ImageListListViewGpDisplayed As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonSaveCulturalSystem As System.Windows.Forms.Button
    ''' <summary>
    ''' The designer adds no items, so the list starts empty; TabStop is off, so Tab navigation
    ''' skips it.
    ''' </summary>
    Friend WithEvents ComboBoxPriceContextImputs As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Created with the components container, so the Dispose override releases it; it holds the
    ''' hover texts of the four icon buttons.
    ''' </summary>
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents LabelItkDescription As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPriceContextHarvestSell As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The group box font is bold, so the three legend labels set their own regular font to avoid
    ''' inheriting the bold.
    ''' </summary>
    Friend WithEvents GroupBoxLegende As System.Windows.Forms.GroupBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel1 (LightCoral), Panel2 (White) and Panel3 (PaleGreen) are the legend swatches for
    ''' required, optional and completed information, matching Label60, Label59 and Label58.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Starts hidden and holds no child controls in the designer.
    ''' </summary>
    Friend WithEvents GroupBoxCultureSystemInformations As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonExportCulturalSystem As Button
    Friend WithEvents ButtonDisplayFrmImage As Button
    Friend WithEvents Button1 As Button
    ''' <summary>
    ''' Shown in bold next to Label1; its designer text is only the default "Label4".
    ''' </summary>
    Friend WithEvents LabelCulturalSystemName As Label
End Class
