Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

#Region "Variables déclaration"

#End Region

#Region "Interface Designer"

#End Region

End Class
