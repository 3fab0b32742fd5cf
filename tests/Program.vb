<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program started as main starts it, and a way to reach the handlers
''' that the forms keep private.
''' </summary>
Module Program

    ''' <summary>
    ''' Starts the program on a first run (no users file) or on the file left by the last start,
    ''' and shows its main window: frm_main's load runs as it does after the splash.
    ''' </summary>
    Function StartProgram(Optional ByVal firstRun As Boolean = True) As frm_main
        ' The program's folder is the tests' folder, where the build put what ships beside the exe
        ' (under the test host, Application.StartupPath is the host's own folder).
        GetType(main).GetField("repertoireEXE").SetValue(Nothing, AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c))
        If main.FrmMain IsNot Nothing Then main.FrmMain.Close()
        If firstRun Then File.Delete(UsersFile)
        main.FrmMain = New frm_main
        main.FrmMain.Show()
        Return main.FrmMain
    End Function

    ReadOnly Property UsersFile As String
        Get
            Return Path.Combine(main.repertoireEXE, "UsersInformations.ui")
        End Get
    End Property

    ''' <summary>
    ''' Runs a method of the program that its form keeps private, such as a click handler.
    ''' </summary>
    Function Run(ByVal target As Object, ByVal methodName As String, ParamArray args As Object()) As Object
        Dim method = target.GetType().GetMethod(methodName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        Try
            Return method.Invoke(target, args)
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

End Module

''' <summary>
''' What a user enters on the screens before a job, entered the way those screens store it.
''' </summary>
Module Scenario

    ReadOnly Property Categories As List(Of String)
        Get
            Return CalculateurAlsaren.My.MyProject.Forms.frm_culturalSystem.getAllCategories()
        End Get
    End Property

    ReadOnly Property Parameters As AlsarenParameters
        Get
            Return main.users.getCurrentUser.alsarenParameters
        End Get
    End Property

    ''' <summary>
    ''' A crop of the user's own, with its sale prices, and the fertilizers' energy costs filled.
    ''' </summary>
    Function AddCrop(ByVal name As String, Optional ByVal middlePrice As Double = 180) As CultureParameters
        Dim crop As New CultureParameters()
        crop.setParametersValues(name, 0.5, 1.5, 2, 7, 6, 15, 30, 20, 25, 10, middlePrice - 30, middlePrice, middlePrice + 30)
        crop.userModification = True
        Parameters.culturesParameters.Add(crop)
        For Each fertilizer As FertilizerParameters In Parameters.fertilizerParameters
            fertilizer.setParametersValues(fertilizer.name, 0.05, 1, 1.2, 1.4)
        Next
        Return crop
    End Function

    ''' <summary>
    ''' Opens a new system as the main window does once its name is given.
    ''' </summary>
    Function OpenNewSystem(ByVal name As String) As frm_culturalSystem
        main.FrmMain.ListBoxUserWorkspace.SelectedIndex = 0
        Dim system As New CultureSystem With {.name = name}
        system.itkList.Add(New Itk())
        main.FrmMain.DisplayFrmCulturalSystem(system, Categories)
        Return OpenSystemForm()
    End Function

    Function OpenSystemForm() As frm_culturalSystem
        Return main.FrmMain.MdiChildren.OfType(Of frm_culturalSystem).Single()
    End Function

    Sub Click(ByVal form As frm_culturalSystem, ByVal buttonName As String, Optional ByVal year As Integer = 0)
        Run(form, "ClicButtonYearItk", form.getControl(buttonName, year), EventArgs.Empty)
    End Sub

    Sub Choose(ByVal form As frm_culturalSystem, ByVal comboName As String, ByVal item As String, Optional ByVal year As Integer = 0)
        CType(form.getControl(comboName, year), ComboBox).SelectedItem = item
    End Sub

    Sub Type(ByVal form As frm_culturalSystem, ByVal numberName As String, ByVal value As Decimal, Optional ByVal year As Integer = 0)
        Dim box As NumericUpDown = form.getControl(numberName, year)
        box.Value = value
        Run(form, "ItksValueChange", box, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Year 1 sown and harvested with the crop, at the given yield; prices "Moyen".
    ''' </summary>
    Sub Describe(ByVal form As frm_culturalSystem, ByVal crop As String, ByVal yield As Decimal)
        Click(form, "Button_SemisCulturePrincipale_AddSemis")
        Click(form, "Button_Recolte_AddRecolte")
        Choose(form, "ComboBox_SemisCulturePrincipale_EspeceSemee", crop)
        Choose(form, "ComboBox_Recolte_EspeceRecoltee", crop)
        Type(form, "NumericUpDown_Recolte_Rendement", yield)
        form.ComboBoxPriceContextImputs.SelectedItem = "Moyen"
        form.ComboBoxPriceContextHarvestSell.SelectedItem = "Moyen"
    End Sub

    ''' <summary>
    ''' A described system saved into the first workspace with the form's save button.
    ''' </summary>
    Function SaveNewSystem(ByVal name As String, ByVal crop As String, ByVal yield As Decimal) As CultureSystem
        Dim form As frm_culturalSystem = OpenNewSystem(name)
        Describe(form, crop, yield)
        Run(form, "ButtonSaveCulturalSystem_Click", Nothing, EventArgs.Empty)
        Return main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(name)
    End Function

    Function FindControl(ByVal parent As Control, ByVal name As String) As Control
        For Each child As Control In parent.Controls
            If child.Name.StartsWith(name) Then Return child
            Dim found As Control = FindControl(child, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
    End Function

End Module
