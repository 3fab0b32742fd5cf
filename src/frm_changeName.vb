''' <summary>
''' A dialog that renames one of three parameter objects (culture, intermediate culture or work
''' material) while refusing any name already in a supplied list. Each typed constructor stores the
''' object and the list and sets exactly one kind flag. On load, the current name is copied into the
''' text box. On validation, the typed name is written back into the stored object and the dialog
''' closes, or a message asks for another name if it is taken.
''' </summary>
Public Class frm_changeName

    'variables
    Public previousCulture As New Data.CultureParameters
    Public previousIntermediateCulture As New Data.IntermediateCultureParameters
    Public previousWorkMaterial As New Data.WorkMaterialParameters
    Public nameList() As String
    ''' <summary>
    ''' The constructor used sets at most one of these flags; with none set, Load and Validate
    ''' change no name.
    ''' </summary>
    Public isCulture As Boolean = False
    Public isInterculture As Boolean = False
    Public isWorkMaterial As Boolean = False

    ''' <summary>
    ''' Chained by the typed constructors so InitializeComponent runs before their fields are
    ''' assigned.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Public Sub New(ByRef previousculture As Data.CultureParameters, ByRef nameList() As String)
        Me.New()

        Me.previousCulture = previousculture
        Me.nameList = nameList
        Me.isCulture = True
    End Sub
    Public Sub New(ByRef previousIntermediateCulture As Data.IntermediateCultureParameters, ByRef nameList() As String)
        Me.New()

        Me.previousIntermediateCulture = previousIntermediateCulture
        Me.nameList = nameList
        Me.isInterculture = True
    End Sub
    Public Sub New(ByRef previousWorkMaterial As Data.WorkMaterialParameters, ByRef nameList() As String)
        Me.New()

        Me.previousWorkMaterial = previousWorkMaterial
        Me.nameList = nameList
        Me.isWorkMaterial = True
    End Sub


    Private Sub frm_changeName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.isCulture Then
            ' Flags are tested in a fixed order, but only one is ever set, so exactly one field
            ' feeds the box.
            Me.TextBoxName.Text = previousCulture.name
        ElseIf Me.isInterculture Then
            Me.TextBoxName.Text = previousIntermediateCulture.name
        ElseIf Me.isWorkMaterial Then
            Me.TextBoxName.Text = previousWorkMaterial.workName
        End If

    End Sub

    ''' <summary>
    ''' Contains is an exact, case-sensitive comparison, so "Blé" is accepted when the list holds
    ''' only "blé"; if the list includes the current name, keeping it unchanged is rejected.
    ''' </summary>
    Private Sub ButtonValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonValidate.Click
        'verifie que le nom choisi n'est pas déjà utilisé, si c'est le cas donne une erreur
        If Not Me.nameList.Contains(Me.TextBoxName.Text) Then
            'configure le nouveau nom
            If Me.isCulture Then
                previousCulture.name = Me.TextBoxName.Text
            ElseIf Me.isInterculture Then
                previousIntermediateCulture.name = Me.TextBoxName.Text
            ElseIf Me.isWorkMaterial Then
                ' Work material stores its name in workName rather than name.
                previousWorkMaterial.workName = Me.TextBoxName.Text
            End If
            'ferme la fenetre
            Me.Close()
        Else
            MsgBox("le nom que vous avez choisi est déjà utilisé, veuillez en choisir un autre")
        End If
    End Sub

End Class
