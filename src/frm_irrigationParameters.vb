' Dialog that edits the name, CMMO and energy cost of one WorkMaterialParameters object in place.
' The second constructor loads the object's values into the controls, and validation copies them
' back only when no entry in currentExistingWorks has the same name. A timer keeps the validate
' button disabled while the name is empty.
Imports CalculateurAlsaren.Data

Public Class frm_irrigationParameters

    Public currentIrrigationParameter As New WorkMaterialParameters
    Public currentExistingWorks As New List(Of WorkMaterialParameters)

    Public Sub New() ' Constructeur

        InitializeComponent()

    End Sub

    Public Sub New(ByRef currentIrrigation As WorkMaterialParameters)

        ' Runs InitializeComponent first so the controls exist before they are filled.
        Me.New()

        currentIrrigationParameter = currentIrrigation

        LabelIrrigation.Text = currentIrrigationParameter.workName
        NumericUpDownCMMO.Value = currentIrrigationParameter.CMMO.value
        NumericUpDownNRJCost.Value = currentIrrigationParameter.NRJcost.value

    End Sub

    Private Sub ButtonValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonValidate.Click

        Dim labelExists As Boolean = False

        ' Names must match exactly, case included, and the loop checks every entry.
        For Each labels As WorkMaterialParameters In currentExistingWorks

            If labels.workName = LabelIrrigation.Text Then labelExists = True

        Next

        If labelExists = False Then

            currentIrrigationParameter.workName = LabelIrrigation.Text
            currentIrrigationParameter.CMMO.value = NumericUpDownCMMO.Value
            currentIrrigationParameter.NRJcost.value = NumericUpDownNRJCost.Value

            ' Changes reach the caller only through the shared parameter object.
            Me.Close()

        Else
            MsgBox("Le type d'irrigation : " & LabelIrrigation.Text & ", existe déjà. Veuillez changer le nom")

        End If


    End Sub

    Private Sub TimerRefreshButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshButton.Tick

        If LabelIrrigation.Text.Length > 0 Then
            ButtonValidate.Enabled = True
        Else
            ButtonValidate.Enabled = False
        End If

    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click

        ' Closes without copying anything, so the object keeps its earlier values.
        Me.Close()

    End Sub
End Class
