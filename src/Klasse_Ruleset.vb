''' <summary>
''' Holds one ruleset record as public fields, starting at -1 for Value and XCOM_Version, empty
''' strings, zero counts, and Lift False.
''' </summary>
Public Class Klasse_Ruleset
    Public Kategorie As String = String.Empty
    Public Value As Int32 = -1
    Public Name As String = String.Empty
    Public Weapons As Int32 = 0
    Public Workshops As Int32 = 0
    Public Labs As Int32 = 0
    Public Space As Int32 = 0
    Public Personnel As Int32 = 0
    Public XCOM_Version As Int32 = -1
    Public Lift As Boolean = False
End Class
