' Part of the parameters form that checks culture names typed in the culture parameters grid for
' duplicates and exports the current parameters either to an Excel file or to a serialized ".sp"
' parameter file. Both exports first call CreateCurrentAlsarenCultureParameters, so they work on
' the shared currentAlsarenParameters object after it has been rebuilt. The coefficient button
' recomputes a value on every culture held there and redraws the grid. A tab change reloads every
' parameter view.
Imports CalculateurAlsaren.Utilities
Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form


    Private Sub DataGridViewCulturesParameters_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewCulturesParameters.CellValueChanged

        ' Only column 1, the culture name, is checked; the column 0 branch does nothing.
        If e.ColumnIndex = 1 Then
            Dim Cell As DataGridViewCell = DataGridViewCulturesParameters.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If Cell.Value <> "" Then
                ' The edited row counts itself, so a count of 2 means exactly one other row
                ' already holds the same name.
                Dim i As Integer = 0
                For Each l As DataGridViewRow In DataGridViewCulturesParameters.Rows
                    If l.Cells(1).Value = Cell.Value Then
                        i += 1
                    End If
                Next
                If i = 2 Then
                    Cell.Selected = True
                    MsgBox("Veuillez changer le nom de la culture : " & Cell.Value & ", car elle existe déjà !")
                    ' Clearing the cell raises CellValueChanged again, but the empty value skips
                    ' the check, so the handler does not loop.
                    Cell.Value = ""
                End If
            End If
        ElseIf e.ColumnIndex = 0 Then

        End If


    End Sub


    Private Sub ButtonExportParameterToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportParameterToExcel.Click
        ' Rebuilds the culture parameters in currentAlsarenParameters so the export holds the
        ' grid's present state.
        CreateCurrentAlsarenCultureParameters()
        Dim saveFileDialogBox As New SaveFileDialog
        saveFileDialogBox.Filter = "Excel File|*.xls"
        saveFileDialogBox.Title = "Save an Excel File"
        saveFileDialogBox.ShowDialog()
        ' The dialog result is not checked here; a cancelled dialog leaves FileName empty, so
        ' nothing is written.
        If saveFileDialogBox.FileName <> "" Then
            currentAlsarenParameters.ExportExcel(saveFileDialogBox.FileName)
        End If
    End Sub


    Private Sub ButtonExportParameterFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportParameterFile.Click
        ' This runs before cloning so the copy includes its result. Admin parameters are deleted
        ' only from the clone, not from currentAlsarenParameters.
        CreateCurrentAlsarenCultureParameters()
        Dim pToExport As Data.AlsarenParameters = CType(CloneObject.clone(currentAlsarenParameters), Data.AlsarenParameters)
        pToExport.DeleteAdminAlsarenParameters()
        pToExport.isUserExportParameters = True
        pToExport.lastUserExportationFistName = users.getCurrentUser.userPersonalData.firstName
        pToExport.lastUserExportationLastName = users.getCurrentUser.userPersonalData.name
        Dim saveFileDialogBox As New SaveFileDialog
        saveFileDialogBox.Filter = "Alsaren parameters|*.sp"
        saveFileDialogBox.Title = "Save Alsaren Parameters"
        saveFileDialogBox.InitialDirectory = repertoireEXE & "\fichiers paramétrages"
        ' With version V and user names F and L, this proposes "AlsarenParameters V_F_L.sp". The
        ' name carries its extension, since the dot of a version such as 3.1 would stand for one.
        saveFileDialogBox.FileName = "AlsarenParameters " & pToExport.version & "_" & pToExport.lastUserExportationFistName & "_" & pToExport.lastUserExportationLastName & ".sp"
        Dim result As DialogResult = saveFileDialogBox.ShowDialog()
        ' Writes only when the user confirms with OK and a file name is set.
        If result = DialogResult.OK AndAlso saveFileDialogBox.FileName <> "" Then
            MsgBox(saveFileDialogBox.FileName)
            pToExport.serialiserFromPath(saveFileDialogBox.FileName)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Recomputes the seed cost coefficient K on every culture, then redraws the grid so the
        ' new values appear.
        For Each cultureParameter As Data.CultureParameters In currentAlsarenParameters.culturesParameters
            cultureParameter.SetCoefficientKSeedCostParameters()
        Next
        RefreshCulturesParameters()
    End Sub

    Private Sub TabControlParameters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlParameters.SelectedIndexChanged
        ' Any tab change reloads all parameter views from the current data.
        RefreshAllParameters()

    End Sub

    Private Sub ButtonExplanationCalculCoeffK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExplanationCalculCoeffK.Click
        ' Opened without a modal dialog, so this form stays usable while the explanation window is
        ' open.
        Dim frm As New frm_coeffK
        frm.Show()

    End Sub

End Class
