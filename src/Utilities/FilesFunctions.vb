Imports System.IO

Namespace Utilities
    '<summary>
    '     Classe contenant des fonctions générique de gestion et structuration de fichiers
    '</summary>
Public Class FilesFunctions
        '<summary>
        '     enregistre le contenu du paramètres contents dans le fichier de chemin associé à la variable path
        '</summary>
        '<param name="path">chemin d'enregistrement du fichier à sauvegarder</param>
        '<param name="contents">contenu du fichier à enregistrer</param>
        Shared Function SaveFileText(ByVal path As String, ByVal contents As String) As Boolean
            Try
                ' FileMode.Create truncates an existing file. Any exception, such as a missing
                ' folder or denied access, only yields False.
                Dim fs As FileStream = File.Open(path, FileMode.Create, FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)
                sw.Write(contents)
                sw.Close()
                fs.Close()
                SaveFileText = True
            Catch ex As Exception
                SaveFileText = False
            End Try
        End Function

        '<summary>
        '     retourne le nom d'un fichier en fonction du chemin passé en paramètre. 
        '</summary>
        '<param name="path">chemin du fichier à traiter</param>
        Shared Function getFileName(ByVal path As String)
            ' LastIndexOf gives -1 when there is no backslash, so nothing is removed and the whole
            ' path comes back. A path ending in a backslash yields an empty string.
            getFileName = path.Remove(0, path.LastIndexOf("\") + 1)
        End Function


        '<summary>
        '     converti un texte avec des accents/euros (non reconnu par la gestion des string en html) en texte sans caractère spéciaux
        '     exemple : une étude est réalisée en janvier sera converti par : une &eacute tude est r&eacute alis&eacute e en janvier
        '</summary>
        Shared Function convertHTMLwithEmphasis(ByVal chain As String) As String
            Dim character As Char
            Dim chaineConvertie As String = ""

            For i = 0 To chain.Length - 1
                character = chain(i)

                Dim isSpecial As Boolean = False
                Dim codeHtml As String = ""

                ' Codes are emitted without a closing semicolon, as in the example above, and the
                ' euro sign becomes the word "euros". Characters not listed are copied unchanged.
                If (character = "é") Then
                    isSpecial = True
                    codeHtml = "&eacute"
                End If
                If (character = "è") Then
                    isSpecial = True
                    codeHtml = "&egrave"
                End If
                If (character = "ê") Then
                    isSpecial = True
                    codeHtml = "&ecirc"
                End If
                If (character = "ë") Then
                    isSpecial = True
                    codeHtml = "&euml"
                End If
                If (character = "à") Then
                    isSpecial = True
                    codeHtml = "&agrave"
                End If
                If (character = "ç") Then
                    isSpecial = True
                    codeHtml = "&ccedil"
                End If
                If (character = "É") Then
                    isSpecial = True
                    codeHtml = "&Eacute"
                End If
                If (character = "ï") Then
                    isSpecial = True
                    codeHtml = "&iuml"
                End If
                If (character = "î") Then
                    isSpecial = True
                    codeHtml = "&icirc"
                End If
                If (character = "ü") Then
                    isSpecial = True
                    codeHtml = "&uuml"
                End If
                If (character = "û") Then
                    isSpecial = True
                    codeHtml = "&ucirc"
                End If
                If (character = "€") Then
                    isSpecial = True
                    codeHtml = "euros"
                End If

                If (isSpecial) Then
                    chaineConvertie = chaineConvertie & codeHtml
                Else
                    chaineConvertie = chaineConvertie & character
                End If
            Next
            convertHTMLwithEmphasis = chaineConvertie
        End Function


        '<summary>
        '      Fonction qui donne l'écriture binaire d'un nombre décimal
        '</summary>
        Shared Function convDecBin(ByVal dec As Integer) As String
            Dim reste, val As Integer
            Dim bin As String = ""
            Do
                val = 0
                reste = dec

                ' Repeated subtraction leaves val equal to dec \ 2, and the digit is dec - 2*val.
                ' Example: 6 yields the digits 0, 1, 1, each prepended, giving "110". dec must be
                ' zero or positive. Zero returns "0" because the outer loop runs once.
                Do Until reste = 1 OrElse reste = 0
                    reste -= 2
                    val += 1
                Loop
                bin = Convert.ToString(dec - (2 * val)) + bin
                dec = val

            Loop Until dec = 0

            convDecBin = bin
        End Function


        '<summary>
        '      Fonction qui donne l'écriture décimale d'un nombre binaire
        '</summary>
        Shared Function convBinDec(ByVal binar As String) As Integer
            Dim valdec As Integer
            Dim pw, puiss As Integer
            Dim lg As Integer = binar.Length
            pw = lg - 1
            Dim i As Integer = 0
            If binar = "1" Then
                convBinDec = 1

            ElseIf binar = "0" Then
                convBinDec = 0

            Else
                ' Each "1" adds 2 to the power of its distance from the right end, and any other
                ' character adds nothing. Example: "1011" gives 8 + 2 + 1 = 11.
                Do While i < lg

                    If pw >= 0 AndAlso binar(i) = "1"c Then
                        puiss = CInt(Math.Pow(2, pw))
                        pw -= 1
                        valdec += puiss
                    Else
                        pw -= 1
                    End If
                    ' Only the increment of i matters; the Math.Max result is discarded, as in the
                    ' loops of the other converters.
                    Math.Max(System.Threading.Interlocked.Increment(i), i - 1)
                Loop
                convBinDec = valdec
            End If
        End Function


        '<summary>
        '     Fonction qui donne l'écriture en base hexa d'un nombre présenté en binaire
        '</summary>
        Shared Function convBinHex(ByVal binar As String) As String
            Dim str As String
            Dim Valdec, i, Calc As Integer
            Dim hex As String = ""
            Dim lenB As Integer
            Dim lg As Integer = binar.Length
            Dim j As Integer
            Dim Rest As Integer = lg Mod 4
            ' This left-pads with zeros up to a multiple of four bits, e.g. "11111" becomes
            ' "00011111".
            If Rest > 0 Then
                j = 1
                Do While j <= (4 - Rest)
                    binar = "0" + binar
                    Math.Max(System.Threading.Interlocked.Increment(j), j - 1)
                Loop
            End If
            If lg > 4 Then
                ' This counts the 4-bit groups after padding. "00011111" gives 2 groups and the
                ' result "1F". Values 0 to 9 are appended as digits.
                lenB = CInt(binar.Length / 4)
            Else
                lenB = 1
            End If
            j = 1
            Do While j <= lenB
                str = binar.Substring(i, 4)
                i += 4
                Valdec = convBinDec(str)
                ' Puis on convertit cette valeur en hexadécimal:
                Select Case Valdec

                    Case 10
                        hex += "A"

                    Case 11
                        hex += "B"

                    Case 12
                        hex += "C"

                    Case 13
                        hex += "D"

                    Case 14
                        hex += "E"

                    Case 15
                        hex += "F"

                    Case Else
                        hex &= Valdec

                End Select
                Math.Max(System.Threading.Interlocked.Increment(j), j - 1)
            Loop
            convBinHex = hex
        End Function


        '<summary>
        '     Fonction qui donne l'écriture en base binaire d'un nombre présenté en hexadéciamal
        '</summary>
        Shared Function convHexBin(ByVal Hex As String) As String
            Dim str, bin, car As String
            bin = ""
            str = ""
            Dim lg As Integer = Hex.Length
            Dim i, j As Integer
            i = 0
            Do While i < lg
                car = Convert.ToString(Hex(i))
                str = ""
                Select Case car.ToUpperInvariant()

                    Case "A"
                        str += convDecBin(10)

                    Case "B"
                        str += convDecBin(11)

                    Case "C"
                        str += convDecBin(12)

                    Case "D"
                        str += convDecBin(13)

                    Case "E"
                        str += convDecBin(14)

                    Case "F"
                        str += convDecBin(15)

                    Case Else
                        ' Only digits and letters A to F, in either case, are mapped. Any other character goes to
                        ' Convert.ToInt32, which accepts only numeric text.
                        str += convDecBin(Convert.ToInt32(car))

                End Select
                ' Compléter la chaine avec des 0 à gauche si sa longueur
                ' est inférieure à 4:
                If str.Length < 4 Then
                    j = str.Length
                    Do While j < 4
                        str = "0" + str
                        Math.Max(System.Threading.Interlocked.Increment(j), j - 1)
                    Loop
                End If
                ' Ajouter un espace pour séparer les groupes par 4:
                str += " "
                ' Each hex digit becomes four bits plus a space, e.g. "1F" gives "0001 1111 ".
                ' convHexDec strips the spaces before converting.
                bin += str

                Math.Max(System.Threading.Interlocked.Increment(i), i - 1)
            Loop

            convHexBin = bin
        End Function


        '<summary>
        '     Fonction qui donne l'écriture en base hexadécimal d'un nombre décimal
        '</summary>
        Shared Function convDecHex(ByVal dec As Integer) As String
            Dim bin, hex As String
            bin = convDecBin(dec)
            ' Example: 31 gives "11111", which is padded to "00011111" and then becomes "1F".
            hex = convBinHex(bin)
            convDecHex = hex
        End Function


        '<summary>
        '     Fonction qui donne l'écriture décimal d'un nombre présenté en hexadéciamal
        '</summary>
        Shared Function convHexDec(ByVal hex As String) As Integer
            Dim valdec As Integer
            Dim bin As String
            bin = convHexBin(hex)
            bin = bin.Replace(" ", "")
            valdec = convBinDec(bin)
            convHexDec = valdec
        End Function

    End Class
End Namespace
