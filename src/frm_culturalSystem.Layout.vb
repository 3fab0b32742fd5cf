' Builds and fills the form that edits a culture system, one ITK per year. On load it fills the
' two price-level combo boxes, then the category list (validation icon and check state per
' category), then calls DisplayCurrentCulturalSystem. Template group boxes are copied into display
' group boxes whose controls carry a two-digit year suffix such as "_y03", and getControl and
' getControls find them again by name substring plus that suffix. ActualizeControlsContent pushes
' values from CompleteItksValue into every value control and colours each one by whether it has a
' value. AddControlsToGroupBox either builds a year's display box in full or, after a button
' click, rebuilds only the tab pages of that year's tab control.
Option Explicit On
Imports CalculateurAlsaren.Data
Imports CalculateurAlsaren.Utilities

Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Set in the second constructor from CloneObject.clone of the caller's object, so edits on
    ''' this form work on what clone returns rather than on the caller's variable.
    ''' </summary>
    Public currentCultureSystem As New CultureSystem
    ''' <summary>
    ''' The second constructor assigns the caller's list reference itself, so changes made through
    ''' this field are seen by the caller's list too.
    ''' </summary>
    Public currentItkGroupDisplayed As New List(Of String)
    ''' <summary>
    ''' Declared without a type, so with Option Strict off it is an Object holding a Boolean.
    ''' </summary>
    Public userModificationSinceSave = False

    ''' <summary>
    ''' Set to True at the end of every AddControlsToGroupBox call, on both the full-build path and
    ''' the refresh path.
    ''' </summary>
    Private currentItkDisplayEnd As Boolean = False
    Private currentTabIndex As Integer = 0
    Public userMessageControlPb As New List(Of String)
#End Region

#Region "Forms initialization"
    ''' <summary>
    ''' Both constructors pass through here, so the designer controls exist before any field is
    ''' filled from a caller's data.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        frm_ItkExample.InitializeComboBoxItems()
    End Sub
    ''' <summary>
    ''' The ByRef parameter is only read and cloned, never reassigned, so the caller's variable
    ''' keeps its object.
    ''' </summary>
    Sub New(ByRef cultureSystem As CultureSystem, ByVal itkGroupDisplayed As List(Of String))
        Me.New()
        currentCultureSystem = CloneObject.clone(cultureSystem)
        currentItkGroupDisplayed = itkGroupDisplayed
    End Sub
    ''' <summary>
    ''' Rebuilds the category list from scratch: image index 1 marks a category whose getValidation
    ''' is true and 0 marks one that is not. A row is checked only if its text appears in
    ''' currentItkGroupDisplayed.
    ''' </summary>
    Private Sub InitializeUserGpDisplayed()
        ' Clear also removes the columns, so calling this again does not add a second "Catégorie"
        ' column.
        ListViewGpDisplayed.Clear()
        ListViewGpDisplayed.Items.Clear()
        ListViewGpDisplayed.View = View.Details
        With ListViewGpDisplayed
            .Columns.Add("Catégorie", 210, HorizontalAlignment.Center)
        End With

        For Each category As String In getAllCategories() 'Fulfilled the listview items
            If currentCultureSystem.getValidation(category) Then
                With ListViewGpDisplayed.Items.Add(category, 1)
                End With
            Else
                With ListViewGpDisplayed.Items.Add(category, 0)
                End With
            End If

        Next

        ' List.Contains compares strings exactly and case-sensitively. For example, with
        ' currentItkGroupDisplayed = {"Irrigation"}, only the Irrigation row ends up checked.
        ' Entries in the list that are not among the seven categories have no effect.
        For Each item As ListViewItem In ListViewGpDisplayed.Items
            If currentItkGroupDisplayed.Contains(item.SubItems(0).Text) Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns a new list on each call. Its order is the row order of the category list view.
    ''' </summary>
    Public Function getAllCategories() As List(Of String)
        Dim tmpCat As New List(Of String)
        tmpCat.Add("Mode de gestion interculture")
        tmpCat.Add("Semis de la culture principale")
        tmpCat.Add("Fertilisation")
        tmpCat.Add("Protection des cultures")
        tmpCat.Add("Irrigation")
        tmpCat.Add("Récolte")
        tmpCat.Add("Observations")
        Return tmpCat
    End Function
    ''' <summary>
    ''' Both combo boxes are cleared first so a repeated call does not duplicate entries. Each ends
    ''' with the same three levels at indexes 0, 1 and 2.
    ''' </summary>
    Private Sub InitializeFrmItems()
        Me.ComboBoxPriceContextImputs.Items.Clear()
        ComboBoxPriceContextImputs.Items.Add("Bas")
        ComboBoxPriceContextImputs.Items.Add("Moyen")
        ComboBoxPriceContextImputs.Items.Add("Haut")

        Me.ComboBoxPriceContextHarvestSell.Items.Clear()
        ComboBoxPriceContextHarvestSell.Items.Add("Bas")
        ComboBoxPriceContextHarvestSell.Items.Add("Moyen")
        ComboBoxPriceContextHarvestSell.Items.Add("Haut")
    End Sub
    ''' <summary>
    ''' Order matters: the combo items and the category list are filled before the display is built,
    ''' and Nothing is passed because no button started this build.
    ''' </summary>
    Private Sub frm_culturalSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeFrmItems()
        InitializeUserGpDisplayed()
        Me.DisplayCurrentCulturalSystem(Nothing)
    End Sub
