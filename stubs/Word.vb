' Stand-in for Microsoft Word, reached through its interop assembly (Microsoft.Office.Interop.Word).
' Word can't be had on this machine. Only what the program calls is here: opening a document fails
' as Word would when the file is missing; an existing document is taken as opened.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Class Application
        Public Visible As Boolean
        Public ReadOnly Property Documents As New Documents
    End Class

    Public Class Documents
        Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing,
                             Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal PasswordDocument As Object = Nothing,
                             Optional ByVal PasswordTemplate As Object = Nothing, Optional ByVal Revert As Object = Nothing,
                             Optional ByVal WritePasswordDocument As Object = Nothing, Optional ByVal WritePasswordTemplate As Object = Nothing,
                             Optional ByVal Format As Object = Nothing, Optional ByVal Encoding As Object = Nothing, Optional ByVal Visible As Object = Nothing) As Document
            If Not File.Exists(CStr(FileName)) Then
                Throw New COMException("Word ne trouve pas le fichier : " & CStr(FileName))
            End If
            Return New Document
        End Function
    End Class

    Public Class Document
        Public Sub Activate()
        End Sub
    End Class

End Namespace
