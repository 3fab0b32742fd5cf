' Gathers environment facts for the calculator: whether the current culture parses '.' as a
' decimal separator, which Windows release is running, and a six-entry text summary of OS name,
' bitness and version numbers. Every method is Shared and reads Environment.OSVersion,
' My.Computer.Info or environment variables directly, so they share no state and can be called in
' any order. GetOSName reports through the nested OsNames enum, falling back to Unknown.
Imports System.Collections.Generic
Imports System.Diagnostics
Namespace Utilities
    '<summary>
    '     Classe produisant des fonctions pour récupérer des informations de configurations (version d'OS, version de NET.Framework, description matérielle...)
    '</summary>

    Public Class GeneralInfo
        '<summary>
        '     vérifie que les options régionales sont correctement configurées pour le calculateur
        '</summary>
        '<returns>booléen indiquant la validité ou non des options régionales</returns>
        Public Shared Function CheckRegionalOptionsPoint() As Boolean
            Dim testString As String
            Dim ddTest As Double = -1
            Dim result As Boolean = False

            testString = "1.666"

            Try
                ' The fixed sample is parsed with the current culture; where the decimal separator
                ' is a comma, NumberStyles.Float allows no group separator, so Parse throws and
                ' the check fails.
                ddTest = Double.Parse(testString, System.Globalization.NumberStyles.Float)
                result = True
            Catch ex As Exception
                result = False
            End Try

            ' Only the failing case warns the user; the caller still receives False and decides
            ' what to do next.
            If (result = False) Then
                MsgBox("Vous devez changer les options régionales, afin que le point '.' soit considéré comme symbole décimal. " & _
                       "Dans le cas contraire, la lecture des fichiers transmis par l'ASP posera problème")
            End If

            CheckRegionalOptionsPoint = result
        End Function


        '<summary>
        '     Vérifie la version du système d'exploitation
        '</summary>
        '<returns>Classe d'énumération associé aux versions d'OS</returns>
        Public Shared Function GetOSName() As OsNames
            Dim osi As OperatingSystem = Environment.OSVersion
            Dim nWinMajorVersion As Integer
            ' Starts at Unknown so any platform or version pair left unmatched below is reported
            ' as Unknown.
            Dim iOsVersion As String = OsNames.Unknown

            Select Case osi.Platform

                ' On this platform the minor version alone tells releases apart: 0, 10 and 90 map
                ' to 95, 98 and ME, and any other minor leaves Unknown.
                Case PlatformID.Win32Windows
                    nWinMajorVersion = osi.Version.Minor

                    If (nWinMajorVersion = 0) Then
                        iOsVersion = OsNames.Windows95
                    ElseIf (nWinMajorVersion = 10) Then
                        iOsVersion = OsNames.Windows98
                    ElseIf (nWinMajorVersion = 90) Then
                        iOsVersion = OsNames.WindowsME
                    End If
                Case PlatformID.Win32NT

                    nWinMajorVersion = osi.Version.Major

                    ' The major version picks the family and, for 5 and 6, the minor refines it;
                    ' for example 5.1 gives WindowsXP and 6.1 gives Windows7, while majors above 6
                    ' match no case and stay Unknown.
                    Select Case nWinMajorVersion
                        Case 3
                            iOsVersion = OsNames.WindowsNT3
                        Case 4
                            iOsVersion = OsNames.WindowsNT4
                        Case 5
                            If (osi.Version.Minor = 0) Then
                                iOsVersion = OsNames.Windows2000
                            ElseIf (osi.Version.Minor = 1) Then
                                iOsVersion = OsNames.WindowsXP
                            ElseIf (osi.Version.Minor = 2) Then
                                iOsVersion = OsNames.Windows2003
                            End If
                        ' Any minor other than 1, such as 6.2, keeps WindowsVista because of the
                        ' assignment made before the test.
                        Case 6
                            iOsVersion = OsNames.WindowsVista
                            If (osi.Version.Minor = 0) Then
                                iOsVersion = OsNames.WindowsVista
                            ElseIf (osi.Version.Minor = 1) Then
                                iOsVersion = OsNames.Windows7
                            End If

                    End Select
            End Select

            GetOSName = iOsVersion
        End Function

        '<summary>
        '     Liste des sytèmes d'exploitations disponibles
        '</summary>
        Public Enum OsNames
            Windows95
            Windows98
            WindowsME
            WindowsNT3
            WindowsNT4
            Windows2000
            WindowsXP
            Windows2003
            WindowsVista
            Windows7
            Unknown

        End Enum

        '<summary>
        '     Récupération des informations sur les services Windows (type, état...) à l'aide de la commande sc
        '</summary>
        Shared Sub getAllServicesInfos()

            ' Shell starts sc in a minimized window without waiting and returns its process id;
            ' the query output goes to that window, not back to this method.
            Dim theProcess As Integer = Shell("sc query type= service state= all", AppWinStyle.MinimizedFocus)
            Dim osProcess As Process = Nothing
            Try
                ' GetProcessById throws ArgumentException when the process has already exited;
                ' catching it lets the method return quietly.
                osProcess = Process.GetProcessById(theProcess)
            Catch ex As ArgumentException
            End Try

        End Sub



        '<summary>
        '     récupère des informations génériques sur Windows : version, OS actuel (32/64 bit), version de .NET.FRAMEWORK et service Pack
        '</summary>
        '<returns>retourne un tableau de chaines de caractères avec les informations</returns>
        Shared Function getGeneralInfoOnWindows() As List(Of String)
            Dim listeInfo As New List(Of String)()

            Dim strADMVERSION As String
            Dim strBITVERSION As String
            Dim strBuildNumberVersion As String
            Dim strOSVersion As String = Nothing
            Dim strVersionChaine As String

            strVersionChaine = My.Computer.Info.OSFullName
            ' Integers are stored in String variables through implicit conversion, so the tests
            ' below compare text, and the >= 6 test converts back to a number.
            strADMVERSION = Environment.OSVersion.Version.Major
            strBuildNumberVersion = Environment.OSVersion.Version.Minor

            Dim strSPMAJORNumberVersion As String = CType(Environment.OSVersion.Version.MajorRevision, Integer)
            Dim strSPMINORNumberVersion As String = CType(Environment.OSVersion.Version.MinorRevision, Integer)
            ' A 5.2 version whose full name contains Windows XP is labelled 64-bit and 5.1 is
            ' labelled 32-bit; any other 5.x or lower version falls to the unknown branch.
            If strADMVERSION.ToString() = "5" And strBuildNumberVersion.ToString() = "2" And strVersionChaine.Contains("Windows XP") Then
                strOSVersion = "Version 64 Bit"
            ElseIf strADMVERSION.ToString() = "5" And strBuildNumberVersion.ToString() = "1" Then
                strOSVersion = "Version 32 Bit"
            ElseIf strADMVERSION >= 6 Then
                ' From major 6 on, a 64-bit process (8-byte pointers) or the
                ' PROCESSOR_ARCHITEW6432 variable, which Windows sets for a 32-bit process on a
                ' 64-bit system, marks the OS as 64-bit.
                If IntPtr.Size = 8 OrElse Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432")) Then
                    strOSVersion = "Version 64 Bit"
                Else
                    strOSVersion = "Version 32 Bit"
                End If
            Else
                strOSVersion = "Bit Version Unknown"
            End If

            ' The list always holds six entries in this fixed order; the two SP entries come from
            ' the MajorRevision and MinorRevision fields.
            listeInfo.Add(strVersionChaine.ToString())
            listeInfo.Add(strOSVersion.ToString())
            listeInfo.Add("Major Version: " & strADMVERSION.ToString())
            listeInfo.Add("Minor Version: " & strBuildNumberVersion.ToString())
            listeInfo.Add("SP Major Version: " & strSPMAJORNumberVersion.ToString())
            listeInfo.Add("SP Minor Version: " & strSPMINORNumberVersion.ToString())

            getGeneralInfoOnWindows = listeInfo
        End Function

    End Class
End Namespace
