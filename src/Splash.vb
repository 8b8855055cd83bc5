Imports System.IO
Imports System.Text

''' <summary>
''' The start-up window; it shows the current step in Label_Status and holds the checks for the
''' GUI language files and the game's files.
''' </summary>
Public Class Splash

    ''' <summary>
    ''' Makes sure the GUI language folder exists and holds English.lng, written from a fresh
    ''' Klasse_GuiLanguage as one "FieldName=Text" line per field. False after a shown error.
    ''' </summary>
    Public Function CreateLanguageFile() As Boolean
        If My.Settings.Path_GuiLanguage = "" Then
            My.Settings.Path_GuiLanguage = Path.Combine(Application.StartupPath, "Language")
        End If

        Try
            If Not Directory.Exists(My.Settings.Path_GuiLanguage) Then Directory.CreateDirectory(My.Settings.Path_GuiLanguage)
        Catch ex As Exception
            MessageBox.Show(Form1.Sprache.CantCreateDirectory, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Dim Datei As String = Path.Combine(My.Settings.Path_GuiLanguage, "English.lng")
        If File.Exists(Datei) Then Return True

        Try
            Dim Englisch As New Form1.Klasse_GuiLanguage
            Dim Inhalt As New StringBuilder
            For Each Feld In GetType(Form1.Klasse_GuiLanguage).GetFields()
                If Feld.FieldType Is GetType(String) Then Inhalt.AppendLine(Feld.Name & "=" & CStr(Feld.GetValue(Englisch)))
            Next
            File.WriteAllText(Datei, Inhalt.ToString, Encoding.UTF8)
            Return True
        Catch ex As Exception
            MessageBox.Show(Form1.Sprache.CantCreateLanguageFile, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function File_Exists(ByVal Art As String, ByVal Name As String) As Boolean
        Select Case Art
            Case "GUILANGUAGE"
                Return File.Exists(Path.Combine(My.Settings.Path_GuiLanguage, Name & ".lng"))
            Case "GAMELANGUAGE_XCOM1"
                Return File.Exists(Path.Combine(My.Settings.Path_GameLanguage_XCOM1, Name & ".yml"))
            Case "GAMELANGUAGE_XCOM2"
                Return File.Exists(Path.Combine(My.Settings.Path_GameLanguage_XCOM2, Name & ".yml"))
            Case "OPENXCOMPATH"
                Return File.Exists(My.Settings.Path_OpenXCom)
            Case Else
                Form1.Case_else_meldung("Splash - File_Exists; Art: " & Art)
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Reads Gui_Language.lng into a fresh English set: a line names a field and its text, a name
    ''' that is no field is passed over, and a field the file leaves out keeps its English text.
    ''' </summary>
    Public Sub GUISpracheEinlesen()
        Dim Neu As New Form1.Klasse_GuiLanguage
        For Each Zeile As String In File.ReadAllLines(Path.Combine(My.Settings.Path_GuiLanguage, My.Settings.Gui_Language & ".lng"))
            If Zeile.Contains("=") Then
                Dim Feld = GetType(Form1.Klasse_GuiLanguage).GetField(Zeile.Substring(0, Zeile.IndexOf("=")))
                If Feld IsNot Nothing AndAlso Feld.FieldType Is GetType(String) Then Feld.SetValue(Neu, Zeile.Substring(Zeile.IndexOf("=") + 1))
            End If
        Next
        Form1.Sprache = Neu
    End Sub
End Class
