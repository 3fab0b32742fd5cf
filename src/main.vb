Public Class main


    Public Shared FrmMain As frm_main
    Public Shared users As Data.Users


    'to create a new thread.
    Private _threadCalculs1 As Threading.Thread

    Public Shared ReadOnly repertoireEXE As String = Application.StartupPath

    <STAThread()> _
    Public Shared Sub Main()
        FrmMain = New frm_main
        Dim frmSplash As New Splash
        frmSplash.TopMost = True

        ' The splash runs its own progress loop and closes itself. The main form's dialog then
        ' runs until the application ends.
        frmSplash.ShowDialog()
        FrmMain.ShowDialog()

    End Sub

    Private Sub StartThread()
        _threadCalculs1 = New Threading.Thread(New Threading.ThreadStart(AddressOf ThrFunc1))
        _threadCalculs1.Name = "Thread1"
        _threadCalculs1.Start()
    End Sub


    Private Sub ThrFunc1()
        Try
            FrmMain.ShowDialog()
        Catch ex As Exception  'Take out any errors
        End Try

    End Sub

    ''' <summary>
    ''' permet de rafrachir le form main suites à des changement. de données dans f_author notamment.
    ''' </summary>
    ''' <param name="changeUser"></param>
    ''' <param name="addUser"></param>
    ''' <param name="changeWorkSpace"></param>
    ''' <param name="addWorkSpace"></param>
    ''' <param name="changeData"></param>
    ''' <param name="addData"></param>
    Public Shared Sub RefreshFrmMainUserWorkSpaceAndData(ByVal changeUser As Boolean, _
                                                         ByVal addUser As Boolean, _
                                                         ByVal changeWorkSpace As Boolean, _
                                                         ByVal addWorkSpace As Boolean, _
                                                         ByVal changeData As Boolean, _
                                                         ByVal addData As Boolean)

        Dim sauvegardeRequise As Boolean = False

        ' Only the first true flag is handled. For example, changeUser with addData both true
        ' refreshes the user and saves nothing.
        If changeUser Then
            RefreshWorkSpace()
            FrmMain.LinkLabelUserName.Text = "utilisateur : " & users.getCurrentUser.getUserPersonalData.getFirstName
        ElseIf addUser Then
            sauvegardeRequise = True
            RefreshWorkSpace()
            FrmMain.LinkLabelUserName.Text = "utilisateur : " & users.getCurrentUser.getUserPersonalData.getFirstName
        ElseIf changeWorkSpace Then
            RefreshCulturalSystems()
            ' frm_calculate is redisplayed only if it is already open, matched by its Name.
            For Each childForm As Form In FrmMain.MdiChildren
                If childForm.Name = "frm_calculate" Then
                    FrmMain.DisplayFrmCalculate()
                End If
            Next
        ElseIf addWorkSpace Then
            'don't change frmmain until the workSpace is saved
            RefreshWorkSpace()
            sauvegardeRequise = True

        ElseIf changeData Then
            RefreshDataInformations()
        ElseIf addData Then
            RefreshCulturalSystems()
            sauvegardeRequise = True
        End If

        ' Only additions are serialised. Changes to user, workspace or data are not saved here.
        If sauvegardeRequise Then users.serialiser()

    End Sub

    ''' <summary>
    ''' Permet de changer le listBox contenant la liste des espaces de travail.
    ''' </summary>
    Public Shared Sub RefreshWorkSpace()
        FrmMain.ListBoxUserWorkspace.Items.Clear()
        For Each workSpace As Data.UserWorkSpace In users.getCurrentUser.workSpaceList
            FrmMain.ListBoxUserWorkspace.Items.Add(workSpace.getName)
        Next
        ' After the workspace list is refilled, none is selected, so the cultural systems shown
        ' would no longer match.
        FrmMain.ListBoxWorkSpaceCulturalSystem.Items.Clear()
    End Sub

    Public Shared Function getCurrentWorkSpace() As Data.UserWorkSpace
        Dim workSpace = New Data.UserWorkSpace
        Dim found As Boolean = False
        For Each espace As Data.UserWorkSpace In users.getCurrentUser.workSpaceList
            ' This requires exactly one selected item. With none or several, the result is
            ' Nothing. If two workspaces share the name, the last one wins.
            If FrmMain.ListBoxUserWorkspace.SelectedItems.Count = 1 Then
                If espace.getName = FrmMain.ListBoxUserWorkspace.SelectedItem.ToString Then
                    workSpace = espace
                    found = True
                End If
            End If
        Next

        If found Then
            Return workSpace
        Else
            System.Console.WriteLine("l'espace de travail en cours n'a pas été trouvé")
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' montre la liste des systèmes de culture de l'espace de travail courant.
    ''' </summary>
    Public Shared Sub RefreshCulturalSystems()
        FrmMain.ListBoxWorkSpaceCulturalSystem.Items.Clear()
        ' This requires one workspace selected in ListBoxUserWorkspace, otherwise
        ' getCurrentWorkSpace returns Nothing.
        For Each culturalSytem As Data.CultureSystem In getCurrentWorkSpace().getCulturesSystems()
            FrmMain.ListBoxWorkSpaceCulturalSystem.Items.Add(culturalSytem.name)
        Next
    End Sub


    ''' <summary>
    ''' Permet de rafrachir les différents contrôles suites à des changement de données
    ''' </summary>    
    Public Shared Sub RefreshDataInformations()

    End Sub

End Class
