' Lets the user load parameters from an .xls file and refreshes the form's displayed values. A
' workbook picked in a dialog opened on a folder beside the executable is imported into a reset
' copy of the held parameters, which replaces them on success. A successful import sets the
' unsaved-changes flag. Only the selected tab's controls are then redrawn.
Imports System.IO
Imports CalculateurAlsaren.Data
Imports CalculateurAlsaren.DataImport
Imports CalculateurAlsaren.DataExport

Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaced as a whole by the parameterised constructor and by each successful import.
    ''' </summary>
    Public currentAlsarenParameters As New CalculateurAlsaren.Data.AlsarenParameters
    Public userModificationSinceSave As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Me.New() runs InitializeComponent first, so the controls exist before the default parameters
    ''' are replaced.
    ''' </summary>
    Public Sub New(ByVal userParameters As AlsarenParameters)
        Me.New()
        currentAlsarenParameters = userParameters

    End Sub

    Private Sub buttonExcelChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonExcelChoice.Click
        Try
            ' Displays an OpenFileDialog so the user can choose a file.
            Dim openFileDialog As New OpenFileDialog()
            ' Creating the folder when missing lets the dialog always open there.
            If Not Directory.Exists(repertoireEXE & "\" & "fichiers Excel de paramétrage") Then
                Directory.CreateDirectory(repertoireEXE & "\" & "fichiers Excel de paramétrage")
            End If
            openFileDialog.InitialDirectory = repertoireEXE & "\" & "fichiers Excel de paramétrage"
            openFileDialog.Filter = "paramétrage(*.xls)|*.Xls"
            Dim dr As New DialogResult
            dr = openFileDialog.ShowDialog()
            ' On cancel nothing changes, not even the path box.
            If dr = Windows.Forms.DialogResult.OK Then
                ' The path box is filled before the import, so after a failed import it shows the
                ' new path while the parameters stay as they were.
                Me.textBoxPreviousNextExcelFilePath.Text = openFileDialog.FileName
                ' A copy is reset and filled by the import, and replaces the parameters only once
                ' the import has succeeded. If the import throws, the parameters are left unchanged.
                Dim importedParameters As AlsarenParameters = Utilities.CloneObject.clone(currentAlsarenParameters)
                importedParameters.InitializeAllParameters()
                currentAlsarenParameters = DataImport.DataImportExcel.importAlsarenInitialParameters(openFileDialog.FileName, importedParameters)
                userModificationSinceSave = True
                Call RefreshAllParameters()
            End If
        Catch ex As Exception
            ' Errors from folder creation, the dialog or the import all land here and are shown
            ' with full exception text.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only the tab currently selected is refreshed; with any other tab selected nothing is
    ''' redrawn.
    ''' </summary>
    Private Sub RefreshAllParameters()
        If TabControlParameters.SelectedTab Is TabPageCulturesParameters Then
            Call RefreshCulturesParameters()
        ElseIf TabControlParameters.SelectedTab Is TabPageIntermediateCulturesParameters Then
            Call RefreshIntermediateCulturesParameters()
            Call RefreshIntermediateCultureIftCost()
        ElseIf TabControlParameters.SelectedTab Is TabPageWorkParameters Then
            Call RefreshSoilWorkParameters()
            Call RefreshSemisWorkParameters()
            Call RefreshMecanicalWorkParameters()
            Call RefreshEpandageWorkParameters()
            Call RefreshPulverisationWorkParameters()
            Call RefreshHarvestWorkParameters()
            Call RefreshBroyageWorkParameters()
            Call RefreshIrrigationWorkParameters()
            Call RefreshFertilizerWorkParameters()
        End If


    End Sub

End Class