#End Region

#Region "Display Cultural system structure and manage user valued parameters"

#Region "GroupBox Creator"

#Region "prepareGroupBox Parameters cloned"
    ''' <summary>
    ''' Recursively copies a group box. The dispatch goes by name substring, so a control whose name
    ''' contains "GroupBox" must really be a GroupBox or the cast throws. Controls whose names match
    ''' no branch are not copied. The copy's own Location is not set here.
    ''' </summary>
    Private Function CreateGpDisplay(ByVal gp As GroupBox) As GroupBox

        Dim gpCopy As GroupBox = New GroupBox
        gpCopy.Name = gp.Name
        gpCopy.Size = gp.Size
        gpCopy.BackColor = gp.BackColor
        gpCopy.Text = gp.Text
        gpCopy.Font = gp.Font
        gpCopy.FlatStyle = gp.FlatStyle

        For Each ctrl As Control In gp.Controls
            Dim gpR As Control = New Control
            If ctrl.Name.Contains("GroupBox") Then
                Dim gbi = CType(ctrl, GroupBox)
                ' The recursive call does not copy the inner box's Location, so it is set on the
                ' result afterwards.
                Dim gps = CreateGpDisplay(gbi)
                gps.Name = ctrl.Name
                gps.Font = ctrl.Font
                gps.Text = ctrl.Text
                gps.Location = ctrl.Location
                gps.Size = ctrl.Size
                gpCopy.Controls.Add(gps)
            ElseIf ctrl.Name.Contains("Label") Then
                Dim gbi As Label = New Label
                gbi.Name = ctrl.Name
                gbi.Text = ctrl.Text
                gbi.Location = ctrl.Location
                gbi.Size = ctrl.Size
                gbi.Font = ctrl.Font
                gpCopy.Controls.Add(gbi)
            ElseIf ctrl.Name.Contains("RichTextBox") Then
                Dim gbi As RichTextBox = New RichTextBox
                gbi.Name = ctrl.Name
                gbi.Text = ctrl.Text
                gbi.Location = ctrl.Location
                gbi.Size = ctrl.Size
                gbi.Font = ctrl.Font
                ' Every copied text field, rich or plain, reports edits through ItksValueChange.
                AddHandler gbi.TextChanged, AddressOf ItksValueChange
                gpCopy.Controls.Add(gbi)

            ElseIf ctrl.Name.Contains("TextBox") Then
                Dim gbi As TextBox = New TextBox
                gbi.Name = ctrl.Name
                gbi.Text = ctrl.Text
                gbi.Location = ctrl.Location
                gbi.Size = ctrl.Size
                gbi.Font = ctrl.Font
                AddHandler gbi.TextChanged, AddressOf ItksValueChange
                gpCopy.Controls.Add(gbi)
            End If
        Next
        Return gpCopy
    End Function
#End Region

#Region "GroupBox Cloned on a limited number of propreties "
    ''' <summary>
    ''' Lighter copy used for the per-year header box. Only the box's Size and Font are taken, not
    ''' its Name or Text. Buttons get a tooltip chosen by name, and combo boxes get the template's
    ''' items but not its current text.
    ''' </summary>
    Private Function CreateGpCultureYear(ByVal gp As GroupBox) As GroupBox

        Dim gpCopy As GroupBox = New GroupBox
        Dim tp = New ToolTip
        gpCopy.Size = gp.Size
        gpCopy.Font = gp.Font
        For Each ctrl As Control In gp.Controls
            If ctrl.Name.Contains("Button") Then
                Dim cB = CType(ctrl, Button)
                Dim bton As New Button
                bton.Name = ctrl.Name
                bton.Text = ctrl.Text
                bton.Location = ctrl.Location
                bton.Size = ctrl.Size
                bton.TabStop = ctrl.TabStop


                If bton.Name.Contains("ButtonExportCultureItk") Then
                    ToolTiptiptool.SetToolTip(bton, "Enregistrer la description de l'ITK")
                ElseIf bton.Name.Contains("ButtonImportCultureItk") Then
                    ToolTiptiptool.SetToolTip(bton, "Charger un ITK pré-décrit")
                ElseIf bton.Name.Contains("ButtonDelCulture") Then
                    ToolTiptiptool.SetToolTip(bton, "Supprimer l'ITK en cours")
                ElseIf bton.Name.Contains("ButtonAddCultureItk") Then
                    ToolTiptiptool.SetToolTip(bton, "Ajouter une année (culture)")
                End If
                ' Image is a reference type, so the copy shows the same Image object as the
                ' template button.
                bton.Image = cB.Image
                gpCopy.Controls.Add(bton)

            ElseIf ctrl.Name.Contains("Label") Then
                Dim lbl As New Label
                lbl.Name = ctrl.Name
                lbl.Text = ctrl.Text
                lbl.Location = ctrl.Location
                lbl.Size = ctrl.Size
                gpCopy.Controls.Add(lbl)
            ElseIf ctrl.Name.Contains("ComboBox") Then
                Dim cmobx As New ComboBox
                Dim cmobxP As ComboBox = CType(ctrl, ComboBox)
                cmobx.Name = ctrl.Name
                cmobx.TabIndex = CType(ctrl, ComboBox).TabIndex
                cmobx.AutoCompleteMode = AutoCompleteMode.Suggest
                cmobx.AutoCompleteSource = AutoCompleteSource.ListItems

                cmobx.Size = ctrl.Size
                cmobx.Location = ctrl.Location
                cmobx.DropDownStyle = ComboBoxStyle.DropDown
                cmobx.TabStop = ctrl.TabStop
                ' Every template item must be a String or this loop's conversion throws.
                For Each str As String In cmobxP.Items
                    cmobx.Items.Add(str)
                Next
                gpCopy.Controls.Add(cmobx)
            ElseIf ctrl.Name.Contains("TextBox") Then
                Dim txtBox As New TextBox
                txtBox.Name = ctrl.Name
                txtBox.Text = ctrl.Text
                txtBox.Location = ctrl.Location
                txtBox.Size = ctrl.Size
                txtBox.Font = ctrl.Font
                txtBox.TabStop = ctrl.TabStop
                ' Only the copied text boxes are wired to ItksValueChange here; combo boxes and
                ' buttons get no handler in this method.
                AddHandler txtBox.TextChanged, AddressOf ItksValueChange
                gpCopy.Controls.Add(txtBox)
            End If

        Next
        Return gpCopy
    End Function

