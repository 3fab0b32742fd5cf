' Stand-in for Internet Explorer's web browser ActiveX control (AxSHDocVw.AxWebBrowser and the
' SHDocVw command enums), which this machine doesn't have. It shows the text of the file it is
' given; "save as" copies that file where the user picks; print preview does nothing (no printer).
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Namespace SHDocVw

    Public Enum OLECMDID
        OLECMDID_SAVEAS = 4
        OLECMDID_PRINTPREVIEW = 7
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_PROMPTUSER = 1
    End Enum

End Namespace

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits TextBox
        Implements ISupportInitialize

        Private shownFile As String = ""
        Public Property OcxState As AxHost.State
        Public Property TheaterMode As Boolean

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
        End Sub

        Public Sub Navigate2(ByVal URL As Object)
            shownFile = CStr(URL)
            Text = File.ReadAllText(shownFile)
        End Sub

        Public Sub ExecWB(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT)
            If cmdID = SHDocVw.OLECMDID.OLECMDID_SAVEAS Then
                Dim dialog As New SaveFileDialog
                dialog.FileName = Path.GetFileName(shownFile)
                If dialog.ShowDialog() = DialogResult.OK Then
                    File.Copy(shownFile, dialog.FileName, True)
                End If
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
