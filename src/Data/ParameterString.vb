' Stores a value as text and reads it back either raw or as a non-negative number, with
' unparseable text giving 0.
Namespace Data
<Serializable()>
Public Class ParameterString

    Public value As String = "nothing"
    Public name As String = ""
    Public unit As String = ""
    Public isItkParameter As Boolean = True

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String, ByVal unit As String, ByVal value As Object, ByVal isItkParameter As Boolean)
        Me.name = name
        Me.unit = unit
        ' The "nothing" default survives only when the parameterless constructor is used.
        Me.value = CStr(value)
        Me.isItkParameter = isItkParameter
    End Sub

    Public Function getValueIsDouble() As Boolean

        Dim dec As Double = -1.0

        Dim res As Boolean = Double.TryParse(Me.value, dec)

        Return res
    End Function

    Public Function getValue() As String
        Return Me.value
    End Function

    ''' <summary>
    ''' Parsing follows the current culture, so "2,5" gives 2.5 under French settings. "-3" clamps
    ''' to 0, and "abc" gives 0.
    ''' </summary>
    Public Function getMaxValueAndZero() As Double

        Dim valueresult As Double = 0.0

        If (getValueIsDouble()) Then

            Dim val As Double = 0.0
            Double.TryParse(Me.value, val)

            valueresult = Math.Max(val, 0)

        End If


        Return valueresult
    End Function


End Class
End Namespace
