''' <summary>
''' Declares an empty public class that holds no fields, methods or state.
''' </summary>
Public Class export_excel

End Class