#End Region
#End Region

#Region "GroupBox structure managment"

#Region "Actualize Controls content (user modifications or programming import) "
    ''' <summary>
    ''' Walks top-level controls whose names contain "GroupBox", flattening tab controls one level
    ''' into their pages' direct children. CompleteItksValue is called twice per control, once to
    ''' test and once to assign.
    ''' </summary>
    Private Sub ActualizeControlsContent()
        For Each ctrl As Control In Me.Controls
            If ctrl.Name.Contains("GroupBox") Then
                Dim controls As New List(Of Control)
                For Each ctrl2 As Control In ctrl.Controls
                    If ctrl2.Name.Contains("TabControl") Then
                        Dim tb = CType(ctrl2, TabControl)
                        For Each page As TabPage In tb.TabPages
                            For Each ctrlGp As Control In page.Controls
                                controls.Add(ctrlGp)
                            Next
                        Next
                    Else
                        controls.Add(ctrl2)
                    End If
                Next
                For Each ctrl2 As Control In controls

                    ' A name containing Label_SemisCulturePrincipale_DensiteSemisSpe skips the
                    ' colouring branch and only receives its value.
                    If ctrl2.Name.Contains("ComboBox") Or ctrl2.Name.Contains("NumericUpDown") Or ctrl2.Name.Contains("RichTextBox") Or ctrl2.Name.Contains("TextBox") Or ctrl2.Name.Contains("Label_SemisCulturePrincipale_DensiteSemisSpe") Then
                        If Not ctrl2.Name.Contains("Label_SemisCulturePrincipale_DensiteSemisSpe") Then

                            ' The string "nothing" is the no-value result. For example, an empty
                            ' field is painted LightCoral, while a field whose value is "12" gets
                            ' Text "12" and PaleGreen.
                            If Not CompleteItksValue(ctrl2) = "nothing" Then
                                ctrl2.Text = CompleteItksValue(ctrl2)
                                ctrl2.BackColor = Color.PaleGreen
                            Else
                                ctrl2.BackColor = Color.LightCoral
                            End If
                            ' These fields always end up White, overriding the green or coral set
                            ' just above.
                            If ctrl2.Name.Contains("TextBox_SemisCulturePrincipale_DateSemis") Or ctrl2.Name.Contains("TextBox_IntercultureManagement_ModeDestructionInterculture") Or ctrl2.Name.Contains("ComboBox_SemisCulturePrincipale_DateSemis") Or ctrl2.Name.Contains("NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees") Or ctrl2.Name.Contains("NumericUpDown_SemisCulturePrincipale_EcartementRangs") Or ctrl2.Name.Contains("Observations") Then
                                ctrl2.BackColor = Color.White
                            End If

                        Else
                            If ctrl2.Name.Contains("NumericUpDown") Then
                                Dim ctrlNum = CType(ctrl2, NumericUpDown)
                                ' Reached only when the name contains both the label name and
                                ' "NumericUpDown". The returned value must convert to Decimal
                                ' within the control's range.
                                ctrlNum.Value = CompleteItksValue(ctrl2)
                            Else
                                ctrl2.Text = CompleteItksValue(ctrl2)
                            End If
                        End If
                    End If
                Next

                'change the backcolor according the value if empty -> backcolor = lightcoral color normaly the valueneeded = nothing
            End If
        Next
    End Sub
#End Region

#Region "Return all or a specific list of controls"
    ''' <summary>
    ''' Returns every control, in walk order, whose name contains both name and the year suffix. The
    ''' candidates include the tab control itself, each tab page and each page's direct children.
    ''' Controls nested deeper, such as inside inner group boxes, are not searched.
    ''' </summary>
    Public Function getControls(ByRef name As String, ByRef year As Integer) As List(Of Control)
        Dim matchControls As New List(Of Control)
        For Each ctrl As Control In Me.Controls
            If ctrl.Name.Contains("GroupBox") Then
                Dim controls As New List(Of Control)
                For Each ctrl2 As Control In ctrl.Controls
                    If ctrl2.Name.Contains("TabControl") Then
                        Dim tb = CType(ctrl2, TabControl)
                        For Each page As TabPage In tb.TabPages
                            For Each ctrlGp As Control In page.Controls
                                controls.Add(ctrlGp)
                            Next
                            controls.Add(page)
                        Next
                    End If
                    controls.Add(ctrl2)
                Next
                For Each ctrl2 As Control In controls
                    ' For example, name "ComboBox_SemisCulturePrincipale_EspeceSemee" with year 3
                    ' matches a control whose name contains that text and "_y03".
                    If ctrl2.Name.Contains(name) And ctrl2.Name.Contains(getYearControlSuffixe(year)) Then
                        matchControls.Add(ctrl2)
                    End If
                Next
            End If
        Next
        Return matchControls
    End Function
    ''' <summary>
    ''' Same walk as getControls, but later matches overwrite earlier ones, so it returns the last
    ''' match, or Nothing if none. With no declared return type it returns Object, and callers
    ''' convert it.
    ''' </summary>
    Public Function getControl(ByRef name As String, ByRef year As Integer)
        Dim matchControl As Control = Nothing
        For Each ctrl As Control In Me.Controls
            If ctrl.Name.Contains("GroupBox") Then
                Dim controls As New List(Of Control)
                For Each ctrl2 As Control In ctrl.Controls
                    If ctrl2.Name.Contains("TabControl") Then
                        Dim tb = CType(ctrl2, TabControl)
                        For Each page As TabPage In tb.TabPages
                            For Each ctrlGp As Control In page.Controls
                                controls.Add(ctrlGp)
                            Next
                            controls.Add(page)
                        Next
                    End If
                    controls.Add(ctrl2)
                Next
                For Each ctrl2 As Control In controls
                    If ctrl2.Name.Contains(name) And ctrl2.Name.Contains(getYearControlSuffixe(year)) Then
                        matchControl = ctrl2
                    End If
                Next
            End If
        Next
        Return matchControl
    End Function
    ''' <summary>
    ''' Pads to two digits, so 3 gives "_y03" and 12 gives "_y12". Because matching is by substring,
    ''' the padding keeps year 1 ("_y01") from matching year 10's controls.
    ''' </summary>
    Private Function getYearControlSuffixe(ByVal year As Integer) As String
        Dim str = "_y"
        If year < 10 Then
            str = str & "0"
        End If
        str = str & year
        Return str
    End Function
    ''' <summary>
    ''' Same padding rule for tab indexes: 4 gives "_tb04".
    ''' </summary>
    Private Function getTabControlIndexControlSuffixe(ByVal index As Integer) As String
        Dim str = "_tb"
        If index < 10 Then
            str = str & "0"
        End If
        str = str & index
        Return str
    End Function

    ''' <summary>
    ''' Returns a lazy LINQ query typed as Object. It is evaluated when enumerated, sorted top to
    ''' bottom by Y, and controls with equal Y keep their collection order.
    ''' </summary>
    Public Function getControlsByLocationY(ByRef controls As Control.ControlCollection)

        Dim ctrlsOrdered = From ctrl In controls.OfType(Of Control) _
            Order By ctrl.Location.Y

        Return ctrlsOrdered
    End Function
    ''' <summary>
    ''' Full build when buttonClicked is Nothing: every template control is added to
    ''' groupBoxDisplay, and each tab control gets one page per sowing, harvest or multi-annual
    ''' harvest entry. After a click, only the tab controls of the clicked year's display box are
    ''' rebuilt, and non-tab controls are not added again.
    ''' </summary>
    Private Sub AddControlsToGroupBox(ByRef groupBoxControls As GroupBox, ByRef groupBoxDisplay As GroupBox, ByVal itkNumber As Integer, ByRef itk As Itk, Optional ByRef buttonClicked As Button = Nothing)
        For Each ctrlGroupBox As Control In getControlsByLocationY(groupBoxControls.Controls)
            If ctrlGroupBox.Name.Contains("TabControl") Then
                Dim displayTabControl = New TabControl()
                setControlName(ctrlGroupBox, displayTabControl, itkNumber, itk, False, 0)
                Dim controlBox = CType(ctrlGroupBox, TabControl)
                Dim pagesToCreates = New List(Of TabPage)
                Dim titleIsNumber = False
                ' A tab control whose name matches none of these three gets no pages.
                If ctrlGroupBox.Name.Contains("TabControl_SemisCulturePrincipale_Semis") Then
                    For i = 0 To itk.principalCultureSemis_itksSemisParameters.Count - 1
                        ' The integer argument becomes the page text, which is overwritten below.
                        Dim page As New TabPage(i)
                        pagesToCreates.Add(page)
                    Next
                    titleIsNumber = True
                ElseIf ctrlGroupBox.Name.Contains("TabControl_Recolte_recoltes") Then
                    ' For example, with harvest_Recolts.Count = 3, the pages are titled "R.
                    ' princ", "1" and "2".
                    For i = 0 To itk.harvest_Recolts.Count - 1
                        Dim page As New TabPage(i)
                        pagesToCreates.Add(page)
                    Next
                ElseIf ctrlGroupBox.Name.Contains("TabControl_RecoltPluriAnnuelle_Recoltes") Then
                    For i = 0 To itk.harvestMultiAnnual_Recolts.Count - 1
                        Dim page As New TabPage(i)
                        pagesToCreates.Add(page)
                    Next
                End If

                Dim refreshTabs = False
                ' A click counts only if the button sits directly in this display box and its name
                ' carries this year's suffix. Otherwise this tab control keeps its pages.
                If Not buttonClicked Is Nothing Then
                    If buttonClicked.Parent.Name = groupBoxDisplay.Name Then
                        If buttonClicked.Name.Contains(getYearControlSuffixe(itkNumber)) Then
                            ' Reuses the display tab control built earlier, which the lookup finds
                            ' only if its name contains the template's name and this year's
                            ' suffix.
                            displayTabControl = getControl(ctrlGroupBox.Name, itkNumber)
                            Dim oldPages = displayTabControl.TabPages.Cast(Of TabPage)().ToList()
                            displayTabControl.TabPages.Clear()
                            For Each oldPage As TabPage In oldPages
                                ' Removing pages from TabPages does not dispose them, so they are
                                ' disposed explicitly.
                                oldPage.Dispose()
                            Next
                            refreshTabs = True
                        End If
                    End If
                Else
                    refreshTabs = True
                End If

                If refreshTabs Then
                    For Each page As TabPage In pagesToCreates
                        ' Each new page is named and filled from the template's first page, which
                        ' serves as the layout model for every entry.
                        setControlName((controlBox.TabPages(0)), page, itkNumber, itk, True, pagesToCreates.IndexOf(page))
                        If pagesToCreates.IndexOf(page) = 0 Then
                            If titleIsNumber Then
                                page.Text = "C. princ"
                            Else
                                page.Text = "R. princ"
                            End If
                        Else
                            ' The page's position in pagesToCreates becomes its title through
                            ' implicit Integer-to-String conversion.
                            page.Text = pagesToCreates.IndexOf(page)
                        End If
                        For Each ctrl As Control In getControlsByLocationY(controlBox.TabPages(0).Controls)
                            AddControlToObject(ctrl, page, itkNumber, True, pagesToCreates.IndexOf(page), itk)
                        Next
                        displayTabControl.TabPages.Add(page)

                    Next
                    ' On a refresh the reused tab control is already on the form, so only a full
                    ' build attaches the new one.
                    If buttonClicked Is Nothing Then
                        AddControlToObject(displayTabControl, groupBoxDisplay, itkNumber, False, 0, itk)
                    Else
                        ' titleIsNumber is false for both harvest kinds, so this species
                        ' reselection runs for harvest refreshes only.
                        If Not titleIsNumber Then
                            Dim speName = CType(getControl("ComboBox_SemisCulturePrincipale_EspeceSemee", itkNumber), ComboBox)
                            If Not speName Is Nothing Then
                                Dim cmboxsText = speName.Text
                                ' Clearing then selecting the same species again raises its change
                                ' handler, which lists the year's crops in the new harvest tab.
                                speName.SelectedIndex = -1
                                speName.SelectedIndex = speName.FindStringExact(cmboxsText)
                            End If
                        End If
                    End If

                End If
            Else
                ' Non-tab controls are added once, on the full build only.
                If buttonClicked Is Nothing Then
                    AddControlToObject(ctrlGroupBox, groupBoxDisplay, itkNumber, False, 0, itk)
                End If
            End If
        Next
        currentItkDisplayEnd = True
    End Sub
#End Region

#End Region

#End Region

#Region "other methods"

    ''' <summary>
    ''' Raises TimeExpired with a fixed English message.
    ''' </summary>
    Public Sub RaiseTimeExpiredEvent()
        RaiseEvent TimeExpired("Your time has run out")
    End Sub
#End Region

End Class
