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
        If main.FrmMain IsNot Nothing Then main.FrmMain.Dispose()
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
