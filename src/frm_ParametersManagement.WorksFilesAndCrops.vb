' Lets the user edit the calculator parameters on this form: work types, the intermediate-culture
' IFT costs, irrigation, fertilizers and the crop grid, with an Excel export of any grid. Work
' edits and deletions look up the selected work by the name in the first column of its list view.
' A change is recorded by stamping the work and raising userModificationSinceSave. Crop rows are
' selected by a checkbox in grid column 0, with the crop name in column 1, and
' getCulturesNameChecked feeds the enable state of the duplicate and delete buttons and the
' handlers behind them. The administrator save and the file import both update the current user's
' parameters, call main.users.serialiser and then refresh the main form.
Imports CalculateurAlsaren.Data
Imports CalculateurAlsaren.Utilities
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

#Region "Work"
#Region "modification de travaux"
    ''' <summary>
    ''' Opens the work dialog on the given work, which edits it in place, then compares the result
    ''' with a snapshot taken before the dialog to decide whether anything changed.
    ''' </summary>
    Private Sub modifyWork(ByRef currentWork As WorkMaterialParameters, canModifyName As Boolean)
        ' The snapshot is taken before the null check, so CloneObject.clone receives whatever the
        ' lookup returned, including Nothing.
        Dim currentWorkClone As WorkMaterialParameters = CloneObject.clone(currentWork)
        If currentWork Is Nothing Then
            MsgBox("le type de travail, n'a pas été trouvé dans la liste des travaux")
            Return
        End If
        ' The empty list is passed where the dialog takes existing works, and canModifyName
        ' decides whether the name field can be edited. Seedling and harvest callers pass True;
        ' the other five pass False.
        Dim frmMT As New frm_workParameters(currentWork, New List(Of WorkMaterialParameters), canModifyName)
        frmMT.ShowDialog()

        ' On a change, the work gets the modification flag, the current time and the current
        ' user's full name with admin marker, and the form becomes dirty so the changes count as
        ' unsaved.
        If currentWork.isDifferentThan(currentWorkClone) = True Then
            currentWork.setModificationInformations(True, DateTime.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
            userModificationSinceSave = True
        Else
            ' With no change, the parameter is pointed back at the pre-dialog snapshot.
            currentWork = currentWorkClone
        End If

    End Sub
    ''' <summary>
    ''' Each Modify handler needs a selected row: SelectedItems(0) throws when the list view has no
    ''' selection. The first column's text is the work name passed to the matching lookup, and the
    ''' list view is refreshed afterwards.
    ''' </summary>
    Private Sub ButtonSoilWorkModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSoilWorkModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getSoilWorkParameters(ListViewSoilWorkParameters.SelectedItems(0).SubItems(0).Text), False)
        RefreshSoilWorkParameters()
    End Sub
    Private Sub ButtonSemisModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSemisModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getSemisParameters(ListViewSemisParameters.SelectedItems(0).SubItems(0).Text), True)
        RefreshSemisWorkParameters()
    End Sub
    Private Sub ButtonMecanicalWorkModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMecanicalWorkModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getMecanicalWorkParameters(ListViewMecanicalWork.SelectedItems(0).SubItems(0).Text), False)
        RefreshMecanicalWorkParameters()
    End Sub
    Private Sub ButtonSpreaderWorkModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpreaderWorkModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getSpreaderWorkParameters(ListViewEpandage.SelectedItems(0).SubItems(0).Text), False)
        RefreshEpandageWorkParameters()
    End Sub
    Private Sub ButtonSprayWorkModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSprayWorkModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getSprayWorkParameters(ListViewPulverisation.SelectedItems(0).SubItems(0).Text), False)
        RefreshPulverisationWorkParameters()
    End Sub
    Private Sub ButtonHarvestModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHarvestModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getHarvestParameters(ListViewHarvest.SelectedItems(0).SubItems(0).Text), True)
        RefreshHarvestWorkParameters()
    End Sub
    Private Sub ButtonGrindingWorkModifyWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrindingWorkModifyWork.Click
        modifyWork(main.users.getCurrentUser.alsarenParameters.getGrindingWorkParameters(ListViewBroyage.SelectedItems(0).SubItems(0).Text), False)
        RefreshBroyageWorkParameters()
    End Sub
#End Region
#Region "supression de travaux"
    ''' <summary>
    ''' A Nothing work means the name was not found by the lookup, so the user is told and nothing
    ''' is removed.
    ''' </summary>
    Private Sub delWork(ByRef currentWork As WorkMaterialParameters, ByRef existingWorks As List(Of WorkMaterialParameters))
        If currentWork Is Nothing Then
            MsgBox("le type de travail, n'a pas été trouvé dans la liste des travaux")
            Return
        End If

        ' Removal is by reference. If the object is not in existingWorks, List.Remove returns
        ' False and the list is unchanged, but the form is still marked dirty.
        existingWorks.Remove(currentWork)
        userModificationSinceSave = True
    End Sub
    Private Sub ButtonSoilWorkDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSoilWorkDelWork.Click
        ' The work is looked up in the current user's parameters, but it is removed from the list
        ' in currentAlsarenParameters.
        delWork(main.users.getCurrentUser.alsarenParameters.getSoilWorkParameters(ListViewSoilWorkParameters.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_SoilWork)
        RefreshSoilWorkParameters()
    End Sub
    Private Sub ButtonSemisDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSemisDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getSemisParameters(ListViewSemisParameters.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_seedling)
        RefreshSemisWorkParameters()
    End Sub
    Private Sub ButtonMecanicalWorkDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMecanicalWorkDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getMecanicalWorkParameters(ListViewMecanicalWork.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_MecanicalWorks)
        RefreshMecanicalWorkParameters()
    End Sub
    Private Sub ButtonSpreaderWorkDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpreaderWorkDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getSpreaderWorkParameters(ListViewEpandage.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_Spreaders)
        RefreshEpandageWorkParameters()
    End Sub
    Private Sub ButtonSprayWorkDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSprayWorkDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getSprayWorkParameters(ListViewPulverisation.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_Spray)
        RefreshPulverisationWorkParameters()
    End Sub
    Private Sub ButtonHarvestDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHarvestDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getHarvestParameters(ListViewHarvest.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_Harvest)
        RefreshHarvestWorkParameters()
    End Sub
    Private Sub ButtonGrindingWorkDelWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrindingWorkDelWork.Click
        delWork(main.users.getCurrentUser.alsarenParameters.getGrindingWorkParameters(ListViewBroyage.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.worksMaterialsParameters_Grinding)
        RefreshBroyageWorkParameters()
    End Sub
#End Region

    ''' <summary>
    ''' Adds one intermediate-culture IFT cost entry built from the name text box and the numeric
    ''' value. This handler does not check for an empty or repeated name.
    ''' </summary>
    Private Sub ButtonAddHerbicides_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddHerbicides.Click
        Dim newCostFormProgram As New IftIntermediateCultureParameter(TextBoxIntermediateCultureProgramTypeName.Text, NumericUpDownIntermediateCultureIftCost.Value)
        ' The box is cleared only after the name has been copied into the new entry, so clearing
        ' it does not affect that entry.
        TextBoxIntermediateCultureProgramTypeName.Text = ""
        currentAlsarenParameters.intermediateCultureIftCosts.Add(newCostFormProgram)
        RefreshIntermediateCultureIftCost()
    End Sub
#End Region

#Region "serialisation et deserialisation"
    ''' <summary>
    ''' The administrator save runs only after a Yes answer. It rebuilds the parameters from the
    ''' grid, marks them as an administrator export with the new version and the exporter's name,
    ''' optionally writes a .sp file, and always replaces and serializes the user's parameters.
    ''' </summary>
    Private Sub ButtonSaveAdministrateur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveAdministrateur.Click
        If MessageBox.Show("Administrateur : Etes-vous sûr de vouloir écraser les paramètres existants, vous pourrez ensuite envoyer le fichier de paramétrage aux utilisateurs ?", "Enregistrement des paramètres du calculateur Alsaren", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' This runs first so that every field set below lands on the object built from the
            ' grid's current contents.
            CreateCurrentAlsarenCultureParameters() 'create currentAlsarenParameters based on the dataGridView

            currentAlsarenParameters.SetParametersUserModificationToNormal() 'Set User modification at the actual date and information, only used for User modification
            currentAlsarenParameters.isUserExportParameters = False
            currentAlsarenParameters.version = TextBoxNewParametersVersion.Text 'set the new version number.
            currentAlsarenParameters.lastUserExportationFistName = main.users.getCurrentUser.userPersonalData.firstName
            currentAlsarenParameters.lastUserExportationLastName = main.users.getCurrentUser.userPersonalData.name
            Dim dlgSave As New SaveFileDialog
            dlgSave.Filter = "Alsaren parameters|*.sp"
            dlgSave.Title = "Save Alsaren Parameters"
            dlgSave.InitialDirectory = main.repertoireEXE & "\fichiers paramétrages"
            ' The suggested file name joins version, first name and last name. For example,
            ' version 3.2 with exporter First Last gives "AlsarenParameters 3.2_First_Last.sp".
            dlgSave.FileName = "AlsarenParameters " & currentAlsarenParameters.version & "_" & currentAlsarenParameters.lastUserExportationFistName & "_" & currentAlsarenParameters.lastUserExportationLastName & ".sp"

            Dim dlgSaveResult As System.Windows.Forms.DialogResult = dlgSave.ShowDialog()

            ' Cancelling the dialog only skips writing the .sp file; the in-memory replacement and
            ' serialization below still happen.
            If dlgSaveResult = System.Windows.Forms.DialogResult.OK AndAlso dlgSave.FileName <> "" Then 'Save de parameters in the repertory in case of crash of the computer
                MsgBox(dlgSave.FileName)
                currentAlsarenParameters.serialiserFromPath(dlgSave.FileName)
            End If

            ' The user's parameters now reference the same object the form edits, so later edits
            ' on this form reach them directly.
            main.users.getCurrentUser.alsarenParameters = currentAlsarenParameters 'modify the parameters in memory and save
            main.users.serialiser()
            main.FrmMain.DisplayFrmParameters()
            main.FrmMain.ActualizeParametersVersion()
        End If
    End Sub
#Region "Exportation et importation"
    ''' <summary>
    ''' Imports a .sp file and merges it into currentAlsarenParameters, then serializes the users.
    ''' Any exception from the dialog, deserialization or merge is caught and its full text shown.
    ''' </summary>
    Private Sub ButtonImportParametersFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImportParametersFile.Click
        Try
            Dim dlgOpen As New OpenFileDialog
            ' The parameter folder is created if it is missing, so the dialog always opens on an
            ' existing directory.
            If Directory.Exists(main.repertoireEXE & "\fichiers paramétrages") = False Then
                Directory.CreateDirectory(main.repertoireEXE & "\fichiers paramétrages")
            End If

            dlgOpen.InitialDirectory = main.repertoireEXE & "\fichiers paramétrages"
            dlgOpen.Filter = "fichier de paramétrage(*.sp)|*.sp"
            Dim dlgResult = New DialogResult
            dlgResult = dlgOpen.ShowDialog()
            If (dlgResult = System.Windows.Forms.DialogResult.OK) Then

                ' Deserialization happens only after the user confirms a file with OK; a cancelled
                ' dialog leaves everything untouched.
                Dim newAlsarenParameters As AlsarenParameters = AlsarenParameters.deSerialiser(dlgOpen.FileName)
                Dim isUpToDate As Boolean = currentAlsarenParameters.AddNewAlsarenParameters(newAlsarenParameters)

                ' This persists the merge into currentAlsarenParameters right away, so the import
                ' survives without pressing save.
                main.users.serialiser() 'save the current parameters in the memory.

                MsgBox("Le chargement des nouveaux paramètres a réussi")

                main.FrmMain.DisplayFrmParameters()
                main.FrmMain.ActualizeParametersVersion()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region
#End Region

#Region "Culture"
    Private Sub DataGridViewCulturesParameters_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
    ''' <summary>
    ''' Button state follows the number of checked rows: none disables both buttons, exactly one
    ''' enables delete and duplicate, and two or more enable delete only.
    ''' </summary>
    Public Sub RefreshButtonsCulturesManagement()
        Dim cultureChecked As List(Of String) = getCulturesNameChecked()

        If cultureChecked.Count = 0 Then
            ButtonCultureParameterDelete.Enabled = False
            ButtonCultureParameterDuplicate.Enabled = False
        ElseIf cultureChecked.Count = 1 Then
            ButtonCultureParameterDelete.Enabled = True
            ButtonCultureParameterDuplicate.Enabled = True
        Else
            ButtonCultureParameterDelete.Enabled = True
            ButtonCultureParameterDuplicate.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Collects the names of the rows whose checkbox is ticked, in grid order. Rows with the same
    ''' name yield repeated entries.
    ''' </summary>
    Public Function getCulturesNameChecked() As List(Of String)
        Dim cultureChecked As New List(Of String)

        For Each row As DataGridViewRow In DataGridViewCulturesParameters.Rows
            ' Column 0 is cast to a checkbox cell, so the grid must keep its checkbox column first
            ' and the name in column 1.
            Dim checkBox As DataGridViewCheckBoxCell = CType(row.Cells(0), DataGridViewCheckBoxCell)
            If checkBox.Value = True Then
                cultureChecked.Add(CType(row.Cells(1).Value, String))
            End If
        Next row

        Return cultureChecked
    End Function
#End Region

    ''' <summary>
    ''' The irrigation dialog edits the object returned by getIrrigation, and the list is refreshed
    ''' afterwards to show the result.
    ''' </summary>
    Private Sub ButtonIrrigationModify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonIrrigationModify.Click
        Dim frmMT As New frm_irrigationParameters(currentAlsarenParameters.getIrrigation)
        frmMT.ShowDialog()
        RefreshIrrigationWorkParameters()
    End Sub
    Private Sub ButtonFertilizerModify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFertilizerModify.Click
        ' The dialog gets the selected fertilizer, found by the name in the list view's first
        ' column, together with the whole fertilizer list. A row must be selected.
        Dim frmMt As New frm_FertilizerParameters(currentAlsarenParameters.getFertilizerParameters(ListViewFerlizerParameters.SelectedItems(0).SubItems(0).Text), currentAlsarenParameters.fertilizerParameters)
        frmMt.ShowDialog()
        RefreshFertilizerWorkParameters()
    End Sub
    Private Sub ButtonFertilizerDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFertilizerDel.Click
        ' If the name is not found, Remove receives Nothing and the list stays as it is. There is
        ' no confirmation before removal.
        currentAlsarenParameters.fertilizerParameters.Remove(currentAlsarenParameters.getFertilizerParameters(ListViewFerlizerParameters.SelectedItems(0).SubItems(0).Text))
        RefreshFertilizerWorkParameters()
    End Sub
    Private Sub DataGridViewCulturesParameters_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridViewCulturesParameters.KeyDown

    End Sub
    ''' <summary>
    ''' Copies a grid's values and cell back colors into two parallel tables, writes them into a new
    ''' Excel workbook, colors each data cell, saves it to path and opens it visibly.
    ''' </summary>
    Private Sub export_excel(DataGridView1 As System.Windows.Forms.DataGridView, path As String)
        ' With no columns or no rows, the method returns before Excel is started.
        If DataGridView1.Columns.Count = 0 Or DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        'Create a datatable in order add all the datas
        Dim ds As New DataSet
        ' The second table mirrors the first but holds each cell's back color name instead of its
        ' value. The two tables share the same rows and columns, so they can be walked in step.
        Dim ds2 As New DataSet

        ds.Tables.Add()
        ds2.Tables.Add()

        'Create the header (one time only)
        For i = 0 To DataGridView1.ColumnCount - 1
            ds.Tables(0).Columns.Add(DataGridView1.Columns.Item(i).HeaderText)
            ds2.Tables(0).Columns.Add(DataGridView1.Columns.Item(i).HeaderText)
        Next

        'Add the datas to datatables.
        For j = 0 To DataGridView1.RowCount - 1
            Dim dr = ds.Tables(0).NewRow
            Dim dr2 = ds2.Tables(0).NewRow
            For k = 0 To DataGridView1.Columns.Count - 1
                dr.Item(k) = DataGridView1.Rows(j).Cells(k).Value
                ' Color.Name gives the known-color name such as "PaleGreen" for named colors,
                ' which is what the coloring loop compares against.
                dr2.Item(k) = DataGridView1.Rows(j).Cells(k).Style.BackColor.Name
            Next
            ds.Tables(0).Rows.Add(dr)
            ds2.Tables(0).Rows.Add(dr2)
        Next

        'Create application Instance
        Dim oXL As Microsoft.Office.Interop.Excel.Application
        'New object is Created
        oXL = New Microsoft.Office.Interop.Excel.Application
        'creates Workbook on ActiveSheet
        Dim oWb As Excel.Workbook = oXL.Workbooks.Add
        ' The values are written through oXL.Cells, which targets the active sheet, and the colors
        ' through oSheet, which is that same sheet of the new workbook.
        Dim oSheet As Excel.Worksheet = oWb.ActiveSheet

        Dim dt As DataTable
        dt = ds.Tables(0)

        Dim dt2 As DataTable
        dt2 = ds2.Tables(0)

        Dim iColumnCount As Integer
        iColumnCount = 0

        Dim arCounterSearch As Integer
        arCounterSearch = 0

        Dim oDataColumn As DataColumn
        Dim odataRow As DataRow
        Dim oDataColumn2 As DataColumn
        Dim odataRow2 As DataRow

        ' Row 1 of the sheet receives the column header texts.
        For Each oDataColumn2 In dt.Columns
            iColumnCount = iColumnCount + 1

            oXL.Cells(1, iColumnCount) = oDataColumn2.ColumnName
        Next

        For Each odataRow In dt.Rows
            arCounterSearch = arCounterSearch + 1
            iColumnCount = 0
            For Each oDataColumn2 In dt.Columns
                iColumnCount = iColumnCount + 1

                ' Data row j of the table lands on sheet row j+2 because row 1 holds headers. For
                ' example, the first data row has arCounterSearch 1 and goes to sheet row 2.
                oXL.Cells(arCounterSearch + 1, iColumnCount) = odataRow(oDataColumn2.ColumnName)
            Next
        Next

        ' The counters are reset so that the color pass visits exactly the same cells as the value
        ' pass.
        iColumnCount = 0
        arCounterSearch = 0

        ' This pass writes the same header texts again over row 1.
        For Each oDataColumn In dt2.Columns
            iColumnCount = iColumnCount + 1

            oXL.Cells(1, iColumnCount) = oDataColumn.ColumnName
        Next

        For Each odataRow2 In dt2.Rows
            arCounterSearch = arCounterSearch + 1
            iColumnCount = 0
            For Each oDataColumn In dt2.Columns
                iColumnCount = iColumnCount + 1
                ' Every data cell is centered, whatever its color.
                oSheet.Cells(arCounterSearch + 1, iColumnCount).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                ' Only PaleGreen and LightCoral are carried over; any other back color name falls
                ' to the LightGray branch.
                If odataRow2(oDataColumn.ColumnName) = "PaleGreen" Then
                    oSheet.Cells(arCounterSearch + 1, iColumnCount).Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.PaleGreen)

                ElseIf odataRow2(oDataColumn.ColumnName) = "LightCoral" Then
                    oSheet.Cells(arCounterSearch + 1, iColumnCount).Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightCoral)

                Else
                    oSheet.Cells(arCounterSearch + 1, iColumnCount).Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightGray)

                End If
            Next
        Next


        'save the file
        Dim Repertoire As String = path

        ' Writability is checked by opening the target for writing. File.OpenWrite creates the
        ' file when absent, which the deletion below then removes.
        Dim SaveOk As Boolean = False
        Dim testFile As FileStream
        Try
            testFile = File.OpenWrite(Repertoire)
            testFile.Close()
            SaveOk = True
        Catch ex As Exception
            SaveOk = False
            MsgBox("Impossible d'enregistrer le fichier : " & Repertoire & vbCrLf & ex.Message)
        End Try
        If Not SaveOk Then
            ' When the path cannot be written, the workbook is closed unsaved and Excel is quit,
            ' so no hidden Excel instance stays open.
            oWb.Close(False)
            oXL.Quit()
            Exit Sub
        End If
        ' Any existing file, including the one just created by the check, is removed so SaveAs
        ' writes to a path that does not exist yet.
        If System.IO.File.Exists(Repertoire) Then
            System.IO.File.Delete(Repertoire)
        End If

        oWb.SaveAs(Repertoire)

        'Open it:
        oXL.Workbooks.Open(Repertoire)
        ' The saved workbook is reopened and Excel made visible, leaving the user to close it.
        oXL.Visible = True

    End Sub

    ''' <summary>
    ''' Adds a crop named "new culture". It is flagged as a user modification unless the current
    ''' user is an administrator. Repeated clicks add more crops with that same name.
    ''' </summary>
    Private Sub ButtonCultureParameterAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCultureParameterAdd.Click
        Dim currentCultureAdd As New CultureParameters
        currentCultureAdd.name = "new culture"
        If main.users.getCurrentUser.isAdministrateur Then
            currentCultureAdd.userModification = False
        Else
            currentCultureAdd.userModification = True
        End If

        currentAlsarenParameters.culturesParameters.Add(currentCultureAdd)
        RefreshCulturesParameters()
    End Sub

    Private Sub ButtonCultureParameterDuplicate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCultureParameterDuplicate.Click
        DuplicateCulture()
    End Sub
    ''' <summary>
    ''' For each checked crop, asks for a new name and adds a deep copy under that name, flagged the
    ''' same way as in the add handler.
    ''' </summary>
    Public Sub DuplicateCulture()
        For Each cultureChecked In getCulturesNameChecked()

            Dim currentCultureDuplicate As CultureParameters
            ' The copy comes from CloneObject.clone, so edits to the duplicate do not reach the
            ' source crop through this reference.
            currentCultureDuplicate = CloneObject.clone(currentAlsarenParameters.getCultureParameters(cultureChecked))
            ' The suggested name is the source name prefixed with "new ". For example, "Maïs"
            ' proposes "new Maïs".
            Dim newName As String = InputBox("Choisissez un Nom pour cette culture", "Nouvelle culture", "new " & currentCultureDuplicate.name)

            ' InputBox returns an empty string on Cancel, so Cancel or a blank name abandons the
            ' remaining checked crops and skips the final refresh.
            If newName = "" Then
                MsgBox("Nouvelle culture anulée")
                Return
            End If

            ' A name is accepted only if no crop with it exists yet.
            If currentAlsarenParameters.getCultureParameters(newName) Is Nothing Then
                currentCultureDuplicate.name = newName
                If main.users.getCurrentUser.isAdministrateur Then
                    currentCultureDuplicate.userModification = False
                Else
                    currentCultureDuplicate.userModification = True
                End If
                currentAlsarenParameters.culturesParameters.Add(currentCultureDuplicate)

            Else
                MsgBox("La culture : " & newName & " existe déjà. Veuillez choisir un autre nom pour cette culture.")
                ' A taken name restarts the whole duplication from the first checked crop. When
                ' that call returns, this loop continues with the next checked name.
                DuplicateCulture()
            End If
        Next

        RefreshCulturesParameters()
    End Sub
    ''' <summary>
    ''' Targets are resolved before any deletion so that grid refreshes during deletion cannot
    ''' change which crops are visited. Names with no crop give Nothing entries, which
    ''' AskUserDeleteCulture handles.
    ''' </summary>
    Private Sub ButtonCultureParameterDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCultureParameterDelete.Click
        Dim culturesToDel As New List(Of CultureParameters)
        Dim isDelete As Boolean = False

        For Each cultureChecked In getCulturesNameChecked()
            culturesToDel.Add(currentAlsarenParameters.getCultureParameters(cultureChecked))
        Next

        For Each culture In culturesToDel
            Dim resultDelete As Boolean = AskUserDeleteCulture(culture)
            If resultDelete Then
                isDelete = True
            End If
        Next

        ' The grid is refreshed once more only if at least one crop was actually removed.
        If isDelete Then
            RefreshCulturesParameters()
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when a crop was confirmed and removed from the parameters. The Nothing
    ''' case and the refusal both return False.
    ''' </summary>
    Public Function AskUserDeleteCulture(ByRef selectedCulture As CultureParameters) As Boolean
        ' Setting the function result to Nothing makes it False, which Exit Function below
        ' returns.
        AskUserDeleteCulture = Nothing

        Dim IsSuccessFull As Boolean = False

        ' A Nothing crop is a grid row whose name has no crop in the parameters, so only the row
        ' is removed from the grid.
        If selectedCulture Is Nothing Then
            MsgBox("La culture sélectionnée n'appartient pas encore aux paramètres du Calculateur")
            ' The grid row removed here is the first checked row whose name has no culture in the
            ' parameters.
            For Each row As DataGridViewRow In DataGridViewCulturesParameters.Rows
                If row.Cells(0).Value = True AndAlso currentAlsarenParameters.getCultureParameters(row.Cells(1).Value) Is Nothing Then
                    DataGridViewCulturesParameters.Rows.Remove(row)
                    Exit For
                End If
            Next row
        ElseIf selectedCulture.userModification Or main.users.getCurrentUser.isAdministrateur Then
            ' Deletion needs a crop flagged as a user modification or an administrator user, and
            ' then a Yes answer.
            If MessageBox.Show("Etes-vous sûr de vouloir supprimer la culture : " & selectedCulture.name & " ?", "Suppression d'une culture", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' Row deletion is allowed only while the crop is removed and the grid rebuilt,
                ' then switched off again.
                DataGridViewCulturesParameters.AllowUserToDeleteRows = True
                currentAlsarenParameters.culturesParameters.Remove(selectedCulture)
                RefreshCulturesParameters()
                DataGridViewCulturesParameters.AllowUserToDeleteRows = False
                IsSuccessFull = True
            End If
        Else
            MsgBox("Vous ne pouvez pas supprimer cette culture.")
            Exit Function
        End If

        Return IsSuccessFull
    End Function

    ''' <summary>
    ''' Handles checkbox toggling directly on click. Header clicks, whose row index is negative, are
    ''' ignored, and clicks on the name column do nothing.
    ''' </summary>
    Private Sub DataGridViewCulturesParameters_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewCulturesParameters.CellMouseClick
        If e.RowIndex < 0 Then Return
        If e.ColumnIndex = 1 Then
        ElseIf e.ColumnIndex = 0 Then
            ' The value is flipped here rather than left to the grid's own editing, so the new
            ' state is already in place when the buttons are recomputed.
            If DataGridViewCulturesParameters.Rows(e.RowIndex).Cells(0).Value = True Then
                DataGridViewCulturesParameters.Rows(e.RowIndex).Cells(0).Value = False
            Else
                DataGridViewCulturesParameters.Rows(e.RowIndex).Cells(0).Value = True
            End If

            ' Selection moves onto the name cell of the clicked row before the button state is
            ' recomputed from all checked rows.
            DataGridViewCulturesParameters.Rows(e.RowIndex).Cells(1).Selected = True
            RefreshButtonsCulturesManagement()
        End If
    End Sub
End Class
