''' <summary>
''' Two plain data holders: one pairs an iTab integer and a date with a UserControl1, the other
''' pairs a zone string with a collection.
''' </summary>
Public Class ClassementChargement
    Public Property iTab As Integer
    Public Property dDate As Date
    Public Property uc As UserControl1
End Class
Public Class ClassementChargementInitial
    Public Property Zone As String
    Public ColLiv As New Collection
End Class
