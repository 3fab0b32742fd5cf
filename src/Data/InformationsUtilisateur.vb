Imports System.Xml.Serialization
Imports System.IO
Imports CalculateurAlsaren.Data

Namespace Data

#Region "informations_utilisateur"

    '<summary>
    '     Classe caractérisant les informations associées à un utilisateur
    '</summary>
    <Serializable()>
Public Class UserInformations


        Public userPersonalData As UserPersonnalData = New UserPersonnalData


        ''' <summary>
        ''' New users start as current; selectUser and setIsCurrentUser are what clear the flag.
        ''' </summary>
        Public isCurrentUser As Boolean = True
        Public isAdministrateur As Boolean = False

        Public alsarenParameters As AlsarenParameters = New AlsarenParameters

        '<summary>
        '     liste des espaces de travail que l'utilisateur à créé
        '</summary>
        <XmlElement(Type:=GetType(UserWorkSpace))>
        Public workSpaceList As List(Of UserWorkSpace) = New List(Of UserWorkSpace)

        '<summary>
        '     construit un objet UserInformations vide
        '</summary>
        Public Sub New()
            MyBase.New()
            ' XmlSerializer builds each UserInformations through this constructor. So every user
            ' loaded from file first reads AlsarenParameters.deSerialiser, and a alsarenParameters
            ' element in the file then replaces that value.
            setInitialAlsarenParameters()
        End Sub

        '<summary>
        '    construit un objet UserInformations en fonction du nom passé en paramètre
        '</summary>
        Public Sub New(ByVal userName As String)
            ' This chains to the parameterless constructor, so parameters are loaded before the
            ' name is set.
            MyClass.New()
            getUserPersonalData.setFirstName(userName)
            ' Only this constructor adds a first workspace, named "new workSpace"; the other
            ' constructors leave the list empty.
            workSpaceList.Add(New UserWorkSpace())

        End Sub

        '<summary>
        '    construit un objet UserInformations en fonction d'un objet UserPersonnalData passé en paramètre
        '</summary>
        Public Sub New(ByVal userPersonalData As UserPersonnalData)
            MyClass.New()
            ' The parameter has the same name as the field, hence the qualifier. The object passed
            ' in is kept itself, so later changes made by the caller show here.
            MyClass.userPersonalData = userPersonalData
        End Sub

        '<summary>
        '     retourne la chaine de caractère qui renseigne les informations personnelles (Nom et Prénom de l'utilisateur) 
        '</summary>
        Public Function getCompleteNameAndAdmin() As String
            Dim chaine As String = ""

            If isAdministrateur Then
                chaine = "Administrateur : "
            Else
                chaine = "Usager : "
            End If


            ' The result is the role label followed by first name, a space and last name, e.g.
            ' "Administrateur : " then both names.
            chaine = chaine & userPersonalData.firstName & " " & userPersonalData.name
            getCompleteNameAndAdmin = chaine
        End Function
        Public Sub setIsCurrentUser(ByVal isCurrentUser As Boolean)
            Me.isCurrentUser = isCurrentUser
        End Sub

        Public Function getIsCurrentUser() As Boolean
            getIsCurrentUser = isCurrentUser
        End Function

        Public Sub setUserPersonalData(ByVal userPersonalData As UserPersonnalData)
            Me.userPersonalData = userPersonalData
        End Sub

        Public Function getUserPersonalData() As UserPersonnalData
            getUserPersonalData = userPersonalData
        End Function


        Sub setInitialAlsarenParameters()
            alsarenParameters = AlsarenParameters.deSerialiser()
        End Sub

    End Class


    <Serializable()>
Public Class UserPersonnalData
        Public name As String
        Public firstName As String
        Public eMail As String
        Public phoneNumberFixe As String
        Public phoneNumberPort As String
        Public organization As String 'CA - Chambre d'Argriculture
        Public registrationDate As Date


        ''' <summary>
        ''' Strings start empty instead of Nothing, and the registration date is the moment of
        ''' creation. The XML reader uses this constructor, so fields missing from the file keep
        ''' these values.
        ''' </summary>
        Public Sub New()
            name = ""
            firstName = ""
            eMail = ""
            phoneNumberFixe = ""
            phoneNumberPort = ""
            organization = ""
            registrationDate = Date.Now
        End Sub

        '<summary>
        '     Constructeur en fonction des données personnelles de l'utilisateur
        '</summary>
        Public Sub New(ByVal isUtilisateur As Boolean, ByVal name As String, ByVal firstName As String, ByVal eMail As String,
                       ByVal phoneNumberFixe As String, ByVal phoneNumberPort As String, ByVal organization As String, ByRef registrationDate As Date)
            ' This runs the default constructor first, then overwrites every field, including the
            ' creation-time date.
            Me.New()
            Me.name = name
            Me.firstName = firstName
            Me.eMail = eMail
            Me.phoneNumberFixe = phoneNumberFixe
            Me.phoneNumberPort = phoneNumberPort
            Me.organization = organization


            Me.registrationDate = registrationDate
        End Sub
        Public Sub setName(ByVal name As String)
            Me.name = name
        End Sub
        Public Sub setFirstName(ByVal firstName As String)
            Me.firstName = firstName
        End Sub
        Public Sub setEmail(ByVal eMail As String)
            Me.eMail = eMail
        End Sub
        Public Sub setPhoneNumberFixe(ByRef phoneNumberFixe As String)
            Me.phoneNumberFixe = phoneNumberFixe
        End Sub
        Public Sub setPhoneNumberPort(ByRef phoneNumberPort As String)
            Me.phoneNumberPort = phoneNumberPort
        End Sub
        Public Sub setOrganization(ByVal organization As String)
            Me.organization = organization
        End Sub
        Public Sub setRegistrationDate(ByRef registrationDate As Date)
            Me.registrationDate = registrationDate
        End Sub
        Public Function getName() As String
            getName = name
        End Function
        Public Function getFirstName() As String
            getFirstName = firstName
        End Function
        Public Function getEmail() As String
            getEmail = eMail
        End Function
        Public Function getPhoneNumberFixe() As String
            getPhoneNumberFixe = phoneNumberFixe
        End Function
        Public Function getPhoneNumberPort() As String
            getPhoneNumberPort = phoneNumberPort
        End Function
        Public Function getOrganization() As String
            getOrganization = organization
        End Function
        Public Function getRegistrationDate() As Date
            getRegistrationDate = registrationDate
        End Function

    End Class

    '<summary>
    '     Classe caractérisant les informations associées à un liste d'utilisateurs
    '</summary>
    <Serializable()>
