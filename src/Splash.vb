''' <summary>
''' Splash screen that, when shown, stays on top, fills its progress bar in timed steps, then closes
''' itself.
''' </summary>
Public Class Splash

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Splash_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Me.TopMost = True
        Me.Refresh()
        ProgressBarSplash.Value = 0
        ' Eleven 60 ms sleeps block the UI thread for about 660 ms.
        For I = 0 To 10
            Threading.Thread.Sleep(60)
            ProgressBarSplash.Increment(I * 10)
        Next
        Me.Close()
    End Sub

End Class
