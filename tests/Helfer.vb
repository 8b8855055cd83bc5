Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one UI thread, so that the program's default form instances are shared as
''' in the program, starts the program once against the stand-in game, and answers message boxes.
''' </summary>
Friend Module Helfer
    Private ReadOnly Aufträge As New BlockingCollection(Of Action)
    Private ReadOnly UIFaden As Thread = FadenStarten()

    Private Function FadenStarten() As Thread
        Dim Faden As New Thread(Sub()
                                    For Each Auftrag As Action In Aufträge.GetConsumingEnumerable()
                                        Auftrag()
                                    Next
                                End Sub) With {.IsBackground = True}
        Faden.SetApartmentState(ApartmentState.STA)
        Faden.Start()
        Return Faden
    End Function

    Public Sub AufUI(ByVal Aktion As Action)
        Dim Fehler As ExceptionDispatchInfo = Nothing
        Using Fertig As New ManualResetEventSlim
            Aufträge.Add(Sub()
                             Try
                                 Aktion()
                             Catch ex As Exception
                                 Fehler = ExceptionDispatchInfo.Capture(ex)
                             End Try
                             Fertig.Set()
                         End Sub)
            Fertig.Wait()
        End Using
        If Fehler IsNot Nothing Then Fehler.Throw()
    End Sub

    Public ReadOnly Property Einstellungen As OPENXCOM_Trainer.My.MySettings
        Get
            Return OPENXCOM_Trainer.My.MySettings.Default
        End Get
    End Property

    Public ReadOnly Property Fenster As OPENXCOM_Trainer.My.MyProject.MyForms
        Get
            Return OPENXCOM_Trainer.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Stubs As String
        Get
            Dim Ordner As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until Directory.Exists(Path.Combine(Ordner, "stubs"))
                Ordner = Path.GetDirectoryName(Ordner.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return Path.Combine(Ordner, "stubs")
        End Get
    End Property

    Public Function NeuerOrdner() As String
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "oxt-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        Return Ordner
    End Function

    ''' <summary>
    ''' A fresh copy of a sample savegame, which becomes Path_Savefile.
    ''' </summary>
    Public Function Spielstand(ByVal Name As String) As String
        Dim Datei As String = Path.Combine(NeuerOrdner(), Name)
        File.Copy(Path.Combine(Stubs, "saves", Name), Datei)
        Einstellungen.Path_Savefile = Datei
        Return Datei
    End Function

    ''' <summary>
    ''' The settings a user has after pointing the Settings window at the stand-in game, with a GUI
    ''' language folder of its own.
    ''' </summary>
    Public Sub EinstellungenSetzen()
        Dim Spiel As String = Path.Combine(Stubs, "game")
        Einstellungen.Path_OpenXCom = Path.Combine(Spiel, "openxcom.exe")
        Einstellungen.Path_GameLanguage_XCOM1 = Path.Combine(Spiel, "standard", "xcom1", "Language")
        Einstellungen.Path_GameLanguage_XCOM2 = Path.Combine(Spiel, "standard", "xcom2", "Language")
        Einstellungen.Path_GameLanguage_Settings = Path.Combine(Spiel, "common", "Language")
        Einstellungen.Game_Language_XCOM1 = "en-US"
        Einstellungen.Game_Language_XCOM2 = "en-US"
        Einstellungen.Path_GuiLanguage = NeuerOrdner()
        Einstellungen.Gui_Language = "English"
        Einstellungen.PlayMusic = False
        Einstellungen.SupressMessageBoxes = False
        Einstellungen.CreateBackup = True
        Einstellungen.OverwriteBackup = True
        Einstellungen.AppIcon = 0
        Einstellungen.ChangeDisplayedName = "Automatisch"
        Einstellungen.Path_Image_XCOM1 = ""
        Einstellungen.Path_Image_XCOM2 = ""
    End Sub

    ''' <summary>
    ''' Starts the program once, as it starts itself; later calls only bring the settings back.
    ''' </summary>
    Public Sub ProgrammStarten()
        Dim Ordner As String = Einstellungen.Path_GuiLanguage
        EinstellungenSetzen()
        If Fenster.Form1.Visible Then
            Einstellungen.Path_GuiLanguage = Ordner
        Else
            Fenster.Form1.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens a fresh copy of a sample savegame through the load sequence of the menu.
    ''' </summary>
    Public Function Laden(ByVal Name As String) As String
        Dim Datei As String = Spielstand(Name)
        Fenster.Form1.Savefile_laden()
        Return Datei
    End Function

    ''' <summary>
    ''' Runs Aktion and answers each message box that it shows with Antwort, and each other dialog
    ''' (a file dialog, an input box) with OK after writing the next of Eingaben into its text and
    ''' combo boxes; gives back
    ''' "caption: text" of each message box and the type name of each other dialog, in order.
    ''' </summary>
    Public Function Meldungen(ByVal Aktion As Action, Optional ByVal Antwort As DialogResult = DialogResult.OK, Optional ByVal Eingaben() As String = Nothing) As List(Of String)
        Return Meldungen(Aktion, Function(Text) Antwort, Eingaben)
    End Function

    Public Function Meldungen(ByVal Aktion As Action, ByVal Antwort As Func(Of String, DialogResult), Optional ByVal Eingaben() As String = Nothing) As List(Of String)
        Dim Gesehen As New List(Of String)
        Dim Offen As New Queue(Of String)(If(Eingaben, {}))
        Dim Beantwortet As New HashSet(Of Form)
        Using Uhr As New System.Windows.Forms.Timer With {.Interval = 30}
            AddHandler Uhr.Tick, Sub()
                                     For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If Dialog.GetType.Name = "MessageBoxForm" Then
                                             If Beantwortet.Add(Dialog) Then
                                                 Dim Text As String = CStr(Dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog))
                                                 Gesehen.Add(Dialog.Text & ": " & Text)
                                                 Dialog.DialogResult = Antwort(Text)
                                             End If
                                         ElseIf Dialog.GetType.Namespace <> GetType(Form1).Namespace AndAlso Dialog.Visible AndAlso Beantwortet.Add(Dialog) Then
                                             Gesehen.Add(Dialog.GetType.Name)
                                             Dim Eingabe As String = Offen.Dequeue
                                             For Each Feld As Control In Alle(Dialog).Where(Function(C) TypeOf C Is TextBox Or TypeOf C Is ComboBox)
                                                 Feld.Text = Eingabe
                                             Next
                                             ' A file dialog takes its name only from its own Open or Save button.
                                             Dim Knopf As Button = Alle(Dialog).OfType(Of Button).FirstOrDefault(Function(K) K.Text.Replace("&", "") = "Save" Or K.Text.Replace("&", "") = "Open")
                                             If Knopf IsNot Nothing Then Knopf.PerformClick() Else Dialog.DialogResult = DialogResult.OK
                                         End If
                                     Next
                                 End Sub
            Uhr.Start()
            Aktion()
        End Using
        Return Gesehen
    End Function

    Private Function Alle(ByVal Behälter As Control) As IEnumerable(Of Control)
        Return Behälter.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(Alle(C)))
    End Function
End Module

Friend Module EnhancedHelfer
    ''' <summary>
    ''' Opens a window as a dialog through Öffnen, runs Aktion once it is shown (and Bereit), and
    ''' closes it again.
    ''' </summary>
    Public Sub ImDialog(ByVal Dialog As Func(Of Form), ByVal Öffnen As Action, ByVal Aktion As Action, Optional ByVal Bereit As Func(Of Boolean) = Nothing)
        Dim Fehler As ExceptionDispatchInfo = Nothing
        Using Uhr As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler Uhr.Tick, Sub()
                                     Dim Fenster As Form = Dialog()
                                     If Fenster.Visible AndAlso (Bereit Is Nothing OrElse Bereit()) Then
                                         Uhr.Stop()
                                         Try
                                             Aktion()
                                         Catch ex As Exception
                                             Fehler = ExceptionDispatchInfo.Capture(ex)
                                         End Try
                                         If Not Fenster.IsDisposed AndAlso Fenster.Visible Then Fenster.Close()
                                     End If
                                 End Sub
            Uhr.Start()
            Öffnen()
        End Using
        If Fehler IsNot Nothing Then Fehler.Throw()
    End Sub

    ''' <summary>
    ''' Opens the Enhanced window through the menu and runs Aktion once its tree of bases is filled.
    ''' </summary>
    Public Sub ImEnhanced(ByVal Aktion As Action)
        ImDialog(Function() Fenster.Enhanced, Sub() Fenster.Form1.TS_EnhancedMode.PerformClick(), Aktion,
                 Function() Fenster.Enhanced.TreeView1.Nodes.Count > 0 AndAlso Not Fenster.Enhanced.CustomProgressbar1.Visible)
    End Sub

    ''' <summary>
    ''' Chooses the tree node of that name ("0-Soldat:1", "1", ...) as a click would.
    ''' </summary>
    Public Sub Wählen(ByVal Name As String)
        Dim Baum As TreeView = Fenster.Enhanced.TreeView1
        Baum.SelectedNode = Baum.Nodes.Find(Name, True).First
    End Sub

    ''' <summary>
    ''' A control of the Enhanced window by its name, Private ones included.
    ''' </summary>
    Public Function Feld(Of T As Control)(ByVal Name As String) As T
        Return DirectCast(GetType(Enhanced).GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Fenster.Enhanced), T)
    End Function

    Public ReadOnly Property Zeilen As List(Of String)
        Get
            Return Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced
        End Get
    End Property
End Module
