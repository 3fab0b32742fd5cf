' Builds, for one cultural system, copies of the form's template controls and adds them to a
' target container. AddControlToObject picks the control type from the template's name, copies a
' few type-specific properties, takes the next tab index from the shared currentTabIndex counter
' and hooks change events. It then relies on setControlName to give the copy its suffixed name,
' text, position, size and common properties. Two small helpers convert between Boolean and the
' French strings "Oui" and "Non".
Imports CalculateurAlsaren.Data

Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

    ' tab index for the added controls

    ''' <summary>
    ''' add Control linked to an object
    ''' </summary>
    ''' <param name="control">control added</param>
    ''' <param name="objectAddControl">control add to</param>
    ''' <param name="itkNumber">cultural system number</param>
    Private Sub AddControlToObject(ByVal control As Control, ByRef objectAddControl As Control, _
                                   ByVal itkNumber As Integer, ByVal isTabControl As Boolean, _
                                   ByVal counterTabControl As Integer, ByRef itk As Itk)
        ' width add to location
        Dim widthAdd = 5
        ' add particular control to object
        If control.Name.Contains("TabControl") Then
            ' A template whose name contains TabControl is added as is rather than copied, so it
            ' is neither renamed nor given a tab index from the counter.
            objectAddControl.Controls.Add(control)
        ElseIf control.Name.Contains("Button") Then ' the control is a button
            ' Buttons copy only the template's image and take no tab index from the counter; every
            ' copied button shares the ClicButtonYearItk click handler.
            Dim button1 As New Button()
            With DirectCast(control, Button)
                button1.Image = .Image
            End With
            AddHandler button1.Click, AddressOf Me.ClicButtonYearItk
            setControlName(control, button1, itkNumber, itk, isTabControl, counterTabControl)
            objectAddControl.Controls.Add(button1)
        ElseIf control.Name.Contains("ComboBox") Then ' the control is a combo box
            Dim combo As New ComboBox()
            With DirectCast(control, ComboBox)
                ' auto complete
                combo.AutoCompleteMode = AutoCompleteMode.Suggest
                combo.AutoCompleteSource = AutoCompleteSource.ListItems
                combo.DropDownStyle = ComboBoxStyle.DropDown
                ' adapt size for particular combo box
                If control.Name.Contains("ComboBox_IntercultureManagement_EspeceSemee") Or _
                    control.Name.Contains("ComboBox_SemisCulturePrincipale_EspeceSemee") Then
                    combo.DropDownWidth = 200
                End If
                ' Every item in the template list must be a String, because the loop variable is
                ' typed String.
                For Each Item As String In .Items
                    combo.Items.Add(Item)
                Next
            End With
            ' currentTabIndex is shared across all calls, so the tab order follows the order in
            ' which copies are created, across every cultural system and container.
            combo.TabIndex = currentTabIndex
            currentTabIndex = currentTabIndex + 1
            setControlName(control, combo, itkNumber, itk, isTabControl, counterTabControl)
            AddHandler combo.SelectedIndexChanged, AddressOf ItksValueChange
            objectAddControl.Controls.Add(combo)
        ElseIf control.Name.Contains("NumericUpDown") Then ' the control is a numeric
            Dim numeric As New NumericUpDown()
            With DirectCast(control, NumericUpDown)
                numeric.ReadOnly = .ReadOnly
                numeric.TextAlign = .TextAlign

                If control.Name.Contains("NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee") Then
                    ToolTiptiptool.SetToolTip(numeric, "renseigner la quantité totale d'azote apportée et non la quantité disponible dans l'année – cette information sert au calcul du Bilan Bascule")
                End If

                numeric.DecimalPlaces = .DecimalPlaces
                numeric.Increment = .Increment
                numeric.Maximum = .Maximum

            End With
            numeric.TabIndex = currentTabIndex
            currentTabIndex = currentTabIndex + 1
            setControlName(control, numeric, itkNumber, itk, isTabControl, counterTabControl)
            ' Numeric edits are reported to ItksValueChange on click and on focus loss, and key
            ' presses go to ItksValueChangeKeyPress, rather than through a ValueChanged event.
            AddHandler numeric.Click, AddressOf ItksValueChange
            AddHandler numeric.LostFocus, AddressOf ItksValueChange
            AddHandler numeric.KeyPress, AddressOf ItksValueChangeKeyPress
            objectAddControl.Controls.Add(numeric)
        ElseIf control.Name.Contains("RichTextBox") Then ' the control is a RichTextBox
            Dim RichTextBox1 As New RichTextBox()
            With RichTextBox1
                .Location = New Point(widthAdd + (control.Size.Width + 5) * itkNumber, control.Location.Y)
                If isTabControl Then
                    .Location = New Point(control.Location.X, control.Location.Y)
                End If
            End With
            RichTextBox1.TabIndex = currentTabIndex
            currentTabIndex = currentTabIndex + 1
            setControlName(control, RichTextBox1, itkNumber, itk, isTabControl, counterTabControl)
            AddHandler RichTextBox1.TextChanged, AddressOf ItksValueChange
            objectAddControl.Controls.Add(RichTextBox1)
        ElseIf control.Name.Contains("TextBox") Then ' the control is a textBox
            Dim TextBox1 As New TextBox()
            TextBox1.TabIndex = currentTabIndex
            currentTabIndex = currentTabIndex + 1
            setControlName(control, TextBox1, itkNumber, itk, isTabControl, counterTabControl)
            AddHandler TextBox1.TextChanged, AddressOf ItksValueChange
            objectAddControl.Controls.Add(TextBox1)
        ElseIf control.Name.Contains("CheckBox") Then ' the control is a CheckBox
            Dim CheckBox1 As New CheckBox()
            CheckBox1.TabIndex = currentTabIndex
            currentTabIndex = currentTabIndex + 1
            setControlName(control, CheckBox1, itkNumber, itk, isTabControl, counterTabControl)
            AddHandler CheckBox1.CheckedChanged, AddressOf ItksValueChange
            objectAddControl.Controls.Add(CheckBox1)
        ElseIf control.Name.Contains("Label") And control.Name.Contains("Spe") Then ' the control is a Label
            Dim Label1 As New Label()
            setControlName(control, Label1, itkNumber, itk, isTabControl, counterTabControl)
            objectAddControl.Controls.Add(Label1)
        End If

    End Sub

    ''' <summary>
    ''' id
    ''' </summary>
    Private Sub setControlName(ByRef control As Control, ByRef objectAddControl As Control, _
                                   ByVal itkNumber As Integer, ByRef itk As Itk, _
                                   ByVal isTabControl As Boolean, ByVal counterTabControl As Integer)
        ' id mode (without year of the cultural system)
        Dim idMode = getYearControlSuffixe(itkNumber)
        ' The copy's name is the template name followed by the year suffix for itkNumber, plus the
        ' tab-control suffix for counterTabControl when the copy sits in a tab control. This keeps
        ' names distinct across cultural systems and pages.
        If isTabControl Then ' id for control in tab control
            idMode += getTabControlIndexControlSuffixe(counterTabControl)
        End If
        objectAddControl.Name = control.Name + idMode
        objectAddControl.Text = control.Text
        ' Outside tab controls, each cultural system is shifted 147 pixels to the right. For
        ' example, itkNumber 2 with a template at X 10 gives X 304 (147 × 2 + 10), at the
        ' template's Y. Inside a tab control, the copy keeps the template's own coordinates.
        objectAddControl.Location = New Point(147 * itkNumber + control.Location.X, control.Location.Y)
        If isTabControl Then
            objectAddControl.Location = New Point(control.Location.X, control.Location.Y)
        End If
        ' parameter control
        objectAddControl.Enabled = control.Enabled
        objectAddControl.Font = control.Font
        objectAddControl.TabStop = control.TabStop
        objectAddControl.Size = control.Size
    End Sub

    ''' <summary>
    ''' get boolean value corresponding to name ("Oui" for Yes and "Non" for No)
    ''' </summary>
    ''' <param name="name">"Oui" or "Non"</param>
    ''' <returns>boolean value</returns>
    Private Function getBooleanValue(ByVal name As String) As Boolean
        ' The comparison is against the exact strings produced by getFrenchYesNoFromBoolean. Any
        ' other input, including Nothing or a different spelling, matches neither branch and falls
        ' through to the Boolean default, False.
        If name = getFrenchYesNoFromBoolean(True) Then
            Return True
        ElseIf name = getFrenchYesNoFromBoolean(False) Then
            Return False
        End If
    End Function

    ''' <summary>
    ''' get name, "Oui" for Yes and "Non" for No
    ''' </summary>
    ''' <param name="booleanValue">boolean value</param>
    ''' <returns>"Oui" for Yes and "Non" for No</returns>
    Private Function getFrenchYesNoFromBoolean(ByVal booleanValue As Boolean) As String
        ' These are the same strings that getBooleanValue tests against, so converting a Boolean
        ' to text and back returns the original value.
        If booleanValue Then
            Return "Oui"
        Else
            Return "Non"
        End If

    End Function

End Class