Public Class Users
        '<summary>
        '     liste des usagers
        '</summary>
        <XmlElement(Type:=GetType(UserInformations))>
        Public usersList As List(Of UserInformations)
        '<summary>
        '     construit un objet liste d'usagers et initialise les paramètres
        '</summary>
        Public Sub New()
            MyBase.New()
            usersList = New List(Of UserInformations)
        End Sub

        '<summary>
        '     ajout un usager à la liste
        '</summary>
        '<remarks>On récupère les paramètres de l'usager car mise à jour depuis la version 2 ou les réces poussées sont renseignées</remarks>
        Public Sub addUser(ByVal userInformations As UserInformations)
            ' This replaces whatever parameters the user carries with a fresh load, so an added
            ' user always holds the parameters currently stored.
            userInformations.alsarenParameters = AlsarenParameters.deSerialiser()
            usersList.Add(userInformations)

        End Sub

        '<summary>
        '     ajout un utilisateur à l'aide d'un objet informations personnelles 
        '</summary>
        Public Sub addUser(ByVal userPersonalData As UserPersonnalData)
            ' This overload loads no parameters itself, because the UserInformations constructor
            ' already loads them. No workspace is created for this user.
            usersList.Add(New UserInformations(userPersonalData))

        End Sub

        '<summary>
        '     sélectionne l'utilisateur pour qu'il devienne l'utilisateur courant
        '</summary>
        Public Sub selectUser(ByVal userName As String)
            For Each user As UserInformations In usersList
                ' This matches when the given text is the listed "first name + space + name", or the
                ' name alone. Every user that does not match is cleared.
                If userName = user.getUserPersonalData.getFirstName & " " & user.getUserPersonalData.getName OrElse userName = user.getUserPersonalData.getName Then
                    user.setIsCurrentUser(True)
                Else
                    user.setIsCurrentUser(False)
                End If
            Next
        End Sub
        Public Sub setUsersInformations(ByVal usersList As List(Of UserInformations))
            Me.usersList = usersList
        End Sub
        Public Function getUsersList() As List(Of UserInformations)
            getUsersList = usersList
        End Function
        '<summary>
        '     retourne l'utilisateur courant
        '</summary>
        Public Function getCurrentUser() As UserInformations
            Dim currentUser As New UserInformations()
            Dim currentIsFound As Boolean = False
            ' The loop does not stop at the first match. If several users are flagged current, the
            ' last one in the list is returned.
            For Each user As UserInformations In usersList
                If user.getIsCurrentUser Then
                    currentUser = user
                    currentIsFound = True
                End If
            Next
            If currentIsFound Then
                getCurrentUser = currentUser
            Else
                Console.WriteLine("Utilisateur en cours pas trouvé")
                ' Callers must handle Nothing when no user is flagged current.
                getCurrentUser = Nothing
            End If
        End Function

        '<summary>
        '     Sérialisation : enregistre l'objet dans le fichier UsersInformations.ui.
        '</summary>
        Public Function serialiser() As Boolean
            Dim reussiteSerialisation As Boolean = True
            Dim x As New XmlSerializer(GetType(Users))
            Try
                ' The file is created in main.repertoireEXE, and any existing file is overwritten.
                ' On failure a message box is shown and False is returned.
                Dim writer As TextWriter = New StreamWriter(main.repertoireEXE & "\UsersInformations.ui")
                x.Serialize(writer, Me)
                writer.Close()
            Catch ex As Exception
                MsgBox("impossible de sérialiser les informations de l'utilisateur, erreur d'ecriture" & vbCrLf & ex.ToString())
                Console.WriteLine("impossible de sérialiser les informations de l'utilisateur, erreur d'ecriture")
                reussiteSerialisation = False
            End Try

            serialiser = reussiteSerialisation

        End Function

        '<summary>
        '     Dé-Sérialisation : retour d'un objet Users qui caractérise les informations générales de l'usager, 
        '     et plus particulièrement de tous les utilisateurs
        '</summary>
        Public Shared Function deSerialiser() As Users
            Dim userListXML As New Users()

            ' This returns Nothing, not an empty Users, both when the file is absent and when it
            ' cannot be read. When the file cannot be read, the error is shown to the user first.
            If File.Exists(main.repertoireEXE & "\UsersInformations.ui") Then
                Dim objet As Users
                Try
                    Dim t1 As System.Type
                    t1 = GetType(Users)
                    Dim ser2 As New XmlSerializer(t1)
                    Using fs2 As New FileStream(main.repertoireEXE & "\UsersInformations.ui", FileMode.Open)
                        objet = CType(ser2.Deserialize(fs2), Users)
                    End Using
                    deSerialiser = objet
                Catch ex As Exception
                    MsgBox("Problème de lecture du fichier d'informations de l'usager : Description de l'erreur : " & vbCrLf & ex.ToString)
                    deSerialiser = Nothing
                End Try

            Else
                deSerialiser = Nothing
            End If
        End Function

    End Class

    '<summary>
    '     Class caractérisant un espace de travail avec des données géographique qui contient un ensemble de système de culture
    '</summary>
    <Serializable()>
