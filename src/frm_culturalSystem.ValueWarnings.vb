' Lets Enter trigger a value change and warns, once per control, when an entered value exceeds its
' criterion's maximum.
Imports System.String

Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form


    Private Sub ItksValueChangeKeyPress(sender As Object, e As System.EventArgs)
        Dim eventK As KeyPressEventArgs
        eventK = e
        Select Case eventK.KeyChar
            ' Enter passes the original event arguments on to ItksValueChange; other keys do
            ' nothing.
            Case ChrW(Keys.Enter)
                ItksValueChange(sender, e)
            Case Else
        End Select
    End Sub

    Private Sub DisplayItkPbToUser(ByRef numericUpDown As Control, ByRef maxValue As Double)

        Dim enteredValue As Double
        ' Unparsable text never warns; e.g. text 12 with maxValue 10 warns only while the
        ' control's name isn't recorded yet.
        If Double.TryParse(numericUpDown.Text, enteredValue) AndAlso enteredValue > maxValue And Not userMessageControlPb.Contains(numericUpDown.Name) Then
            MsgBox("Attention : la valeur saisie : " & numericUpDown.Text & " , n'est pas dans l'intervalle de validité ( 0 -> " & maxValue & " ) définie pour ce critère.")
            userMessageControlPb.Add(numericUpDown.Name)
        End If

    End Sub

End Class
