''' <summary>
''' Dialog for editing one work and material parameter set. The public constructor copies the
''' object's name, material, CMMO, energy cost and working time into the controls. A timer enables
''' the validate button only while both text boxes hold text. Validation refuses any name found in
''' the existing-works list; otherwise it writes the control values back into currentWorkParameter
''' and returns OK. Reset closes without writing anything, so callers should read the object only
''' after an OK result.
''' </summary>
Public Class frm_workParameters

    Public currentWorkParameter As Data.WorkMaterialParameters = New Data.WorkMaterialParameters
    Public currentExistingWorks As List(Of Data.WorkMaterialParameters) = New List(Of Data.WorkMaterialParameters)
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Sub New(ByRef currentWorkParameter As Data.WorkMaterialParameters, ByRef existingWorks As List(Of Data.WorkMaterialParameters), ByVal canModifyWorkName As Boolean)
        MyClass.New()

        Me.currentWorkParameter = currentWorkParameter
        TextBoxWorkName.Text = Me.currentWorkParameter.workName
        ' A locked name still goes through the duplicate check in ButtonValidate_Click.
        If Not canModifyWorkName Then
            TextBoxWorkName.Enabled = False
        End If
        TextBoxMaterialName.Text = Me.currentWorkParameter.materialName
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if the stored value lies outside
        ' the control's Minimum and Maximum.
        NumericUpDownCMMO.Value = Me.currentWorkParameter.CMMO.value
        NumericUpDownNRJCost.Value = Me.currentWorkParameter.NRJcost.value
        NumericUpDownWorkingTime.Value = Me.currentWorkParameter.workingTime.value
        currentExistingWorks = existingWorks
    End Sub

    Private Sub ButtonValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonValidate.Click

        Dim workWithTheSameNameAlreadyExists As Boolean = False

        ' The loop scans the whole list without stopping early. A single exact name match is
        ' enough to block saving.
        For Each workParam As Data.WorkMaterialParameters In currentExistingWorks
            If workParam.workName = TextBoxWorkName.Text Then
                workWithTheSameNameAlreadyExists = True
            End If
        Next


        If Not workWithTheSameNameAlreadyExists Then
            currentWorkParameter.workName = TextBoxWorkName.Text
            currentWorkParameter.materialName = TextBoxMaterialName.Text
            currentWorkParameter.CMMO.value = NumericUpDownCMMO.Value
            currentWorkParameter.NRJcost.value = NumericUpDownNRJCost.Value
            currentWorkParameter.workingTime.value = NumericUpDownWorkingTime.Value
            ' Setting DialogResult closes a form shown with ShowDialog and hands OK back to the
            ' caller.
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("Le type de travail : " & TextBoxWorkName.Text & ", existe déjà. Veuillez changer le nom")
            TextBoxWorkName.Select()
        End If

    End Sub

    Private Sub TimerRefreshButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' Text made only of spaces still counts as non-empty here.
        If TextBoxWorkName.Text.Length > 0 And TextBoxMaterialName.Text.Length > 0 Then
            ButtonValidate.Enabled = True
        Else
            ButtonValidate.Enabled = False
        End If
    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        ' Closing without setting DialogResult leaves currentWorkParameter exactly as it was
        ' passed in.
        Me.Close()
    End Sub
End Class
