''' <summary>
''' Plain data holder with four public string fields, each starting as String.Empty rather than
''' Nothing.
''' </summary>
Public Class Klasse_Mods
    Public ID As String = String.Empty
    Public Version As String = String.Empty
    Public Pfad As String = String.Empty
    Public Master As String = String.Empty
End Class
