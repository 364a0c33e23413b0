''' <summary>
''' Opens the configuration dialog from a running main window and checks what it saves to the
''' settings, what it passes to the main window and what it shows in message boxes. Each test
''' registers a demo first, so the next start keeps the main window open. Enter_Text moves focus on,
''' so a field's leave handling runs before its setting is read back.
''' </summary>
Public Class KonfigurationTests
    Inherits RecorderTest

    ''' <summary>
    ''' My.Forms hands out its default instance and makes a new one once the old one is disposed, so
    ''' each opening after Dispose is loaded afresh.
    ''' </summary>
    Private Function Open_Konfiguration(ByVal Main As Global.VelneVio.Form1) As Global.VelneVio.Konfiguration
        Click(Main.Open_Form_Konfig)
        Return Global.VelneVio.My.MyProject.Forms.Konfiguration
    End Function

    ' Types into a field and moves on to the next one, as a person does.
    Private Shared Sub Enter_Text(ByVal Field As TextBox, ByVal Text As String, ByVal Next_Field As Control)
        Field.Focus()
        Pump(100)
        Field.Text = Text
        ' Moving focus away fires the field's leave events, and the short pump lets them finish
        ' before the caller checks the registry.
        Next_Field.Focus()
        Pump(100)
    End Sub

    <Fact>
    Public Sub The_language_is_saved_and_the_next_opening_shows_it()
        Register_Demo()
        Setting("AxCap_Links", "500")
        Dim Main = Start_Recorder()
        Dim Dialog = Open_Konfiguration(Main)
        Assert.Equal("Konfiguration", Dialog.Text)
        Assert.Equal("500", Dialog.AxCap_Links_Ctrl.Text)

        Dialog.Sprache_Ctrl.SelectedItem = "English"
        Pump()
        Assert.Contains("Language changed: English", Messages)
        Assert.Equal("English", Setting("Sprache"))
        Dialog.Dispose()

        Dialog = Open_Konfiguration(Main)
        Assert.Equal("Configuration", Dialog.Text)
        Assert.Equal("Left", Dialog.AxCap_Links_Txt.Text)
        Assert.Equal("Save", Dialog.Speichern_Btn.Text)
    End Sub

    <Fact>
    Public Sub The_default_subject_is_saved_and_Speichern_copies_it_to_the_main_window()
        Register_Demo()
        Dim Main = Start_Recorder()
        Dim Dialog = Open_Konfiguration(Main)
        Enter_Text(Dialog.Betreff_Ctrl, "Sprachnachricht", Dialog.AxCap_Links_Ctrl)
        Assert.Equal("Sprachnachricht", Setting("Betreff"))
        Click(Dialog.Speichern_Btn)
        Assert.Equal("Sprachnachricht", Main.Betreff_Ctrl.Text)
    End Sub

    <Fact>
    Public Sub Waveform_fields_store_numbers_or_their_fallbacks_for_the_next_Start()
        Register_Demo()
        Dim Main = Start_Recorder()
        Dim Dialog = Open_Konfiguration(Main)
        Enter_Text(Dialog.AxCap_Links_Ctrl, "", Dialog.AxCap_Oben_Ctrl)
        Enter_Text(Dialog.AxCap_Oben_Ctrl, "oben", Dialog.AxCap_Breite_Ctrl)
        Enter_Text(Dialog.AxCap_Breite_Ctrl, "0", Dialog.AxCap_Hoehe_Ctrl)
        Enter_Text(Dialog.AxCap_Hoehe_Ctrl, "300", Dialog.Betreff_Ctrl)
        ' Each bad entry is stored as a number: an empty left gives 414, 'oben' for top gives 26
        ' and a zero width gives 220, while 300 is kept as entered.
        Assert.Equal({"414", "26", "220", "300"}, {Setting("AxCap_Links"), Setting("AxCap_Oben"), Setting("AxCap_Breite"), Setting("AxCap_Hoehe")})
        Dialog.Dispose()

        Click(Main.Start_Btn)
        ' The capture control's SetWaveWndPos sets its own bounds, so Bounds shows where Start
        ' placed the waveform window.
        Assert.Equal(New Drawing.Rectangle(414, 26, 220, 300), Main.AxAudioCapture1.Bounds)
    End Sub

    <Fact>
    Public Sub Lizenzkey_shows_the_licence_file_or_says_it_is_missing()
        Register_Demo()
        Setting("Lizenz", "Einzellizenz")
        Dim Dialog = Open_Konfiguration(Start_Recorder())
        Click(Dialog.Lizenzkey_Btn)
        Assert.Contains("VelneVio.inf ist nicht vorhanden!", Messages)

        File.WriteAllLines(Path.Combine(Install_Dir, "VelneVio.inf"), {"erste Zeile", "zweite Zeile"})
        Messages.Clear()
        Click(Dialog.Lizenzkey_Btn)
        Assert.Equal({"VelneVio.inf ist vorhanden!", "Line: erste Zeile", "Line: zweite Zeile"}, Messages)
    End Sub
End Class
