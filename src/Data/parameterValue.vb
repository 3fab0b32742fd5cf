' Holds a numeric value with its label and unit and reports it clamped at zero, optionally letting
' an IndicatorResult inspect the parameter.
Namespace Data
<Serializable()>
Public Class parameterValue
    Public name As String = ""
    Public value As Double = 0.0
    Public unit As String = ""
    Public isItkParameter As Boolean = True

    Public Sub New()

    End Sub

    Public Sub New(ByVal name As String, ByVal value As Double, ByVal unit As String, ByVal isItkParameter As Boolean)
        MyBase.New()
        Me.name = name
        Me.value = value
        Me.unit = unit
        Me.isItkParameter = isItkParameter
    End Sub

    ''' <summary>
    ''' Calls that pass a String second, like (label, "%", 100, True), bind to this overload.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal unit As String, ByVal value As Double, ByVal isItkParameter As Boolean)
        MyBase.New()
        Me.name = name
        Me.value = value
        Me.unit = unit
        Me.isItkParameter = isItkParameter
    End Sub

    Public Function getMaxValueAndZero() As Double
        Return Math.Max(Me.value, 0)
    End Function

    Public Function getMaxValueAndZero(ByRef indicatorResult As IndicatorResult) As Double

        ' Computed before the check runs, so the return reflects the value at entry; for example,
        ' -2 returns 0.
        Dim valueResult As Double = Math.Max(Me.value, 0)

        indicatorResult.checkValueAndAddIndicatorPb(indicatorResult, Me)
        Return valueResult
    End Function

End Class
End Namespace
