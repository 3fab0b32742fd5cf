' Gathers the crop systems of one Alsaren calculation with their shared parameters and turns them
' into outputs: an XML file for saving and reloading, an HTML problem report, a bitmap of the
' system diagrams, and two Excel exports. The reports and exports read the results held by each
' system and Itk. CalculateIndicatorsResults refreshes those results from alsarenParameters. Excel
' cells are addressed through TabLettre, whose index 0 is column A. Inside their main loops the
' Excel exports catch errors, show them in a message box and return False. serialiser reports
' failure by returning False, and deSerialiser by returning Nothing.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Math
Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel
Imports CalculateurAlsaren.main

Namespace Data

    ''' <summary>
    ''' Holds every crop system of one calculation and the shared Alsaren parameters. Instances are
    ''' saved and loaded whole as XML, and drive the HTML problem report and both Excel exports.
    ''' </summary>
    <Serializable()> _
Public Class AlsarenCalcul
        ''' <summary>
        ''' With XmlElement, each system is written as its own culturesSystemsList element directly
        ''' under the root, not inside a wrapper element. Reading the XML back depends on the same
        ''' attribute being present.
        ''' </summary>
        <XmlElement(Type:=GetType(CultureSystem))> _
        Public culturesSystemsList As New List(Of CultureSystem)

        ''' <summary>
        ''' Maps a zero-based column index to an Excel column letter: index 0 is "A", 4 is "E" and
        ''' 26 is "AA". The parameterless constructor fills it with 234 entries ending at "HZ", so
        ''' an index of 234 or more throws. Being public, it is also written into the saved XML.
        ''' </summary>
        Public TabLettre As String()

        ''' <summary>
        ''' One parameter set for the whole calculation; CalculateIndicatorsResults hands it to
        ''' every system before computing.
        ''' </summary>
        Public alsarenParameters As New AlsarenParameters()

        Public name As String = ""

        ''' <summary>
        ''' XmlSerializer uses this parameterless constructor to create instances when loading. The
        ''' other constructor calls it first, so TabLettre is filled whichever way an instance is
        ''' made.
        ''' </summary>
        Sub New()
            ' The position of each letter must equal its column number minus one, because the
            ' exports reach columns by adding offsets such as horizontalPosition + 4 to an index.
            TabLettre = New String() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", _
                "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK", "AL", "AM", "AN", "AO", "AP", "AQ", "AR", "AS", "AT", "AU", "AV", "AW", "AX", "AY", "AZ", _
                "BA", "BB", "BC", "BD", "BE", "BF", "BG", "BH", "BI", "BJ", "BK", "BL", "BM", "BN", "BO", "BP", "BQ", "BR", "BS", "BT", "BU", "BV", "BW", "BX", "BY", "BZ", _
                "CA", "CB", "CC", "CD", "CE", "CF", "CG", "CH", "CI", "CJ", "CK", "CL", "CM", "CN", "CO", "CP", "CQ", "CR", "CS", "CT", "CU", "CV", "CW", "CX", "CY", "CZ", _
                "DA", "DB", "DC", "DD", "DE", "DF", "DG", "DH", "DI", "DJ", "DK", "DL", "DM", "DN", "DO", "DP", "DQ", "DR", "DS", "DT", "DU", "DV", "DW", "DX", "DY", "DZ", _
                "EA", "EB", "EC", "ED", "EE", "EF", "EG", "EH", "EI", "EJ", "EK", "EL", "EM", "EN", "EO", "EP", "EQ", "ER", "ES", "ET", "EU", "EV", "EW", "EX", "EY", "EZ", _
                "FA", "FB", "FC", "FD", "FE", "FF", "FG", "FH", "FI", "FJ", "FK", "FL", "FM", "FN", "FO", "FP", "FQ", "FR", "FS", "FT", "FU", "FV", "FW", "FX", "FY", "FZ", _
                "GA", "GB", "GC", "GD", "GE", "GF", "GG", "GH", "GI", "GJ", "GK", "GL", "GM", "GN", "GO", "GP", "GQ", "GR", "GS", "GT", "GU", "GV", "GW", "GX", "GY", "GZ", _
                "HA", "HB", "HC", "HD", "HE", "HF", "HG", "HH", "HI", "HJ", "HK", "HL", "HM", "HN", "HO", "HP", "HQ", "HR", "HS", "HT", "HU", "HV", "HW", "HX", "HY", "HZ"}
        End Sub

        Public Sub New(culturesSystemsList As List(Of CultureSystem), alsarenParameters As AlsarenParameters)
            ' Me.New() must run first so TabLettre is built before the caller's list and
            ' parameters replace the defaults.
            Me.New()
            Me.culturesSystemsList = culturesSystemsList
            Me.alsarenParameters = alsarenParameters
        End Sub

        Public Function getAlsarenParameters() As AlsarenParameters
            Return alsarenParameters
        End Function


        ''' <summary>
        ''' True only when every system's getTalbezoValidationUserModification is True, and also
        ''' True for an empty list. All systems are checked even after one fails.
        ''' </summary>
        Public Function getTalbezoCalculValidation() As Boolean
            Dim cal As Boolean = True
            For Each CS As CultureSystem In culturesSystemsList
                If Not (CS.getTalbezoValidationUserModification()) Then
                    cal = False
                End If
            Next
            Return cal
        End Function


        ''' <summary>
        ''' Builds one HTML fragment per crop system with up to three tables: Alsaren parameter
        ''' problems, user data used in the calculation, and possible gaps in the Itk description. A
        ''' table appears only when at least one Itk of that system has the matching flag.
        ''' pbDetected is only ever set to True here, never reset, so the caller must pass False. An
        ''' empty list returns "".
        ''' </summary>
        Public Function getSentenceItksIndicatorsResultsPb(ByRef pbDetected As Boolean) As String
            ' Sections are appended per system in a fixed order: Alsaren parameters, then user
            ' data, then Itk gaps. Systems follow the order of culturesSystemsList.
            Dim res As String = ""
            For Each CS As CultureSystem In culturesSystemsList
                Dim PbAlsarenParameters As Boolean = False
                ' This first pass only decides whether the section is needed; a second pass over
                ' the same Itks builds the table.
                For Each currentItk As Itk In CS.itkList
                    If (currentItk.getHasPbAlsarenParameters()) Then
                        PbAlsarenParameters = True
                        pbDetected = True
                    End If
                Next
                If (PbAlsarenParameters) Then
                    ' Each section is a one-cell centred title table followed by a separate data
                    ' table whose first heading column holds the indicator names.
                    res += "<br><table align=center><th bgcolor=#B0C5E0>Problèmes liés au paramétrage de Alsaren, sur le système de culture : " & CS.getName() & "</th></table><br />"
                    res += "<table><tr><th bgcolor=#B0C5E0>Indicateurs</th>"

                    Dim indicatorsWithPb As New List(Of IndicatorResult)
                    ' count numbers every Itk, not only the ones shown. A heading therefore keeps
                    ' the Itk's position in the list. With three Itks where only the second and
                    ' third have problems, the headings read Année 2 and Année 3.
                    Dim count As Integer = 1
                    For Each currentItk As Itk In CS.itkList
                        If currentItk.getHasPbAlsarenParameters() Then
                            res += "<th bgcolor=#C0fdC0 align=center>Année " & count & " : " & currentItk.itkName.getValue() & "</th>"
                            For Each currentIndicator As IndicatorResult In currentItk.itkResults.getIndicatorsDisplayed()
                                If currentIndicator.indicatorAlsarenParameterPb Then
                                    Dim alreadyPresent As Boolean = False
                                    ' Indicators are deduplicated by resultValue.name, keeping the
                                    ' first occurrence. Each problem indicator gets one row even
                                    ' when several Itks flag it, and rows follow the order in
                                    ' which names were first seen.
                                    For Each previousIndicator As IndicatorResult In indicatorsWithPb
                                        If ((previousIndicator.resultValue.name = currentIndicator.resultValue.name)) Then
                                            alreadyPresent = True
                                        End If
                                    Next
                                    If Not alreadyPresent Then
                                        indicatorsWithPb.Add(currentIndicator)
                                    End If
                                End If
                            Next
                        End If
                        count += 1
                    Next
                    ' Each row has one cell per problem Itk, in the same order as the headings, so
                    ' each cell sits under its year.
                    For Each currentIndicator As IndicatorResult In indicatorsWithPb
                        res += "<tr><td>" & currentIndicator.resultValue.name & "</td>"
                        For Each iItk As Itk In CS.itkList
                            If iItk.getHasPbAlsarenParameters() Then
                                res += "<td>"
                                ' firstRes puts <br> between parameters but not before the first.
                                ' Example: lists {P1} and {P2} from two matching results of the
                                ' same Itk give P1<br>P2 in one cell.
                                Dim firstRes As Boolean = True
                                For Each iIndicatorResult As IndicatorResult In iItk.itkResults.getIndicatorsDisplayed()
                                    ' Only results whose name matches the row and whose own flag
                                    ' is set contribute. A name flagged in one Itk but not in
                                    ' another leaves the other Itk's cell empty.
                                    If ((iIndicatorResult.resultValue.name = currentIndicator.resultValue.name) AndAlso (iIndicatorResult.indicatorAlsarenParameterPb)) AndAlso iIndicatorResult.indicatorAlsarenParameterPb Then
                                        For Each parameter As String In iIndicatorResult.indicatorAlsarenParameterPbList
                                            If firstRes Then
                                                firstRes = False
                                            Else
                                                res += "<br>"
                                            End If
                                            res += parameter
                                        Next
                                    End If
                                Next
                                res += "</td>"
                            End If
                        Next
                        res += "</tr>"
                    Next
                    res += "</table><br>"
                End If

                ' The second section uses the same year-heading rule as the first, but has a
                ' single row listing the user parameters each Itk mobilises.
                Dim userModificationMobilization As Boolean = False
                For Each currentItk As Itk In CS.itkList
                    If (currentItk.getHasMobilisingUserParameters()) Then
                        userModificationMobilization = True
                        pbDetected = True
                    End If
                Next
                If (userModificationMobilization) Then
                    ' The corner heading is empty because this table has one labelled row instead
                    ' of one row per indicator.
                    res += "<br><table align=center><th bgcolor=#B0C5E0>Informations sur les données de l'usager mobilisées dans le calcul des indicateurs, sur le système de culture : " & CS.getName() & "</th></table><br />"
                    res += "<table><tr><th></th>"

                    Dim count As Integer = 1
                    For Each currentItk As Itk In CS.itkList
                        If (currentItk.getHasMobilisingUserParameters()) Then
                            res += "<th bgcolor=#C0fdC0 align=center>Année " & count & " : " & currentItk.itkName.getValue() & "</th>"
                        End If
                        count += 1
                    Next

                    res += "<tr><td>Paramètres non certifiés</td>"
                    For Each currentItk As Itk In CS.itkList
                        If (currentItk.getHasMobilisingUserParameters()) Then
                            res += "<td>"

                            ' Parameters are gathered across all displayed indicators of the Itk,
                            ' without duplicates and in first-seen order. Example: indicators
                            ' listing {a, b} and {b, c} give a<br>b<br>c.
                            Dim listModifiedParameters As New List(Of String)
                            For Each iIndicatorResult As IndicatorResult In currentItk.itkResults.getIndicatorsDisplayed()
                                For Each iModifiedParameter As String In iIndicatorResult.mobilizingUserParametersList
                                    If Not (listModifiedParameters.Contains(iModifiedParameter)) Then
                                        listModifiedParameters.Add(iModifiedParameter)
                                    End If
                                Next
                            Next
                            Dim first As Boolean = True
                            For Each iModifiedParameter As String In listModifiedParameters
                                If Not (first) Then
                                    res += "<br>"
                                Else
                                    first = False
                                End If
                                res += iModifiedParameter
                            Next
                            res += "</td>"
                        End If
                    Next
                    res += "</table><br>"
                End If

                ' The third section mirrors the first. It uses the
                ' indicatorNotInitializeItksParameters flag and list instead of the Alsaren
                ' parameter ones.
                Dim manquements As Boolean = False
                For Each currentItk As Itk In CS.itkList
                    If (currentItk.getHasPbItkParameters()) Then
                        manquements = True
                        pbDetected = True
                    End If
                Next
                If (manquements) Then
                    res += "<br><table align=center><th bgcolor=#B0C5E0>Manquements éventuels dans la description de l'Itk, sur le système de culture : " & CS.getName() & "</th></table><br />"
                    res += "<table><tr><th bgcolor=#B0C5E0>Indicateurs</th>"

                    Dim indicatorsWithPb As New List(Of IndicatorResult)
                    ' Same numbering rule as the first section: every Itk advances count, shown or
                    ' not.
                    Dim count As Integer = 1
                    For Each currentItk As Itk In CS.itkList
                        If currentItk.getHasPbItkParameters() Then
                            res += "<th bgcolor=#C0fdC0 align=center>Année " & count & " : " & currentItk.itkName.getValue() & "</th>"
                            For Each currentIndicator As IndicatorResult In currentItk.itkResults.getIndicatorsDisplayed()
                                If currentIndicator.indicatorNotInitializeItksParameters Then
                                    Dim alreadyPresent As Boolean = False
                                    For Each previousIndicator As IndicatorResult In indicatorsWithPb
                                        If ((previousIndicator.resultValue.name = currentIndicator.resultValue.name)) Then
                                            alreadyPresent = True
                                        End If
                                    Next
                                    If Not alreadyPresent Then
                                        indicatorsWithPb.Add(currentIndicator)
                                    End If
                                End If
                            Next
                        End If
                        count += 1
                    Next
                    For Each currentIndicator As IndicatorResult In indicatorsWithPb
                        res += "<tr><td>" & currentIndicator.resultValue.name & "</td>"
                        For Each iItk As Itk In CS.itkList
                            If iItk.getHasPbItkParameters() Then
                                res += "<td>"
                                Dim firstRes As Boolean = True
                                For Each iIndicatorResult As IndicatorResult In iItk.itkResults.getIndicatorsDisplayed()
                                    If ((iIndicatorResult.resultValue.name = currentIndicator.resultValue.name) AndAlso (iIndicatorResult.indicatorNotInitializeItksParameters)) AndAlso iIndicatorResult.indicatorNotInitializeItksParameters Then
                                        For Each parameter As String In iIndicatorResult.indicatorNotInitializeItksParametersList
                                            If firstRes Then
                                                firstRes = False
                                            Else
                                                res += "<br>"
                                            End If
                                            res += parameter
                                        Next
                                    End If
                                Next
                                res += "</td>"
                            End If
                        Next
                        res += "</tr>"
                    Next
                    res += "</table><br>"
                End If
            Next
            ' Returns "" when no system shows any problem, and pbDetected then keeps whatever the
            ' caller passed.
            Return res
        End Function

        ''' <summary>
        ''' Starts with a fixed banner and title, then appends the sentence of each system whose
        ''' getTalbezoValidationUserModification is False, in list order. With no such system, the
        ''' result is only the banner. ExportationExcel places this text on the description sheet.
        ''' </summary>
        Public Function getTalbezoValidationSentence() As String

            ' vbCrLf breaks make the text multi-line, which is why the Excel export gives it a
            ' large merged cell.
            Dim res As String = "-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*" & vbCrLf
            res += "Liste des paramètres ajoutés/modifiés par l'usager présents dans les systèmes de cultures : " & vbCrLf
            res += "-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*" & vbCrLf & vbCrLf

            For Each CS As CultureSystem In culturesSystemsList
                If Not (CS.getTalbezoValidationUserModification) Then
                    res += CS.getTalbezoValidationSentence()
                End If
            Next

            Return res

        End Function


        ''' <summary>
        ''' Each system is refreshed with the current alsarenParameters before its indicators are
        ''' computed from this calculation. Always returns True; an exception from either call
        ''' reaches the caller.
        ''' </summary>
        Public Function CalculateIndicatorsResults() As Boolean
            Dim sucess As Boolean = True

            For Each CS As CultureSystem In culturesSystemsList
                CS.ActualizeItksWithUserparameters(alsarenParameters, True)
                CS.CalculateAlsarenIndicators(Me)
            Next
            Return sucess
        End Function

        ''' <summary>
        ''' Compares getName() exactly and does not stop at the first hit, so when several systems
        ''' share a name the last one is returned. With no match the result is Nothing, which
        ''' callers must test for.
        ''' </summary>
        Public Function getCulturalSystem(name As String) As CultureSystem
            Dim CS As New CultureSystem
            Dim found As Boolean = False
            For Each culturalSystem As CultureSystem In culturesSystemsList
                If culturalSystem.getName() = name Then
                    CS = culturalSystem
                    found = True
                End If

            Next

            If found = True Then
                Return CS
            End If
            Return Nothing

        End Function

        ''' <summary>
        ''' Writes the public fields (systems, parameters, name and TabLettre) as XML. On failure it
        ''' writes a console line, shows a message box and returns False.
        ''' </summary>
        Public Function serialiser(file As String) As Boolean
            ' The serializer is created outside the Try, so an error while building it reaches the
            ' caller instead of returning False.
            Dim mySerializer As New XmlSerializer(GetType(AlsarenCalcul))
            Try
                ' StreamWriter on a path creates the file or overwrites an existing one. Using
                ' closes the writer even when Serialize throws.
                Using writer As TextWriter = New StreamWriter(file)
                    mySerializer.Serialize(writer, Me)
                End Using
            Catch
                Console.WriteLine("impossible de sérialiser les informations du calcul, erreur d'ecriture")
                MsgBox("impossible de sérialiser les informations du calcul, erreur d'ecriture")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' After a message box, returns Nothing when the file is missing, unreadable or not an
        ''' AlsarenCalcul document. Callers must therefore test the result before use.
        ''' </summary>
        Public Shared Function deSerialiser(filename As String) As AlsarenCalcul
            Dim infos As AlsarenCalcul
            Try
                Dim monFluxLecture As FileStream
                Dim mySerializer As XmlSerializer
                Dim monType As Type = GetType(AlsarenCalcul)

                mySerializer = New XmlSerializer(monType)
                ' FileMode.Open requires an existing file; a missing one throws and lands in the
                ' Catch below.
                monFluxLecture = New FileStream(filename, FileMode.Open)
                Using monFluxLecture
                    infos = mySerializer.Deserialize(monFluxLecture)
                End Using

                ' The console line is reached only after a successful load.
                Console.WriteLine("Objet Informations du calcul chargé: " & filename)
            Catch e As Exception
                infos = Nothing
                MsgBox("Le fichier contenant les informations du calcul n'a pas pu etre chargé, une erreur est survenue:" & e.ToString)
            End Try
            Return infos
        End Function

        ''' <summary>
        ''' Renders each system's diagram side by side into one bitmap. A temporary
        ''' frm_culturalSystem is created and shown for each system. A first pass measures every
        ''' form, the bitmap is sized from those measures, and a second pass draws each form and
        ''' closes it.
        ''' </summary>
        Public Function getCulturalSystemsDrawing() As Bitmap

            Dim bitmapWidth As Integer = 0
            Dim bitmapHeigth As Integer = 0
            Dim listFormCs As New List(Of frm_culturalSystem)
            For Each CS As CultureSystem In culturesSystemsList
                ' getAllCategories is read from the default frm_culturalSystem instance and given
                ' to each temporary form.
                Dim form As New frm_culturalSystem(CS, My.Forms.frm_culturalSystem.getAllCategories())
                form.Show()
                listFormCs.Add(form)
                ' cpt1 and cpt2 start at -1, so the first visible control always sets them. A
                ' system with no visible control adds -1 to the total width.
                Dim cpt1 As Integer = -1
                Dim cpt2 As Integer = -1
                For Each ctrl As Control In form.Controls
                    ' Scroll positions are reset to 0 so that control Locations are read as
                    ' unscrolled form coordinates.
                    form.HorizontalScroll.Value = 0
                    form.VerticalScroll.Value = 0
                    If Not (ctrl.Visible = False) Then
                        ' Width is measured past the workspace panel of FrmMain: control X minus
                        ' the panel width plus the control width. Example: a panel of 200, a
                        ' control at X 250 with width 100 gives 150. Hidden controls are ignored.
                        If ctrl.Location.X - FrmMain.PanelMainWorkSpace.Size.Width + ctrl.Size.Width > cpt1 Then cpt1 = ctrl.Location.X - FrmMain.PanelMainWorkSpace.Size.Width + ctrl.Size.Width

                        If ctrl.Location.Y + ctrl.Size.Height > cpt2 Then cpt2 = ctrl.Location.Y + ctrl.Size.Height
                    End If
                Next
                ' Systems sit side by side, so the height takes the maximum and the widths add up.
                ' Example: systems measuring 300×400 and 250×500 give a 550×500 bitmap.
                If bitmapHeigth < cpt2 Then bitmapHeigth = cpt2
                bitmapWidth = bitmapWidth + cpt1
            Next

            Dim bm As Bitmap
            ' Bitmap throws for a zero or negative size, which an empty system list produces, and
            ' for a size too large to allocate. The forms already shown are closed before the
            ' exception is rethrown to the caller.
            Try
                bm = New Bitmap(bitmapWidth, bitmapHeigth)
            Catch
                For Each shownForm As frm_culturalSystem In listFormCs
                    shownForm.Close()
                Next
                Throw
            End Try
            ' w is the left edge of the current system in the bitmap, starting at 0 and growing by
            ' each system's width.
            Dim w As Integer = 0
            For Each form As frm_culturalSystem In listFormCs
                ' Width is measured again with the same formula so that w advances by the same
                ' amount as in the sizing pass, keeping systems from overlapping.
                Dim cpt1 As Integer = -1
                For Each ctrl As Control In form.Controls
                    form.HorizontalScroll.Value = 0
                    form.VerticalScroll.Value = 0
                    If Not (ctrl.Visible = False) Then

                        If ctrl.Location.X - FrmMain.PanelMainWorkSpace.Size.Width + ctrl.Size.Width > cpt1 Then cpt1 = ctrl.Location.X - FrmMain.PanelMainWorkSpace.Size.Width + ctrl.Size.Width
                    End If
                Next
                For Each ctrl As Control In form.Controls
                    form.HorizontalScroll.Value = 0
                    form.VerticalScroll.Value = 0
                    If Not (ctrl.Visible = False) Then
                        Try
                            ' Each control is drawn at its measured position shifted right by w,
                            ' the summed width of the systems drawn before it.
                            ctrl.DrawToBitmap(bm, New Rectangle(w + ctrl.Location.X - FrmMain.PanelMainWorkSpace.Size.Width, ctrl.Location.Y, ctrl.Size.Width, ctrl.Size.Height))
                        Catch ex As Exception
                        End Try
                    End If
                Next
                w = cpt1 + w

                ' Each form is closed as soon as it is drawn, so none stays open once the method
                ' returns normally.
                form.Close()
            Next

            Return bm

        End Function

        ''' <summary>
        ''' Gives alternating row shading for the Excel exports: an even row index gives Beige and
        ''' an odd one LightGray. The colour is returned as the OLE colour integer that
        ''' Interior.Color accepts. Example: row index 0 is Beige and 1 is LightGray.
        ''' </summary>
        Public Function getColor(counterIndicator As Integer) As Integer
            If (counterIndicator Mod 2 = 0) Then
                Return ColorTranslator.ToOle(Color.Beige)
            Else
                Return ColorTranslator.ToOle(Color.LightGray)
            End If
        End Function

        ''' <summary>
        ''' Writes one detail sheet per crop system. Label columns B to E hold indicator, breakdown,
        ''' formula and unit, and there is one value column per Itk from F onward. Developed
        ''' indicators expand into one row per breakdown entry plus a total row; all others take a
        ''' single row.
        ''' </summary>
        Public Function ExportationExcelIndicatorsCalculation(ByRef oBook As Microsoft.Office.Interop.Excel.Workbook) As Boolean
            Dim success As Boolean = True
            Dim horizontalPosition As Integer = 1
            Dim verticalPosition As Integer = 1
            ' lineSkip counts breakdown entries to cycle through the three parts of each one. It
            ' is never reset between indicators, Itks or systems.
            Dim lineSkip As Integer = 3

            ' The nine named styles are added before the Try, so an error while creating them
            ' reaches the caller instead of the message box below.
            Dim styleHead1 As Microsoft.Office.Interop.Excel.Style
            ' Style1 marks the top label row and Style2 the Itk name headings. The remaining
            ' styles shade indicator names, units, values, breakdown labels, definitions, totals
            ' and empty label cells, as assigned in the loop below.
            styleHead1 = oBook.Styles.Add("Style1", Missing.Value)
            styleHead1.Interior.Color = Color.Yellow
            styleHead1.Font.Bold = 2
            styleHead1.Borders.LineStyle = 1
            styleHead1.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead1.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead1.VerticalAlignment = 2
            styleHead1.HorizontalAlignment = 3
            styleHead1.WrapText = True

            Dim styleHead2 As Microsoft.Office.Interop.Excel.Style
            styleHead2 = oBook.Styles.Add("Style2", Missing.Value)
            styleHead2.Interior.Color = RGB(202, 218, 250)
            styleHead2.Font.Bold = 2
            styleHead2.Borders.LineStyle = 1
            styleHead2.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead2.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead2.VerticalAlignment = 2
            styleHead2.HorizontalAlignment = 3
            styleHead2.WrapText = True

            Dim styleHead3 As Microsoft.Office.Interop.Excel.Style
            styleHead3 = oBook.Styles.Add("Style3", Missing.Value)
            styleHead3.Interior.Color = Color.LightBlue
            styleHead3.Font.Bold = 2
            styleHead3.Borders.LineStyle = 1
            styleHead3.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead3.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead3.VerticalAlignment = 2
            styleHead3.HorizontalAlignment = 3
            styleHead3.WrapText = True

            Dim styleHead4 As Microsoft.Office.Interop.Excel.Style
            styleHead4 = oBook.Styles.Add("Style4", Missing.Value)
            styleHead4.Interior.Color = Color.LightCyan
            styleHead4.Font.Bold = 2
            styleHead4.Borders.LineStyle = 1
            styleHead4.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead4.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead4.VerticalAlignment = 2
            styleHead4.HorizontalAlignment = 3
            styleHead4.WrapText = True

            Dim styleHead5 As Microsoft.Office.Interop.Excel.Style
            styleHead5 = oBook.Styles.Add("Style5", Missing.Value)
            styleHead5.Interior.Color = Color.LightGray
            styleHead5.Font.Bold = 2
            styleHead5.Borders.LineStyle = 1
            styleHead5.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead5.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead5.VerticalAlignment = 2
            styleHead5.HorizontalAlignment = 3
            styleHead5.WrapText = True

            Dim styleHead6 As Microsoft.Office.Interop.Excel.Style
            styleHead6 = oBook.Styles.Add("Style6", Missing.Value)
            styleHead6.Interior.Color = Color.LightSteelBlue
            styleHead6.Font.Bold = 2
            styleHead6.Borders.LineStyle = 1
            styleHead6.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead6.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead6.VerticalAlignment = 2
            ' Style6 and Style8 use general horizontal alignment, unlike the other styles; they
            ' hold breakdown names and definitions.
            styleHead6.HorizontalAlignment = Excel.XlHAlign.xlHAlignGeneral
            styleHead6.WrapText = True

            Dim styleHead7 As Microsoft.Office.Interop.Excel.Style
            styleHead7 = oBook.Styles.Add("Style7", Missing.Value)
            styleHead7.Interior.Color = Color.LightPink
            styleHead7.Font.Bold = 2
            styleHead7.Borders.LineStyle = 1
            styleHead7.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead7.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead7.VerticalAlignment = 2
            styleHead7.HorizontalAlignment = 3
            styleHead7.WrapText = True

            Dim styleHead8 As Microsoft.Office.Interop.Excel.Style
            styleHead8 = oBook.Styles.Add("Style8", Missing.Value)
            styleHead8.Interior.Color = RGB(159, 207, 247)
            styleHead8.Font.Bold = 2
            styleHead8.Borders.LineStyle = 1
            styleHead8.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead8.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead8.VerticalAlignment = 2
            styleHead8.HorizontalAlignment = Excel.XlHAlign.xlHAlignGeneral
            styleHead8.WrapText = True

            Dim styleHead9 As Microsoft.Office.Interop.Excel.Style
            styleHead9 = oBook.Styles.Add("Style9", Missing.Value)
            styleHead9.Interior.Color = RGB(240, 240, 240)
            styleHead9.Font.Bold = 2
            styleHead9.Borders.LineStyle = 1
            styleHead9.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = 0
            styleHead9.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = 0
            styleHead9.VerticalAlignment = 2
            styleHead9.HorizontalAlignment = 3
            styleHead9.WrapText = True

            Try
                For Each CS As CultureSystem In culturesSystemsList
                    Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
                    ' Worksheets.Add on the Application adds the sheet to the active workbook,
                    ' before the active sheet, and makes the new sheet active. Successive systems
                    ' therefore appear in reverse list order.
                    oSheet = oBook.Application.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                    ' Every column defaults to width 15. Column A is narrowed to 5, and B to D are
                    ' widened to 45 for the label and definition text.
                    oSheet.Columns.ColumnWidth = 15
                    oSheet.Columns(1).ColumnWidth = 5
                    oSheet.Columns(2).ColumnWidth = 45
                    oSheet.Columns(3).ColumnWidth = 45
                    oSheet.Columns(4).ColumnWidth = 45
                    oSheet.Rows.RowHeight = 15
                    oSheet.Rows(1).RowHeight = 25

                    ' Positions restart for each system. horizontalPosition 1 means TabLettre(1),
                    ' column B, and Itk value columns are horizontalPosition + 4, starting at
                    ' column F.
                    horizontalPosition = 1
                    verticalPosition = 1

                    ' Excel rejects a sheet name that is longer than 31 characters, contains
                    ' characters such as / or ?, or is already used. Any of these ends the export
                    ' through the Catch.
                    oSheet.Name = CS.name
                    ' Row 1 headings: TabLettre(1) to TabLettre(4) are columns B to E.
                    oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Value = "Indicateur"
                    oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Style = styleHead1

                    oSheet.Range(TabLettre(horizontalPosition + 1) & verticalPosition).Value = "Déclinaison"
                    oSheet.Range(TabLettre(horizontalPosition + 1) & verticalPosition).Style = styleHead1

                    oSheet.Range(TabLettre(horizontalPosition + 2) & verticalPosition).Value = "Formule"
                    oSheet.Range(TabLettre(horizontalPosition + 2) & verticalPosition).Style = styleHead1

                    oSheet.Range(TabLettre(horizontalPosition + 3) & verticalPosition).Value = "Unité"
                    oSheet.Range(TabLettre(horizontalPosition + 3) & verticalPosition).Style = styleHead1

                    For Each currentItk As Itk In CS.itkList
                        ' The Itk name heads row 1 of its own column. horizontalPosition grows by
                        ' one per Itk at the end of this loop.
                        oSheet.Range(TabLettre(horizontalPosition + 4) & 1).Value = currentItk.itkName.getValue()
                        oSheet.Range(TabLettre(horizontalPosition + 4) & 1).Style = styleHead2
                        currentItk.itkResults.isIndicatorDevelop()

                        ' Every Itk restarts at row 5, leaving rows 2 to 4 empty. The same
                        ' indicator then lands on the same row in each Itk column, provided all
                        ' Itks yield the same indicators and entries in the same order.
                        verticalPosition = 5
                        For Each currentIndicator As IndicatorResult In currentItk.itkResults.getIndicatorsCalculationIndicators()
                            ' An indicator named "up" writes nothing and only leaves an empty row,
                            ' serving as a spacer between groups.
                            If (currentIndicator.resultValue.name = "up") Then
                                verticalPosition = verticalPosition + 1
                            Else
                                If currentIndicator.indicatorDevelop Then
                                    ' Only the first Itk writes the shared label columns; later
                                    ' Itks fill just their own value column on the same rows.
                                    If horizontalPosition = 1 Then
                                        oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Value = currentIndicator.resultValue.name
                                        oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Style = styleHead3
                                    End If
                                    ' Entries are read as consecutive triples. With lineSkip
                                    ' starting at 3, the first entry makes it 4 (mod 3 = 1):
                                    ' breakdown name in C and its definition in D. The second
                                    ' makes it 5 (mod 3 = 2): value in the Itk column. The third
                                    ' makes it 6 (mod 3 = 0): unit in E, then the next row.
                                    ' Alignment holds only while every list length is a multiple
                                    ' of three.
                                    For Each itemEntries As String In currentIndicator.GetEntriesTab()
                                        lineSkip = lineSkip + 1
                                        If (lineSkip Mod 3 = 1) Then
                                            If horizontalPosition = 1 Then
                                                oSheet.Range(TabLettre(2) & verticalPosition).Value = itemEntries
                                                oSheet.Range(TabLettre(2) & verticalPosition).Style = styleHead6
                                                oSheet.Range(TabLettre(3) & verticalPosition).Value = currentItk.itkResults.getDefinition(itemEntries)
                                                oSheet.Range(TabLettre(3) & verticalPosition).Style = styleHead8
                                            End If
                                        Else
                                            If (lineSkip Mod 3 = 2) Then
                                                oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Value = itemEntries
                                                oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Style = styleHead5
                                            Else
                                                If horizontalPosition = 1 Then
                                                    oSheet.Range(TabLettre(4) & verticalPosition).Value = itemEntries
                                                    oSheet.Range(TabLettre(4) & verticalPosition).Style = styleHead4
                                                End If
                                                verticalPosition = verticalPosition + 1
                                            End If
                                        End If


                                    Next

                                    ' The total row is labelled "Total" for these three indicator
                                    ' names and "Total hors lutte biologique" for every other
                                    ' developed indicator. Its value is resultValue.value
                                    ' converted with CDbl.
                                    If (currentIndicator.resultValue.name = "Coût énergétique" Or currentIndicator.resultValue.name = "Charges opérationnelles" Or currentIndicator.resultValue.name = "IFT total") Then
                                        oSheet.Range(TabLettre(2) & verticalPosition).Value = "Total"
                                    Else
                                        oSheet.Range(TabLettre(2) & verticalPosition).Value = "Total hors lutte biologique"
                                    End If
                                    oSheet.Range(TabLettre(4) & verticalPosition).Value = currentIndicator.resultValue.unit
                                    oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Value = CDbl(currentIndicator.resultValue.value)
                                    oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Style = styleHead7
                                    oSheet.Range(TabLettre(2) & verticalPosition).Style = styleHead7
                                    oSheet.Range(TabLettre(3) & verticalPosition).Style = styleHead7
                                    oSheet.Range(TabLettre(4) & verticalPosition).Style = styleHead7
                                    verticalPosition = verticalPosition + 1
                                Else
                                    ' A non-developed indicator takes one row: name in B, an empty
                                    ' styled C, definition in D and unit in E. The value from
                                    ' getResultValue goes in the Itk column.
                                    If horizontalPosition = 1 Then
                                        oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Value = currentIndicator.resultValue.name
                                        oSheet.Range(TabLettre(horizontalPosition) & verticalPosition).Style = styleHead3
                                        oSheet.Range(TabLettre(2) & verticalPosition).Style = styleHead9
                                        oSheet.Range(TabLettre(3) & verticalPosition).Value = currentItk.itkResults.getDefinition(currentIndicator.resultValue.name)
                                        oSheet.Range(TabLettre(3) & verticalPosition).Style = styleHead8
                                        oSheet.Range(TabLettre(4) & verticalPosition).Value = currentIndicator.resultValue.unit
                                        oSheet.Range(TabLettre(4) & verticalPosition).Style = styleHead4
                                    End If
                                    oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Value = currentIndicator.getResultValue()
                                    oSheet.Range(TabLettre(horizontalPosition + 4) & verticalPosition).Style = styleHead5
                                    verticalPosition = verticalPosition + 1
                                End If
                            End If
                        Next
                        horizontalPosition = horizontalPosition + 1
                    Next
                Next
            Catch e As Exception
                success = False
                MsgBox(e.ToString())
            End Try

            Return success
        End Function

        ''' <summary>
        ''' Fills a workbook that already holds a description sheet, then adds one summary sheet per
        ''' system and a comparison sheet. A summary sheet has indicator names in A, unit in B,
        ''' description in C, the system average in D, and one column per Itk from E. The comparison
        ''' sheet sets each non-reference system beside the reference and shows its percentage
        ''' difference.
        ''' </summary>
        Public Function ExportationExcel(ByRef oBooks As Microsoft.Office.Interop.Excel.Workbooks) As Boolean
            Dim success As Boolean = True
            Dim horizontalPosition As Integer
            Dim verticalPosition As Integer
            Dim lineSkip As Integer

            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            Dim rangeWithValue As Microsoft.Office.Interop.Excel.Range

            Dim oSheet4 As Microsoft.Office.Interop.Excel.Worksheet
            Dim iIndicatorResult As IndicatorsResult
            Try
                ' Every existing sheet whose name contains "Description des systèmes" receives the
                ' validation text and the picture.
                For Each oSheet In oBooks.Application.Worksheets
                    If oSheet.Name.Contains("Description des systèmes") Then
                        ' A1:F50 is merged into one cell so the multi-line validation text has
                        ' room.
                        rangeWithValue = oSheet.Range("A" & 1, "F" & 50)
                        rangeWithValue.Merge()
                        Dim description As String = getTalbezoValidationSentence()
                        ' The leading apostrophe makes Excel store the content as text. The text
                        ' begins with "-", which Excel would otherwise try to read as a formula.
                        oSheet.Range("A1").Value = "'" & description
                        oSheet.Range("G2").Select()
                        oSheet.Select()

                        ' The picture is read from a fixed file under repertoireEXE. If the file
                        ' is absent, Insert throws and the export returns False.
                        oSheet.Application.ActiveSheet.Pictures.Insert(repertoireEXE & "\Résultats indicateurs (excel)\Description des systèmes.bmp").Select()
                    End If
                Next

                ' A fresh IndicatorsResult supplies the row list and the getBold test for every
                ' sheet, so row labels do not depend on any one system's results.
                iIndicatorResult = New IndicatorsResult()
                verticalPosition = 0
                horizontalPosition = 0
                ' lineSkip 3 fixes the layout of every sheet: headings on row 3, the
                ' user-parameter row on 4, and indicator rows from 5, since a row is
                ' verticalPosition + lineSkip + 2.
                lineSkip = 3
                For Each CS As CultureSystem In culturesSystemsList
                    oSheet4 = oBooks.Application.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                    ' All columns are centred; column A is set back to left alignment cell by cell
                    ' below.
                    oSheet4.Columns.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                    oSheet4.Name = CS.getName()

                    ' B1:F1 is merged to hold the system name as a title.
                    rangeWithValue = oSheet4.Range("B1", "F1")
                    rangeWithValue.Merge()
                    oSheet4.Range("B1").Value = CS.getName()
                    oSheet4.Range("B1").Font.Bold = True

                    ' Setting ColumnWidth through one cell applies to its whole column.
                    oSheet4.Range("A" & lineSkip).ColumnWidth = 42
                    oSheet4.Range("A" & lineSkip).Font.Bold = True
                    oSheet4.Range("A" & lineSkip).Value = "Indicateurs"

                    oSheet4.Range("B" & lineSkip).ColumnWidth = 9
                    oSheet4.Range("B" & lineSkip).Value = "Unité"
                    oSheet4.Range("B" & lineSkip).Font.Bold = True

                    oSheet4.Range("C" & lineSkip).ColumnWidth = 12
                    oSheet4.Range("C" & lineSkip).Value = "Description"
                    oSheet4.Range("C" & lineSkip).Font.Bold = True

                    oSheet4.Range("D" & lineSkip).ColumnWidth = 34
                    oSheet4.Range("D" & lineSkip).Value = "moyenne sur le système de culture"
                    oSheet4.Range("D" & lineSkip).Font.Bold = True
                    oSheet4.Range("D" & lineSkip).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                    Dim counter As Integer = 0

                    ' Itk names head columns E onward: counter 0 gives TabLettre(4), which is "E".
                    For Each currentItk As Itk In CS.itkList
                        oSheet4.Range(TabLettre(4 + counter) & lineSkip).ColumnWidth = 25

                        oSheet4.Range(TabLettre(4 + counter) & lineSkip).Value = currentItk.itkName.getValue()
                        oSheet4.Range(TabLettre(4 + counter) & lineSkip).Font.Bold = True

                        counter = counter + 1
                    Next

                    verticalPosition = 0
                    ' Row 4 label; its cells under each Itk are filled below with Oui or Non.
                    oSheet4.Range("A" & lineSkip + 1).Value = "Mobilisation paramétrage usager"
                    ' Row labels come from the fresh template, while the average and Itk columns
                    ' below walk their own displayed lists. Values sit on the right rows only when
                    ' those lists match the template in order and length.
                    For Each resultIndicator As IndicatorResult In iIndicatorResult.getIndicatorsDisplayed()

                        ' Bold rows show the name as is, and other rows are indented with four
                        ' spaces, giving a two-level list.
                        If iIndicatorResult.getBold(resultIndicator.resultValue.name) Then
                            oSheet4.Range("A" & verticalPosition + lineSkip + 2).Font.Bold = True
                            oSheet4.Range("A" & verticalPosition + lineSkip + 2).Value = resultIndicator.resultValue.name
                        Else
                            oSheet4.Range("A" & verticalPosition + lineSkip + 2).Font.Bold = False
                            oSheet4.Range("A" & verticalPosition + lineSkip + 2).Value = "    " & resultIndicator.resultValue.name
                        End If
                        oSheet4.Range("A" & verticalPosition + lineSkip + 2).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft

                        ' getColor takes the row index, so every cell of one row gets the same
                        ' shade.
                        oSheet4.Range("A" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                        If (resultIndicator.resultValue.unit.Length = 0) Then
                            oSheet4.Range("B" & verticalPosition + lineSkip + 2).Value = " "
                        Else
                            oSheet4.Range("B" & verticalPosition + lineSkip + 2).Value = resultIndicator.resultValue.unit
                        End If
                        oSheet4.Range("B" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                        oSheet4.Range("C" & verticalPosition + lineSkip + 2).Value = resultIndicator.frenchDescription
                        oSheet4.Range("C" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                        verticalPosition = verticalPosition + 1

                    Next

                    ' Averages fill column D from row 5, one per displayed indicator of the
                    ' system's averageIndicatorsResult.
                    verticalPosition = 0
                    For Each indicatorAveraged As IndicatorResult In CS.averageIndicatorsResult.getIndicatorsDisplayed()
                        ' IFT, passage time and passage count are rounded to one decimal, and
                        ' every other indicator to a whole number. Math.Round rounds halves to
                        ' even by default, so 12.5 becomes 12 and 13.5 becomes 14.
                        If (indicatorAveraged.resultValue.name.Contains("IFT") Or indicatorAveraged.resultValue.name.Contains("Temps de passage") Or indicatorAveraged.resultValue.name.Contains("Nombre de passages")) Then
                            oSheet4.Range("D" & verticalPosition + lineSkip + 2).Value = System.Math.Round(indicatorAveraged.getResultValue, 1)
                        Else
                            oSheet4.Range("D" & verticalPosition + lineSkip + 2).Value = System.Math.Round(indicatorAveraged.getResultValue, 0)
                        End If
                        ' Underlining marks values computed with user-entered parameters, as the
                        ' note written under the table explains.
                        If (indicatorAveraged.mobilizingUserParameters) Then
                            oSheet4.Range("D" & verticalPosition + lineSkip + 2).Font.Underline = True
                        End If
                        If iIndicatorResult.getBold(indicatorAveraged.resultValue.name) Then
                            oSheet4.Range("D" & verticalPosition + lineSkip + 2).Font.Bold = True
                        End If
                        oSheet4.Range("D" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                        verticalPosition = verticalPosition + 1
                    Next

                    horizontalPosition = 0
                    For Each IT As Itk In CS.itkList
                        Dim positionWithLetter As String = TabLettre(horizontalPosition + 4)
                        ' Row 4 of each Itk column says whether user parameters were modified;
                        ' only the "Non" cells are set in bold.
                        If (IT.userParametersModified) Then
                            oSheet4.Range(positionWithLetter & lineSkip + 1).Value = "Oui"
                        Else
                            oSheet4.Range(positionWithLetter & lineSkip + 1).Value = "Non"
                            oSheet4.Range(positionWithLetter & lineSkip + 1).Font.Bold = True
                        End If


                        ' verticalPosition restarts for each Itk, so every Itk column begins on
                        ' row 5.
                        verticalPosition = 0
                        For Each indicatorAveraged As IndicatorResult In IT.itkResults.getIndicatorsDisplayed()
                            ' Seed treatment is shown as "Non" when its value is 0 and "Oui"
                            ' otherwise, instead of as a number.
                            If indicatorAveraged.resultValue.name = "Traitement des semences" Then
                                ' Values are looked up again by name through getIndicator, while
                                ' the underline test below uses the loop item itself.
                                If IT.itkResults.getIndicator(indicatorAveraged.resultValue.name).getResultValue() = 0 Then
                                    oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Value = "Non"
                                Else
                                    oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Value = "Oui"
                                End If
                            Else
                                If (indicatorAveraged.resultValue.name.Contains("IFT") Or indicatorAveraged.resultValue.name.Contains("Temps de passage") Or indicatorAveraged.resultValue.name.Contains("Nombre de passages")) Then
                                    oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(IT.itkResults.getIndicator(indicatorAveraged.resultValue.name).getResultValue, 1)
                                Else
                                    oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(IT.itkResults.getIndicator(indicatorAveraged.resultValue.name).getResultValue, 0)
                                End If
                            End If
                            If indicatorAveraged.mobilizingUserParameters Then
                                oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Font.Underline = True
                            End If
                            If iIndicatorResult.getBold(indicatorAveraged.resultValue.name) Then
                                oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Font.Bold = True
                            End If
                            oSheet4.Range(positionWithLetter & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)
                            verticalPosition = verticalPosition + 1

                        Next
                        horizontalPosition = horizontalPosition + 1
                    Next

                    ' The note sits two rows below the last indicator row. At this point
                    ' verticalPosition is the row count of the last Itk, or of the average column
                    ' when the system has no Itk.
                    oSheet4.Range("A" & verticalPosition + lineSkip + 4).Value = "Pour les indicateurs surlignés, des paramètres rentrés par l'utilisateur ont été utilisés. Le résultat obtenu n'est pas garanti"
                    oSheet4.Range("A" & verticalPosition + lineSkip + 4).Font.Bold = True
                    oSheet4.Range("A" & verticalPosition + lineSkip + 4).Font.Italic = True

                Next


                Dim oSheet2 As Microsoft.Office.Interop.Excel.Worksheet
                Dim iIndicatorsResult As IndicatorsResult
                ' The comparison sheet is added after all system sheets, so under the
                ' add-before-active behaviour it ends up in front of them.
                oSheet2 = oBooks.Application.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                oSheet2.Columns.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                oSheet2.Name = "Comparaison des SDCs"

                oSheet2.Range("A" & lineSkip).ColumnWidth = 42
                oSheet2.Range("A" & lineSkip).Value = "Indicateurs"
                oSheet2.Range("A" & lineSkip).Font.Bold = True

                oSheet2.Range("B" & lineSkip).ColumnWidth = 9
                oSheet2.Range("B" & lineSkip).Value = "Unité"
                oSheet2.Range("B" & lineSkip).Font.Bold = True

                oSheet2.Range("C" & lineSkip).ColumnWidth = 12
                oSheet2.Range("C" & lineSkip).Value = "Description"
                oSheet2.Range("C" & lineSkip).Font.Bold = True

                horizontalPosition = 0
                ' Reference systems come first, starting at column D. Each non-reference system
                ' then takes two columns: its value and its percentage of the reference.
                For Each CS As CultureSystem In culturesSystemsList
                    If CS.isCultureSystemRef Then
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).ColumnWidth = 25
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).Font.Bold = True
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).Value = CS.getName() & " (réf.)"
                        ' "Oui" when getTalbezoValidationUserModification is False.
                        ' getTalbezoValidationSentence lists user-entered parameters for exactly
                        ' those systems.
                        If Not (CS.getTalbezoValidationUserModification()) Then
                            oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip + 1).Value = "Oui"
                        Else
                            oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip + 1).Value = "Non"
                        End If
                        horizontalPosition = horizontalPosition + 1
                    End If
                Next
                For Each CS As CultureSystem In culturesSystemsList
                    If Not (CS.isCultureSystemRef) Then
                        ' Headings for non-reference systems start right after the reference
                        ' columns, whereas the values below always start at column E. The two line
                        ' up when exactly one system is the reference.
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).Value = CS.getName()
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).ColumnWidth = 25
                        oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip).Font.Bold = True

                        oSheet2.Range(TabLettre(horizontalPosition + 3 + 1) & lineSkip).ColumnWidth = 25
                        oSheet2.Range(TabLettre(horizontalPosition + 3 + 1) & lineSkip).Value = CS.getName() & " (% à la réf.)"
                        oSheet2.Range(TabLettre(horizontalPosition + 3 + 1) & lineSkip).Font.Italic = True
                        ' Both columns of the pair show the same Oui or Non for the system.
                        If Not (CS.getTalbezoValidationUserModification()) Then
                            oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip + 1).Value = "Oui"
                            oSheet2.Range(TabLettre(horizontalPosition + 3 + 1) & lineSkip + 1).Value = "Oui"
                        Else
                            oSheet2.Range(TabLettre(horizontalPosition + 3) & lineSkip + 1).Value = "Non"
                            oSheet2.Range(TabLettre(horizontalPosition + 3 + 1) & lineSkip + 1).Value = "Non"
                        End If

                        ' Each non-reference system uses two columns, hence the step of 2.
                        horizontalPosition = horizontalPosition + 2
                    End If
                Next


                ' Row 4 holds the Oui and Non answers written by the heading loops above.
                oSheet2.Range("A" & lineSkip + 1).Value = "Mobilisation paramétrage usager"

                verticalPosition = 0
                iIndicatorsResult = New IndicatorsResult()
                ' Rows follow the same template as the system sheets. The reference value goes in
                ' D, and each other system's value and percentage go in its pair of columns.
                For Each IndicatorResultRef As IndicatorResult In iIndicatorResult.getIndicatorsDisplayed()
                    ' Column A's bold test uses a second fresh IndicatorsResult, while the value
                    ' columns use iIndicatorResult.
                    If iIndicatorsResult.getBold(IndicatorResultRef.resultValue.name) Then
                        oSheet2.Range("A" & verticalPosition + lineSkip + 2).Font.Bold = True
                        oSheet2.Range("A" & verticalPosition + lineSkip + 2).Value = IndicatorResultRef.resultValue.name
                    Else
                        oSheet2.Range("A" & verticalPosition + lineSkip + 2).Value = "   " & IndicatorResultRef.resultValue.name
                    End If
                    oSheet2.Range("A" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)
                    oSheet2.Range("A" & verticalPosition + lineSkip + 2).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft

                    If IndicatorResultRef.resultValue.unit.Length = 0 Then
                        oSheet2.Range("B" & verticalPosition + lineSkip + 2).Value = " "
                    Else
                        oSheet2.Range("B" & verticalPosition + lineSkip + 2).Value = IndicatorResultRef.resultValue.unit
                    End If
                    oSheet2.Range("B" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                    oSheet2.Range("C" & verticalPosition + lineSkip + 2).Value = IndicatorResultRef.frenchDescription
                    oSheet2.Range("C" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)


                    ' referenceValue stays -1 when no system is the reference. When several are,
                    ' each one overwrites column D and the last one's value is kept for the
                    ' percentages.
                    Dim referenceValue As Double = -1
                    For Each CS As CultureSystem In culturesSystemsList
                        If CS.isCultureSystemRef Then
                            ' The reference value is the reference system's average for this row's
                            ' indicator, looked up by name.
                            referenceValue = CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue()
                            If IndicatorResultRef.resultValue.name.Contains("IFT") Or IndicatorResultRef.resultValue.name.Contains("Temps de passage") Or IndicatorResultRef.resultValue.name.Contains("Nombre de passages") Then
                                oSheet2.Range("D" & verticalPosition + lineSkip + 2).Value = System.Math.Round(referenceValue, 1)
                            Else
                                oSheet2.Range("D" & verticalPosition + lineSkip + 2).Value = System.Math.Round(referenceValue, 0)
                            End If

                            If CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).mobilizingUserParameters Then
                                oSheet2.Range("D" & verticalPosition + lineSkip + 2).Font.Underline = True
                            End If
                            If iIndicatorResult.getBold(IndicatorResultRef.resultValue.name) Then
                                oSheet2.Range("D" & verticalPosition + lineSkip + 2).Font.Bold = True
                            End If
                            oSheet2.Range("D" & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)

                        End If
                    Next


                    Dim horizontalPositionLetter As String
                    Dim horizontalPositionLetterPercent As String
                    Dim valre As Double
                    ' horizontalPosition restarts on every row. A value goes in
                    ' TabLettre(horizontalPosition + 4) and its percentage one column to the
                    ' right.
                    horizontalPosition = 0
                    For Each CS As CultureSystem In culturesSystemsList
                        If Not (CS.isCultureSystemRef) Then
                            horizontalPositionLetter = TabLettre(horizontalPosition + 4)
                            horizontalPositionLetterPercent = TabLettre(horizontalPosition + 5)
                            ' valre is reset for each system, so a previous system's ratio never
                            ' carries over.
                            valre = -1
                            ' valre is this system's value as a percentage of the reference.
                            ' Example: reference 2.0 and system 1.5 give 75, shown as "- 25 %". A
                            ' system value of 2.6 gives 130, shown as "+ 30 %". When the reference
                            ' is 0, valre stays at -1 instead of dividing, and the percentage shows "-".
                            If Not (referenceValue = 0) Then
                                valre = (CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue() / referenceValue) * 100
                            End If


                            ' Percentages are rounded to one decimal for IFT and passage time, and
                            ' to whole numbers for passage counts and all others. Example: a
                            ' reference of 3.0 and a system value of 3.1 give valre 103.33, shown
                            ' as "+ 3.3 %" for an IFT and "+ 3 %" otherwise. A valre of exactly
                            ' 100 shows "+ 0 %". The number is joined to the text with the current
                            ' culture's decimal separator.
                            If (IndicatorResultRef.resultValue.name.Contains("IFT") Or IndicatorResultRef.resultValue.name.Contains("Temps de passage") Or IndicatorResultRef.resultValue.name.Contains("Nombre de passages")) Then
                                If (IndicatorResultRef.resultValue.name.Contains("Nombre de passages")) Then
                                    If (valre < 100) Then
                                        oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                        oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "- " & Math.Round(100 - valre, 0) & " %"
                                    Else
                                        oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                        oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "+ " & Math.Round(valre - 100, 0) & " %"
                                    End If
                                Else
                                    If (valre < 100) Then
                                        oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                        oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "- " & Math.Round(100 - valre, 1) & " %"
                                    Else
                                        oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                        oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "+ " & Math.Round(valre - 100, 1) & " %"
                                    End If
                                End If
                            Else
                                If (valre < 100) Then
                                    oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                    oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "- " & Math.Round(100 - valre, 0) & " %"
                                Else
                                    oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Value = System.Math.Round(CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).getResultValue(), 1)
                                    oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "+ " & Math.Round(valre - 100, 0) & " %"
                                End If
                            End If


                            If referenceValue = 0 Then
                                oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Value = "-"
                            End If

                            ' Underline and bold follow the same rules as on the system sheets,
                            ' and they apply only to the value cell, not to the percentage.
                            If CS.averageIndicatorsResult.getIndicator(IndicatorResultRef.resultValue.name).mobilizingUserParameters Then
                                oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Font.Underline = True
                            End If
                            If iIndicatorResult.getBold(IndicatorResultRef.resultValue.name) Then
                                oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Font.Bold = True
                            End If
                            ' Value and percentage cells share the row's shade from getColor.
                            oSheet2.Range(horizontalPositionLetter & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)
                            oSheet2.Range(horizontalPositionLetterPercent & verticalPosition + lineSkip + 2).Interior.Color = Me.getColor(verticalPosition)
                            horizontalPosition = horizontalPosition + 2
                        End If
                    Next


                    verticalPosition = verticalPosition + 1
                Next

                ' Placed two rows below the last indicator row, as on the system sheets.
                oSheet2.Range("A" & verticalPosition + lineSkip + 4).Value = "Pour les indicateurs surlignés, des paramètres rentrés par l'utilisateur a été utilisé. Le résultat obtenu n'est pas garanti"
                oSheet2.Range("A" & verticalPosition + lineSkip + 4).Font.Bold = True
                oSheet2.Range("A" & verticalPosition + lineSkip + 4).Font.Italic = True
            Catch e As Exception
                success = False
                MsgBox("probleme avec l'exportation Excel des résultats du Calcul Alsaren" & vbCrLf & e.ToString())
            End Try
            Return success
        End Function
    End Class

End Namespace
