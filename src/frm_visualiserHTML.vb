' Writes an HTML string to a file under the ressources\sortie folder below repertoireEXE and shows
' that file in an embedded browser control. Two buttons send print-preview and save-as commands to
' that control. The constructor does all the work in order: it creates the folder if needed, saves
' the file, and then navigates to it, so the browser loads what was just written. Resizing lays
' out the browser and buttons relative to the window size.
Imports System.IO

Public Class frm_visualiserHTML
    Private Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal textHTML As String, ByVal fileName As String, ByVal frameName As String)
        Me.New()
        Me.Text = frameName
        ' Every form built through this constructor starts with the Excel button hidden.
        btExcel.Visible = False
        If Not Directory.Exists(repertoireEXE & "\ressources\sortie\") Then
            Directory.CreateDirectory(repertoireEXE & "\ressources\sortie\")
        End If
        Utilities.FilesFunctions.SaveFileText(repertoireEXE & "\ressources\sortie\" & fileName & ".html", textHTML)
        ' The path matches the one just saved; a second form with the same fileName writes to the
        ' same file.
        AxWebBrowserSummaryHtml.Navigate2(repertoireEXE & "\ressources\sortie\" & fileName & ".html")
        AxWebBrowserSummaryHtml.TheaterMode = True
    End Sub

    Private Sub btApercu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApercu.Click
        Dim param1 As Object = SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW
        Dim param2 As Object = SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER
        ' PROMPTUSER lets the browser show its own preview window instead of running the command
        ' silently.
        AxWebBrowserSummaryHtml.ExecWB(param1, param2)
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        Dim param1 As Object = SHDocVw.OLECMDID.OLECMDID_SAVEAS
        Dim param2 As Object = SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER
        AxWebBrowserSummaryHtml.ExecWB(param1, param2)
    End Sub

    Public Sub exportationExcel()

    End Sub

    Public Sub exportationExcel(ByVal dossierEnregistrement As String)

    End Sub

    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click
        exportationExcel()
    End Sub

    Private Sub frm_visualiserHTML_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The browser fills the window minus fixed margins: an 800 by 600 window gives a 768 by
        ' 513 browser.
        AxWebBrowserSummaryHtml.Size = New Point(Me.Size.Width - 32, Me.Size.Height - 87)

        ' Width divided by a number is a Double and is rounded into the Integer Point. At width
        ' 800, the buttons land at x 160, 380 and 587.
        Dim pointbt1 As Point = New Point(Me.Size.Width / 5, 8)
        Dim pointbt2 As Point = New Point(Me.Size.Width / 4 + 180, 8)
        Dim pointbt3 As Point = New Point(Me.Size.Width / 3 + 320, 8)
        btApercu.Location = pointbt1
        btSave.Location = pointbt2
        btExcel.Location = pointbt3

    End Sub

    Private Sub frm_visualiserHTML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub AxWebBrowser1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWebBrowserSummaryHtml.Enter
    End Sub
End Class
