''' <summary>
''' The rules that the parameter jobs rest on.
''' </summary>
Public Class AlsarenParametersTests

    ''' <summary>
    ''' Builds a crop entry from only a name, a middle-context selling price and the flag that marks
    ''' the user's own entries. Every other field keeps its default.
    ''' </summary>
    Private Function Crop(ByVal name As String, ByVal price As Double, ByVal userModification As Boolean) As CultureParameters
        Dim parameters As New CultureParameters With {.name = name, .userModification = userModification}
        parameters.sellMiddlePriceContext.value = price
        Return parameters
    End Function

    <Fact>
    Sub AMergeReplacesCertifiedEntriesKeepsTheUsersAndAddsNewOnes()
        ' Worked merge: Blé is an administrator entry on both sides, so its price goes from 150 to
        ' 160. Orge is the user's on both sides, so 120 stays and 999 is ignored. Colza exists
        ' only locally and stays, and Maïs is new and is appended last. The published version and
        ' exporter name replace the local ones.
        Dim mine As New AlsarenParameters With {.version = "1"}
        mine.culturesParameters.AddRange({Crop("Blé", 150, False), Crop("Orge", 120, True), Crop("Colza", 300, True)})
        Dim published As New AlsarenParameters With {.version = "2", .lastUserExportationFistName = "Ad"}
        published.culturesParameters.AddRange({Crop("Blé", 160, False), Crop("Orge", 999, True), Crop("Maïs", 170, False)})

        Assert.False(mine.AddNewAlsarenParameters(published))
        Assert.Equal({"Blé", "Orge", "Colza", "Maïs"}, mine.getCultureNameTable())
        Assert.Equal(160, mine.getCultureParameters("Blé").sellMiddlePriceContext.value)
        Assert.Equal(120, mine.getCultureParameters("Orge").sellMiddlePriceContext.value)
        Assert.Equal("2", mine.version)
        Assert.Equal("Ad", mine.lastUserExportationFistName)
        ' Merging the very same published set again returns True, where the first merge returned
        ' False.
        Assert.True(mine.AddNewAlsarenParameters(published))
    End Sub

    <Fact>
    Sub AUsersExportDoesNotChangeTheVersion()
        ' A set flagged as a user's export still adds its crops but leaves the local version at
        ' "1" rather than taking "9".
        Dim mine As New AlsarenParameters With {.version = "1"}
        Dim exported As New AlsarenParameters With {.version = "9", .isUserExportParameters = True}
        exported.culturesParameters.Add(Crop("Orge", 120, True))
        mine.AddNewAlsarenParameters(exported)
        Assert.Equal("1", mine.version)
        Assert.Equal({"Orge"}, mine.getCultureNameTable())
    End Sub

    <Fact>
    Sub DeletingTheAdministratorsEntriesKeepsOnlyTheUsersOwn()
        Dim parameters As New AlsarenParameters
        parameters.culturesParameters.AddRange({Crop("Blé", 150, False), Crop("Orge", 120, True)})
        parameters.worksMaterialsParameters_Harvest.Add(New WorkMaterialParameters("Récolte 'foin'", "", 1, 1, 1))
        ' Only the user's own entries survive: Blé goes, Orge stays, and the harvest equipment
        ' list ends up empty.
        parameters.DeleteAdminAlsarenParameters()
        Assert.Equal({"Orge"}, parameters.getCultureNameTable())
        Assert.Empty(parameters.worksMaterialsParameters_Harvest)
    End Sub

    <Fact>
    Sub LookupsGiveTheLastEntryOfTheNameOrNothing()
        Dim parameters As New AlsarenParameters
        parameters.culturesParameters.AddRange({Crop("Blé", 150, False), Crop("Blé", 160, True)})
        parameters.worksMaterialsParameters_Grinding.Add(New WorkMaterialParameters("Broyage", "", 1, 1, 1))
        ' With two entries named Blé, the later one (160) is returned. Matching is case-sensitive,
        ' so "blé" gives Nothing, as do empty and unknown names, without throwing.
        Assert.Equal(160, parameters.getCultureParameters("Blé").sellMiddlePriceContext.value)
        Assert.Null(parameters.getCultureParameters("blé"))
        Assert.Null(parameters.getCultureParameters(""))
        Assert.Null(parameters.getIntermediateCultureParameters("Moutarde"))
        Assert.Null(parameters.getFertilizerParameters("engrais"))
        ' A name held only among grinding entries is missed by the soil-work lookup. The
        ' material-work lookup returns that very instance, and "Irrigation" resolves to the
        ' separate irrigation field.
        Assert.Null(parameters.getSoilWorkParameters("Broyage"))
        Assert.Same(parameters.worksMaterialsParameters_Grinding(0), parameters.getMaterialWorkParameters("Broyage"))
        Assert.Same(parameters.irrigation, parameters.getMaterialWorkParameters("Irrigation"))
    End Sub

    <Fact>
    Sub EveryNewUserGetsAParameterSetOfItsOwn()
        StartProgram()
        ' Each path-less deSerialiser call must give an independent object: setting the first
        ' one's cost to 5 leaves the second at -1. Every listed equipment name must then resolve.
        Dim first As AlsarenParameters = AlsarenParameters.deSerialiser()
        first.getFertilizerParameters("engrais N – référence ammonitrate").NRJCost.value = 5
        Dim second As AlsarenParameters = AlsarenParameters.deSerialiser()
        Assert.Equal(-1, second.getFertilizerParameters("engrais N – référence ammonitrate").NRJCost.value)
        For Each name As String In {"Labour", "Décompactage", "Rouleau", "Travail superficiel sans labour", "Bineuse", "Herse", "Houe rotative", "Epandage engrais minéral", "Epandage fumier", "Epandage lisier", "Pulvérisation", "Récolte 'foin'", "Récolte 'ensilage'", "Fauche/entretien", "Broyage", "Irrigation", "sans objet"}
            Assert.NotNull(second.getMaterialWorkParameters(name))
        Next
        Assert.NotNull(second.getIntermediateCultureParameters("Sol nu"))
    End Sub

    <Fact>
    Sub AFileThatIsNotAParameterFileIsRefused()
        Dim file As String = TempFile(".sp")
        IO.File.WriteAllText(file, "<Users />")
        ' Well-formed XML with the wrong root must make deSerialiser throw
        ' InvalidOperationException or a subclass, which ThrowsAny accepts.
        Assert.ThrowsAny(Of InvalidOperationException)(Function() AlsarenParameters.deSerialiser(file))
    End Sub

End Class