Public Class UserWorkSpace
        ''' <summary>
        ''' This default name is kept when a workspace is built or read without one.
        ''' </summary>
        Public name As String = "new workSpace" ' Nom de la commune

        '<summary>
        '     liste des systemes de culture qui sont créés par l'utilisateur pour l'espace de travail
        '</summary>
        <XmlElement(Type:=GetType(CultureSystem))>
        Public culturesSystems As List(Of CultureSystem) = New List(Of CultureSystem)


        '<summary>
        '     Constructeur de la classe sans nom d'espace de travail
        '</summary>
        Public Sub New()
            ' XmlSerializer needs this parameterless constructor to read workspaces back from the
            ' file.
            MyBase.New()
        End Sub

        '<summary>
        '     Constructeur de la classe avec nom d'espace de travail
        '</summary>
        '<param name="name">nom de la commune de l'espace de travail</param>
        Public Sub New(ByVal name As String)
            MyBase.New()
            Me.name = name
        End Sub

        '<summary>
        '     ajoute un système de culture à la liste des systèmes de cultures
        '</summary>
        '<param name="cultureSystem">système de culture à ajouter</param>
        Public Sub addCultureSystem(ByVal cultureSystem As CultureSystem)
            culturesSystems.Add(cultureSystem)
        End Sub

        '<summary>
        '     retourne la liste des systemes de culture défini au sein de l'espace de travail 
        '</summary>
        Public Function getCulturesSystems() As List(Of CultureSystem)
            getCulturesSystems = culturesSystems
        End Function

        '<summary>
        '     retourne le nom de l'espace de travail
        '</summary>
        Public Function getName() As String
            getName = name
        End Function

        '<summary>
        '     Permet de renseigner le nom de la commune associée à l'espace de travail
        '</summary>
        '<param name="name">le nom de l'espace de travail (nom de la commune</param>
        Public Sub setName(ByVal name As String)
            Me.name = name
        End Sub

        '<summary>
        '     retourne le système de culture de l'espace de travail qui porte le nom passé en paramètre
        '</summary>
        '<param name="name">le nom du système de culture recherché</param>
        Public Function getWorkSpaceCulturalSystem(ByVal name As String) As CultureSystem
            Dim workSpaceCulturalSystem As New CultureSystem()
            Dim isFind As Boolean = False

            ' The whole name is compared. With duplicate names the last match wins, and Nothing is
            ' returned when none matches.
            For Each culturalSystem As CultureSystem In culturesSystems
                If culturalSystem.getName = name Then
                    workSpaceCulturalSystem = culturalSystem
                    isFind = True
                End If
            Next

            If isFind Then
                getWorkSpaceCulturalSystem = workSpaceCulturalSystem
            Else
                getWorkSpaceCulturalSystem = Nothing
            End If
        End Function

    End Class

#End Region

End Namespace
