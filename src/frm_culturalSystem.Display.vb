' Builds and drives the culture-system editing form. It draws one header column per itk of
' currentCultureSystem and, for each category ticked in ListViewGpDisplayed, a row with a label
' box on the left and a per-year box on the right. Controls are copied from template group boxes
' on frm_ItkExample and renamed with a per-year suffix, which ClicButtonYearItk later reads back
' as an index into itkList. Actions that change the number or order of itks rebuild the whole form
' through FrmMain.DisplayFrmCulturalSystem and close this instance. Sowing and harvest tab edits
' instead redraw in place by calling DisplayCurrentCulturalSystem with the clicked button. The
' handlers at the end keep the system's name and price contexts in step with the screen, and route
' save, export and drawing through FrmMain and Data.AlsarenCalcul.
Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Popules a combobox with standards informations about cultures and specifics implanted cultures (cultures with Itk)
    ''' </summary>
    ''' <param name="control">combobox to populates</param>
    ''' <param name="itkYear">year of the Itk</param>
    ''' <remarks></remarks>
    Public Sub PopulatesComboboxCulturesWithCultures(ByRef control As ComboBox, itkYear As Integer, Optional isAnnualCombobox As Boolean = True)
        ' Names come first from the principal-culture sowings of the given year, in their order
        ' and with repeats kept, and then from the user's standard cultures. Example: sowings
        ' "Blé", "", "Blé" and standards "Blé", "Maïs" give the list Blé, Blé, Maïs.
        Dim CulturalSystemCulturesList As New List(Of Data.CultureParameters)

        ' itkYear is used directly as an index into itkList, so it must lie between 0 and Count-1.
        For Each ItkSemis As Data.ItkSemisParameters In currentCultureSystem.itkList(itkYear).principalCultureSemis_itksSemisParameters


            ' Sowings with an empty culture name are skipped, so they add no blank entry to the
            ' list.
            If ItkSemis.cultureParameters.name <> "" Then
                CulturalSystemCulturesList.Add(ItkSemis.cultureParameters)
            End If
        Next

        ' Clearing before both loops makes repeated calls replace the items instead of appending
        ' to them.
        control.Items.Clear()
        For Each cultureParam As Data.CultureParameters In CulturalSystemCulturesList
            control.Items.Add(cultureParam.name)
        Next

        'Populates others cultures with standards cultures informations
        For Each StdCultureParameters As Data.CultureParameters In main.users.getCurrentUser.alsarenParameters.culturesParameters
            ' Contains compares exact strings, so a standard name already listed from a sowing is
            ' not added again, but a name that differs only in case or spacing is.
            If Not control.Items.Contains(StdCultureParameters.name) Then
                control.Items.Add(StdCultureParameters.name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Get and populates Labels from Cultural System informations customs.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getCultureSystemInformations()

    End Sub

    ''' <summary>
    ''' Renvoi l'année du controle en fonction de son nom
    ''' </summary>
    ''' <param name="controlName">Nom du controle : "XXX_year05"</param>
    ''' <returns>Retourne l'année sous forme d'un Integer [0-99]</returns>
    ''' <remarks></remarks>
    Private Function getYearFromControlName(controlName As String) As Integer
        ' Reads the two characters after the last "_y", so "ButtonDelCulture_y03" gives 3. A name
        ' without "_y" returns 999. Fewer than two characters after the marker makes Substring
        ' throw. Non-digit characters make TryParse leave year at 0, the first index.
        If controlName.Contains("_y") Then
            Dim year As Integer = 0
            Dim substrToInt32 As String = controlName.Substring(controlName.LastIndexOf("_y") + 2, 2)
            Integer.TryParse(substrToInt32, year)
            Return year
        Else
            Return 999
        End If
    End Function

    ''' <summary>
    ''' Works the same way with "_tb": "TabControl_tb02" gives 2. A name without "_tb" returns 999,
    ''' a short tail throws, and unreadable digits give 0.
    ''' </summary>
    Private Function getIndexTabControlFromControlName(controlName As String) As Integer
        If controlName.Contains("_tb") Then
            Dim year As Integer = 0
            Dim substrToInt32 As String = controlName.Substring(controlName.LastIndexOf("_tb") + 3, 2)
            Integer.TryParse(substrToInt32, year)
            Return year

        Else
            Return 999
        End If
    End Function

    ''' <summary>
    ''' The sender is taken as the Button whose suffixed name holds both the action and the itk
    ''' index. The branches are tested in order with Contains and the first match wins, so a new
    ''' button name must not contain an earlier branch's key.
    ''' </summary>
    Private Sub ClicButtonYearItk(sender As Object, e As EventArgs)

        Dim currentBt As Button = sender
        Dim itkIndex As Integer = getYearFromControlName(currentBt.Name)

        ' Export writes only this itk to the chosen file. The default file name is the
        ' intermediate culture name, " - ", and the itk name. The success message appears only
        ' when serialiser returns True.
        If currentBt.Name.Contains("ButtonExportCultureItk") Then ' Export Itk
            Dim dialogResult As DialogResult
            Dim openDialogExportItk As New SaveFileDialog
            ' The folder is created first so the save dialog can open in it even on first use.
            If Not IO.Directory.Exists(repertoireEXE & "\Itinéraires techniques\") Then
                IO.Directory.CreateDirectory(repertoireEXE & "\Itinéraires techniques\")
            End If
            openDialogExportItk.InitialDirectory = (repertoireEXE & "\Itinéraires techniques")
            openDialogExportItk.FileName = currentCultureSystem.itkList(itkIndex).intermediateCulture_Implant_Parameters.name & " - " & currentCultureSystem.itkList(itkIndex).itkName.value
            openDialogExportItk.Filter = "ITK(*.itk)|*.itk"
            dialogResult = openDialogExportItk.ShowDialog
            If dialogResult = Windows.Forms.DialogResult.OK Then
                If currentCultureSystem.itkList(itkIndex).serialiser(openDialogExportItk.FileName) Then MsgBox("L'itinéraire technique : " & openDialogExportItk.FileName & ", a été exporté avec succès")
            End If

        ElseIf currentBt.Name.Contains("ButtonImportCultureItk") Then ' Import Itk
            Dim dialogResult As DialogResult
            Dim openDialogImportItk As New OpenFileDialog
            If Not IO.Directory.Exists(repertoireEXE & "\Itinéraires techniques\") Then
                IO.Directory.CreateDirectory(repertoireEXE & "\Itinéraires techniques\")
            End If
            openDialogImportItk.InitialDirectory = Application.StartupPath & "\Itinéraires techniques"
            openDialogImportItk.Filter = "ITK(*.itk)|*.itk"
            dialogResult = openDialogImportItk.ShowDialog
            If dialogResult = Windows.Forms.DialogResult.OK Then
                ' The imported itk replaces the one at this index. The form is then rebuilt by
                ' FrmMain with the ticked categories from getCheckedItems, and this instance is
                ' closed because its controls were built for the old itk.
                currentCultureSystem.itkList(itkIndex) = Data.Itk.deSerialiser(openDialogImportItk.FileName)
                FrmMain.DisplayFrmCulturalSystem(currentCultureSystem, getCheckedItems)
                Me.Close()
            End If
        ElseIf currentBt.Name.Contains("ButtonDelCulture") Then ' Del itk
            ' Removing or inserting an itk shifts every later index, so the year suffixes already
            ' set in control names would no longer match. That is why these branches rebuild and
            ' close the form instead of redrawing it in place.
            currentCultureSystem.itkList.RemoveAt(itkIndex)
            FrmMain.DisplayFrmCulturalSystem(currentCultureSystem, getCheckedItems)
            Me.Close()
        ElseIf currentBt.Name.Contains("ButtonAddCultureItk") Then ' Add "Add an itk"
            ' The new empty itk goes right after the clicked year, so clicking in the first column
            ' (index 0) inserts at index 1.
            currentCultureSystem.itkList.Insert(itkIndex + 1, New Data.Itk)
            FrmMain.DisplayFrmCulturalSystem(currentCultureSystem, getCheckedItems)
            Me.Close()
        ElseIf currentBt.Name.Contains("Button_SemisCulturePrincipale_AddSemis") Then ' Add Semis
            ' The sowing is inserted after the tab selected in that year's TabControl.
            ' SelectedIndex is -1 when no tab is selected, which gives position 0.
            Dim TabControlSeedingPrincipal As TabControl = getControl("TabControl_SemisCulturePrincipale_Semis", itkIndex)
            currentCultureSystem.itkList(itkIndex).AddNewSemisParameters(TabControlSeedingPrincipal.SelectedIndex + 1)
            ' Sowing and harvest edits keep the itk count unchanged, so the form is redrawn in
            ' place with the clicked button, and focus returns to that button at the end.
            DisplayCurrentCulturalSystem(currentBt)
        ElseIf currentBt.Name.Contains("Button_SemisCulturePrincipale_DelSemis") Then 'Del Semis
            Dim TabControlSeedingPrincipal As TabControl = getControl("TabControl_SemisCulturePrincipale_Semis", itkIndex)
            ' Delete passes the selected tab's own index, not the index plus 1 used when adding.
            currentCultureSystem.itkList(itkIndex).DeleteSemisParameters(TabControlSeedingPrincipal.SelectedIndex)
            DisplayCurrentCulturalSystem(currentBt)
        ElseIf currentBt.Name.Contains("Button_Recolte_AddRecolte") Then ' Add recolt
            Dim TabControlRecolte As TabControl = getControl("TabControl_Recolte_recoltes", itkIndex)
            currentCultureSystem.itkList(itkIndex).AddNewRecolteParameters(TabControlRecolte.SelectedIndex + 1)
            DisplayCurrentCulturalSystem(currentBt)
        ElseIf currentBt.Name.Contains("Button_Recolte_DelRecolte") Then ' Del recolt
            Dim TabControlRecolte As TabControl = getControl("TabControl_Recolte_recoltes", itkIndex)
            currentCultureSystem.itkList(itkIndex).DeleteRecolteParameters(TabControlRecolte.SelectedIndex)
            DisplayCurrentCulturalSystem(currentBt)
        ElseIf currentBt.Name.Contains("Button_RecoltPluriAnnuelle_Addrecolte") Then ' Add MultirecoltParameters
            Dim TabControlMultiRecolt As TabControl = getControl("TabControl_RecoltPluriAnnuelle_Recoltes", itkIndex)
            currentCultureSystem.itkList(itkIndex).AddNewMultiRecolteParameters(TabControlMultiRecolt.SelectedIndex + 1)
            DisplayCurrentCulturalSystem(currentBt)
        ElseIf currentBt.Name.Contains("Button_RecoltPluriAnnuelle_Delrecolte") Then 'Del MultirecoltParameters
            Dim TabControlMultiRecolt As TabControl = getControl("TabControl_RecoltPluriAnnuelle_Recoltes", itkIndex)
            currentCultureSystem.itkList(itkIndex).DeleteMultiRecolteParameters(TabControlMultiRecolt.SelectedIndex)
            DisplayCurrentCulturalSystem(currentBt)
        End If
    End Sub

    ''' <summary>
    ''' Works in two modes. With no button, it hides the older group boxes and adds every box it
    ''' builds to the form. With a button, it builds the same boxes but adds none of them, leaving
    ''' the content refresh to AddControlsToGroupBox (which receives the button) and to
    ''' ActualizeControlsContent.
    ''' </summary>
    Private Sub DisplayCurrentCulturalSystem(Optional ByRef buttonClicked As Button = Nothing)

        LabelCulturalSystemName.Text = currentCultureSystem.name
        ' The price context strings are written through SelectedText, not by choosing a list
        ' index.
        ComboBoxPriceContextImputs.SelectedText = currentCultureSystem.priceContextImputs.value
        ComboBoxPriceContextHarvestSell.SelectedText = currentCultureSystem.priceContextHarvestSell.value

        Dim listCheckedItems As List(Of String)

        ' The legend and information boxes stay visible. Every other form control whose name
        ' contains "GroupBox" is hidden, so boxes from an earlier build do not show under the new
        ' ones.
        If buttonClicked Is Nothing Then ' On cache tous les panneaux d'itk et on affiche seulement ceux qui sont desirés
            For Each control As Control In Me.Controls
                If (control.Name.Contains("GroupBox") And (control.Name <> "GroupBoxLegende") And (control.Name <> "GroupBoxCultureSystemInformations")) Then
                    control.Hide()
                End If
            Next
        End If

        ' Year header columns start at (605, 85), and each following column sits its own width
        ' plus 5 pixels to the right. With 150-pixel boxes, the columns land at X 605, 760 and
        ' 915.
        Dim startPoint As New Point(605, 85)
        For itkIndex As Integer = 0 To currentCultureSystem.itkList.Count - 1 'Pour chaque Itineraire technique (onglets de gauche 01-15)
            Dim currentItk = currentCultureSystem.itkList(itkIndex)
            Dim currentGroupBox As GroupBox = CreateGpCultureYear(My.Forms.frm_ItkExample.GroupBoxYearCulture)
            currentGroupBox.Name = My.Forms.frm_ItkExample.GroupBoxYearCulture.Name & getYearControlSuffixe(itkIndex)
            ' An empty itk name gives "Culture (année 1) : " for index 0, while a named itk gives
            ' "Année 1 : " followed by its name.
            If currentItk.itkName.getValue() = "" Then
                currentGroupBox.Text = "Culture (année " & itkIndex + 1 & ") : " & currentItk.itkName.getValue
            Else
                currentGroupBox.Text = "Année " & itkIndex + 1 & " : " & currentItk.itkName.getValue

            End If

            ' Buttons, the culture combobox and the itk name box get the year suffix so handlers
            ' can read the index back from the name. Only buttons are wired to ClicButtonYearItk;
            ' the other two are wired to ItksValueChange.
            For Each control As Control In currentGroupBox.Controls 'Pour chaque controles contenu dans le group (boutons de la culture)
                If control.Name.Contains("Button") Then
                    control.Name = control.Name & getYearControlSuffixe(itkIndex)
                    AddHandler control.Click, New EventHandler(AddressOf ClicButtonYearItk)
                End If

                If control.Name.Contains("useless_ComboBoxCulture") Then
                    control.Name = control.Name & getYearControlSuffixe(itkIndex)

                    AddHandler control.TextChanged, New EventHandler(AddressOf ItksValueChange)
                End If

                If control.Name.Contains("TextBox_NomItk") Then
                    control.Name = control.Name & getYearControlSuffixe(itkIndex)
                    AddHandler control.TextChanged, New EventHandler(AddressOf ItksValueChange)
                End If

            Next
            ' The header box is placed and made visible in both modes, but it is added to the form
            ' only in a full build.
            currentGroupBox.Location = startPoint
            currentGroupBox.Visible = True
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            startPoint.X = startPoint.X + currentGroupBox.Width + 5
        Next

        ' Category rows put the label box at X 235 and the per-year box at X 600, both starting at
        ' Y 190. After each ticked category, both Y values move down by the left box's height so
        ' the two halves of each row stay aligned.
        Dim groupBoxCritereDisplayPoint As New Point(235, 190)

        listCheckedItems = getCheckedItems()

        ' gpBoxHeight serves as the per-year width of the right box: n itks give 147 × n + 10
        ' pixels, so 3 itks give 451. The size is recomputed on each loop pass, and the last pass
        ' sets the final value.
        Dim gpBoxWidth As Integer = 510
        Dim gpBoxHeight As Integer = 147

        Dim cultureMgntGpBoxDisplayPoint As New Point(600, 190)

        ' The category rows appear in this fixed order whatever the order of the ticked items.
        ' Each test compares the item text exactly.
        If listCheckedItems.Contains("Mode de gestion interculture") Then
            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxIntermediateCultureManagement)

            currentGroupBox.Location = groupBoxCritereDisplayPoint

            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            ' The left box is set to 365 pixels wide and keeps the template's height, which the
            ' right box then copies.
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint

            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            ' The right box takes the left box's name plus "_2", so both boxes of a row can be
            ' found from one name.
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)

                ' AddControlsToGroupBox receives the template row, the target box, the zero-based
                ' year, that year's itk and the clicked button, if any.
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBGestionInterculture, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        If listCheckedItems.Contains("Semis de la culture principale") Then
            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxSemisPrincipalCulture)

            currentGroupBox.Location = groupBoxCritereDisplayPoint

            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True
            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)

                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBSemisCulturePrincipale, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next
            ' In this section the right box is added to the form after its per-year controls are
            ' filled, whereas the other sections add it before.
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        If listCheckedItems.Contains("Fertilisation") Then
            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxFertilizer)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)


            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)

            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBFertilisation, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        If listCheckedItems.Contains("Protection des cultures") Then

            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxCultureProtection)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font

            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBProtectionCulture, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        If listCheckedItems.Contains("Irrigation") Then

            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxIrrigation)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)

            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint

            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font

            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)

                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBIrrigation, currentGpBoxCultureMgnt, yearIndex, itk, Nothing)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If


        If listCheckedItems.Contains("Récolte") Then

            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxHarvestCulture)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBRecolte, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        ' Both the single harvest row and the multi-year harvest row are shown under the one
        ' "Récolte" item.
        If listCheckedItems.Contains("Récolte") Then

            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxHarvestMultiAnnualCulture)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBRecoltePluriAnnuelle, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If

        If listCheckedItems.Contains("Observations") Then
            Dim currentGroupBox As GroupBox = CreateGpDisplay(My.Forms.frm_ItkExample.GroupBoxObservations)

            currentGroupBox.Location = groupBoxCritereDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGroupBox)
            currentGroupBox.Visible = True
            currentGroupBox.Size = New Size(365, currentGroupBox.Size.Height)

            Dim currentGpBoxCultureMgnt As New GroupBox
            currentGpBoxCultureMgnt.Location = cultureMgntGpBoxDisplayPoint
            If buttonClicked Is Nothing Then Me.Controls.Add(currentGpBoxCultureMgnt)
            currentGpBoxCultureMgnt.Font = currentGroupBox.Font
            currentGpBoxCultureMgnt.BackColor = currentGroupBox.BackColor
            currentGpBoxCultureMgnt.Name = currentGroupBox.Name & "_2"
            currentGpBoxCultureMgnt.Visible = True

            Dim yearIndex As Integer = 0
            For Each itk As Data.Itk In currentCultureSystem.itkList
                currentGpBoxCultureMgnt.Size = New Size(gpBoxHeight * (yearIndex + 1) + 10, currentGroupBox.Size.Height)
                AddControlsToGroupBox(My.Forms.frm_ItkExample.GroupBoxCBObservations, currentGpBoxCultureMgnt, yearIndex, itk, buttonClicked)
                yearIndex += 1
            Next

            groupBoxCritereDisplayPoint.Y += currentGroupBox.Size.Height
            cultureMgntGpBoxDisplayPoint.Y += currentGroupBox.Size.Height
        End If
        ' ActualizeControlsContent runs once, after every box of both modes has been built.
        Call ActualizeControlsContent()

        ' Focus goes to the save button after a full build, or back to the clicked button after an
        ' in-place redraw.
        If buttonClicked Is Nothing Then
            ButtonSaveCulturalSystem.Select()
        Else
            buttonClicked.Select()
        End If
    End Sub

    ''' <summary>
    ''' Collects the text of each checked item (its first sub-item) in ListView order. These strings
    ''' are what DisplayCurrentCulturalSystem compares to category names and what is passed on when
    ''' the form is rebuilt.
    ''' </summary>
    Private Function getCheckedItems() As List(Of String)
        Dim listCheckedItems As New List(Of String)
        For Each itemChecked As ListViewItem In Me.ListViewGpDisplayed.CheckedItems
            listCheckedItems.Add(itemChecked.SubItems.Item(0).Text())
        Next

        Return listCheckedItems
    End Function

    Private Sub ButtonRefreshCulturalSystem_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefreshCulturalSystem.Click
        ' Rebuilds the form with getAllCategories instead of the ticked items, then closes this
        ' instance, so the new form shows the current in-memory system.
        FrmMain.DisplayFrmCulturalSystem(currentCultureSystem, getAllCategories)
        Me.Close()
    End Sub

    Private Sub frm_culturalSystem_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resets the flag on frm_ItkExample, the form whose group boxes serve as templates here.
        My.Forms.frm_ItkExample.initialize = False
    End Sub

    Private Sub CheckBoxCheckAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxCheckAll.CheckedChanged
        ' Sets every item to the checkbox's state, so unticking the box also clears items that
        ' were ticked by hand.
        If CheckBoxCheckAll.Checked Then
            For IndexLvwDisplay = 0 To Me.ListViewGpDisplayed.Items.Count - 1
                Me.ListViewGpDisplayed.Items(IndexLvwDisplay).Checked = True
            Next
        Else
            For IndexLvwDisplay = 0 To Me.ListViewGpDisplayed.Items.Count - 1
                Me.ListViewGpDisplayed.Items(IndexLvwDisplay).Checked = False
            Next
        End If
    End Sub

    Private Sub ComboBoxPriceContext_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxPriceContextImputs.SelectedIndexChanged
        ' The combobox text is stored as the inputs price context each time the selection changes.
        currentCultureSystem.priceContextImputs.value = ComboBoxPriceContextImputs.Text
    End Sub

    Private Sub ComboBoxPriceContextHarvestSell_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxPriceContextHarvestSell.SelectedIndexChanged
        ' Stores the combobox text as the harvest sale price context.
        currentCultureSystem.priceContextHarvestSell.value = ComboBoxPriceContextHarvestSell.Text
    End Sub

    ''' <summary>
    ''' The form then goes on with its own copy, so later edits stay unsaved until the next save.
    ''' </summary>
    Private Sub ButtonSaveCulturalSystem_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSaveCulturalSystem.Click
        ' The clone and the cleared change flag happen only when SaveCulturalSystem returns True,
        ' so a failed save leaves userModificationSinceSave as it was.
        If FrmMain.SaveCulturalSystem(Me) Then
            currentCultureSystem = Utilities.CloneObject.clone(currentCultureSystem)
            userModificationSinceSave = False
        End If
    End Sub

    ''' <summary>
    ''' Exports the system as it stands on screen, unsaved edits included.
    ''' </summary>
    Private Sub ButtonExportCulturalSystem_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExportCulturalSystem.Click
        FrmMain.ExportCulturalSystem(currentCultureSystem)
    End Sub

    Private Sub ButtonDisplayFrmImage_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDisplayFrmImage.Click
        ' A fresh calculation that holds only this system draws it alone. The report window is
        ' titled with the system name and shown without blocking this form.
        Dim calcul As New Data.AlsarenCalcul()
        calcul.culturesSystemsList.Add(currentCultureSystem)
        Dim frmImage As New frm_report(calcul.getCulturalSystemsDrawing(), currentCultureSystem.name)
        frmImage.Show()
    End Sub

    Private Sub frm_culturalSystem_Scroll(sender As Object, e As ScrollEventArgs) Handles Me.Scroll
        ' The year columns are drawn again where the scroll has moved them.
        Me.Invalidate(True)
    End Sub

    Private Sub LabelCulturalSystemName_TextChanged(sender As Object, e As EventArgs) Handles LabelCulturalSystemName.TextChanged
        ' DisplayCurrentCulturalSystem sets this label from the name, so that update writes the
        ' same value back here.
        currentCultureSystem.name = LabelCulturalSystemName.Text
    End Sub

End Class
