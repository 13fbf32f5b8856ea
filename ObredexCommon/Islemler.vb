''' <summary>
''' Values shared by the whole program.
''' </summary>
Public Class Islemler
    ''' <summary>The user code that owns the records; Nothing until the program sets it.</summary>
    Public Shared Property KulKod As String
End Class
