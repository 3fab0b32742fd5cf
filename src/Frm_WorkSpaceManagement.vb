''' <summary>
''' Formulaire unique servant à ajouter, renommer ou cloner un espace de travail
''' Controle disponible:
'''  - nom du nouveau workSpace.
''' Données fournies:
'''  - nom du nouveau workSpace.
''' </summary>
Public Class Frm_WorkSpaceManagement
    ''' <summary>
    ''' Validate renames this object. With the parameterless constructor, it is a new workspace
    ''' created by this form.
    ''' </summary>
    Dim currentWorkSpace As Data.UserWorkSpace = New Data.UserWorkSpace
    Public Sub New()
        Me.InitializeComponent()
    End Sub


    ''' <summary>
    ''' For cloning or rename function, it is essential to have the name of the originated workSpace.
    ''' </summary>
    ''' <param name="workSpace">Originated workSpace</param>
    Public Sub New(ByRef workSpace As Data.UserWorkSpace)
        ' Me.New() must run first so that InitializeComponent has created the text box before it
        ' is filled.
        Me.New()
        currentWorkSpace = workSpace
        TextBoxUserWorkSpaceName.Text = currentWorkSpace.getName()
    End Sub

    ''' <summary>
    ''' enables the validate button only when a name is typed
    ''' </summary>
    ''' <param name="sender"></param><param name="e"></param>
    Private Sub TimerRefreshButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' The timer polls the text instead of reacting to edits. An empty name keeps Validate
        ' disabled, but a name of spaces only enables it.
        If TextBoxUserWorkSpaceName.Text.Length > 0 Then
            ButtonValidate.Enabled = True
        Else
            ButtonValidate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Traite l'action du click sur le bouton Valider
    ''' </summary>
    ''' <param name="sender"></param><param name="e"></param>
    Private Sub ButtonValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonValidate.Click
        Dim nomDejaPris = False

        'test if its a new name.
        For Each espace As Data.UserWorkSpace In main.users.getCurrentUser().workSpaceList
            ' This is an exact, case-sensitive match against every workspace of the current user,
            ' so names differing only in case are both accepted.
            If espace.name = Me.TextBoxUserWorkSpaceName.Text Then nomDejaPris = True
        Next

        If nomDejaPris Then
            MsgBox("Veuillez changer le nom de l'espace de travail, car il existe déjà")
        Else
            'le workSpace a le nom de la textbox
            currentWorkSpace.setName(TextBoxUserWorkSpaceName.Text)
            ' The form closes only when the name is free. After the duplicate message it stays
            ' open for another try.
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

End Class
