' Shows a report in a window, either as text in a rich text box or as an image in a picture box.
' Each constructor and display method makes one of the two controls visible and hides the other.
' Every constructor chains to the parameterless one, which builds the controls. resizeFrm runs on
' load and on every resize so that both controls fill the window and the close button stays
' centred below them.
Imports System.IO
Imports CalculateurAlsaren.Utilities
Public Class frm_report

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub
    Public Sub New(ByVal frmName As String)

        ' Must come first, so the controls exist before they are set.
        Me.New()
        Me.Text = frmName

    End Sub

    Public Sub New(ByVal report As System.IO.StreamReader, ByVal frmName As String)

        Me.New()
        Me.Text = frmName
        ' Reads whatever remains in the stream into the text box.
        Me.RichTextBoxReport.Text = report.ReadToEnd
        Me.PictureBoxReport.Visible = False
        Me.RichTextBoxReport.Visible = True

    End Sub

    Public Sub New(ByRef image As Bitmap, ByVal frmName As String)

        Me.New()
        Me.Text = frmName
        Me.PictureBoxReport.Image = image
        Me.PictureBoxReport.Visible = True
        Me.RichTextBoxReport.Visible = False

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub frm_report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.resizeFrm()
    End Sub
    Public Sub displayReportFile(ByVal path As String)
        ' The match is by substring and ".txt" is tested first, so a path such as "a.txt.rtf"
        ' takes the text branch. A path with neither substring changes nothing.
        If path.Contains(".txt") Then
            Dim rep As New StreamReader(path)
            ' The file text goes through convertHTMLwithEmphasis before it is displayed.
            Me.RichTextBoxReport.Text = FilesFunctions.convertHTMLwithEmphasis(rep.ReadToEnd)
            rep.Close()
            Me.PictureBoxReport.Visible = False
            Me.RichTextBoxReport.Visible = True
        ElseIf path.Contains(".rtf") Then
            RichTextBoxReport.LoadFile(path)
            Me.PictureBoxReport.Visible = False
            Me.RichTextBoxReport.Visible = True
        End If
    End Sub
    Public Sub displayReportString(ByVal report As String)
        Me.RichTextBoxReport.Text = report
        Me.RichTextBoxReport.Visible = True
        Me.PictureBoxReport.Visible = False
    End Sub


    Public Sub displayReport(ByVal report As System.IO.StreamReader)
        Me.RichTextBoxReport.Text = report.ReadToEnd
        Me.RichTextBoxReport.Visible = True
        Me.PictureBoxReport.Visible = False
    End Sub

    Public Sub resizeFrm()
        'redimensionnement des éléments :
        RichTextBoxReport.Size = New Size(Me.Size.Width - 22, Me.Size.Height - 91)
        ButtonClose.Location = New System.Drawing.Point(Me.Size.Width / 2 - ButtonClose.Size.Width / 2, Me.Size.Height - 73)
        PictureBoxReport.Size = New Size(Me.Size.Width - 22, Me.Size.Height - 91)
    End Sub

    Private Sub frm_report_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.resizeFrm()
    End Sub
End Class
