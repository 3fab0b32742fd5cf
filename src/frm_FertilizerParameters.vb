Public Class frm_FertilizerParameters

#Region "Attributes"
    Public currentFertilizerParameter As New Data.FertilizerParameters
    Public currentExistingFertilizer As New List(Of Data.FertilizerParameters)
#End Region


    ''' <summary>
    ''' set usual data on windows initialisation
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' set usual data on windows initialisation odification
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByRef fertilizerParameter As Data.FertilizerParameters, ByRef existingFertilizer As List(Of Data.FertilizerParameters))
        ' Runs InitializeComponent first so the controls exist before they are filled.
        MyClass.New()

        currentFertilizerParameter = fertilizerParameter

        Me.TextBoxWorkName.Text = currentFertilizerParameter.name
        Me.TextBoxWorkName.Enabled = False
        ' Setting Value outside a box's Minimum to Maximum range throws
        ' ArgumentOutOfRangeException, so stored values must fit the ranges set in the designer.
        Me.NumericUpDownNRJCost.Value = currentFertilizerParameter.NRJCost.value
        Me.NumericUpDownLowPriceContext.Value = currentFertilizerParameter.costLowPriceContext.value
        Me.NumericUpDownMiddlePriceContext.Value = currentFertilizerParameter.costMiddlePriceContext.value
        Me.NumericUpDownHighPriceContext.Value = currentFertilizerParameter.costHighPriceContext.value

        Me.currentExistingFertilizer = existingFertilizer
    End Sub


#Region "Buttons"
    ''' <summary>
    ''' when validate button is called, affect on modificated or created work
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonValidate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonValidate.Click
        Dim windowsCanClose As Boolean = False

        ' Saving requires the name to equal one in the list; with an empty list the dialog never
        ' saves.
        For Each existing As Data.FertilizerParameters In currentExistingFertilizer
            If existing.name = TextBoxWorkName.Text Then
                windowsCanClose = True
            End If
        Next

        If windowsCanClose = True Then
            ' The name box is disabled, so this writes back the name loaded at construction.
            currentFertilizerParameter.name = TextBoxWorkName.Text
            currentFertilizerParameter.NRJCost.value = NumericUpDownNRJCost.Value
            currentFertilizerParameter.costLowPriceContext.value = NumericUpDownLowPriceContext.Value
            currentFertilizerParameter.costMiddlePriceContext.value = NumericUpDownMiddlePriceContext.Value
            currentFertilizerParameter.costHighPriceContext.value = NumericUpDownHighPriceContext.Value

            Me.Close()
        Else
            MsgBox("Un problème est survenu car le nom de l'engrai doit être connu afin d'être mis en relation lors du calcul des indicateurs")
            TextBoxWorkName.Select()
        End If
    End Sub

    ''' <summary>
    ''' check button is aavailable (TEST = text != "")
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerRefreshButton_Tick(sender As System.Object, e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' With the parameterless constructor the name stays empty, so Validate stays disabled.
        If TextBoxWorkName.Text.Length > 0 Then
            ButtonValidate.Enabled = True
        Else
            ButtonValidate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Windows close without saving data
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks></remarks>
    Private Sub ButtonReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonReset.Click
        ' Closes without copying the box values back; this button starts hidden.
        Me.Close()
    End Sub
#End Region

End Class
