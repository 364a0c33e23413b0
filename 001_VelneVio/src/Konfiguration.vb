' Lets the user edit per-user settings kept through GetSetting/SaveSetting under application
' "SollaNix", section "Sprachnachricht": the subject, the position and size of the audio window,
' the language and the licence type. Load translates the captions from the shared Sprache_Val and
' fills the fields from the stored values. Each text field writes itself back when focus leaves
' it, and the two combo boxes save on selection change, so the Save button only pushes the subject
' to Form1. Because of Option Compare Text, every string test here ignores case, so "english"
' matches "English".
Option Compare Text

Imports VelneVio.Module1.MyGlobals

Public Class Konfiguration
    ''' <summary>
    ''' Install path copied from the shared Inst_Path_Val at load, so the licence-key button uses
    ''' the path that was current when the form opened.
    ''' </summary>
    Private Install_Pfad_Var As String
    Private Sub Konfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Sprache_Ctrl.Text = Sprache_Val
        Install_Pfad_Var = Inst_Path_Val

        Me.Text = IIf(Sprache_Val = "English", "Configuration", "Konfiguration")
        Sprache_Ctrl.Text = Sprache_Val
        Sytemeinstellungen_Txt.Text = IIf(Sprache_Val = "English", "System settings", "Sytemeinstellungen")
        Position_Audio_Fenster_Txt.Text = IIf(Sprache_Val = "English", "Position: Audio-Window", "Position: Audio-Fenster")
        Betreff_Vorgabe_Txt.Text = IIf(Sprache_Val = "English", "Subject (Default)", "Betreff (Vorgabe)")
        AxCap_Links_Txt.Text = IIf(Sprache_Val = "English", "Left", "Links")
        AxCap_Oben_Txt.Text = IIf(Sprache_Val = "English", "Top", "Oben")
        AxCap_Breite_Txt.Text = IIf(Sprache_Val = "English", "Width", "Breite")
        AxCap_Hoehe_Txt.Text = IIf(Sprache_Val = "English", "Height", "Höhe")
        Speichern_Btn.Text = IIf(Sprache_Val = "English", "Save", "Speichern")
        Lizenz_Art_Txt.Text = IIf(Sprache_Val = "English", "Licencetype", "Lizenz")
        Lizenzkey_Btn.Text = IIf(Sprache_Val = "English", "Licencekey", "Lizenzkey")
        Sprache_Txt.Text = IIf(Sprache_Val = "English", "Language", "Sprache")


        ' Missing keys come back as "", so on first use the fields stay blank until a Leave
        ' handler stores a value.
        Betreff_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "Betreff", "")
        AxCap_Links_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "AxCap_Links", "")
        AxCap_Oben_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "AxCap_Oben", "")
        AxCap_Breite_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "AxCap_Breite", "")
        AxCap_Hoehe_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "AxCap_Hoehe", "")
        ' Clearing first keeps the list from growing to six entries when the form is loaded again.
        Lizenz_Art_Ctrl.Items.Clear()
        Lizenz_Art_Ctrl.Items.Add("Demo")
        If Sprache_Val = "English" Then
            Lizenz_Art_Ctrl.Items.Add("Singlelicence")
            Lizenz_Art_Ctrl.Items.Add("Licenceserver")
        Else
            Lizenz_Art_Ctrl.Items.Add("Einzellizenz")
            Lizenz_Art_Ctrl.Items.Add("Lizenzserver")
        End If

        ' Both language spellings count, so a licence saved under the other language still shows
        ' the key button.
        If GetSetting("SollaNix", "Sprachnachricht", "Lizenz", "") = "Einzellizenz" Or GetSetting("SollaNix", "Sprachnachricht", "Lizenz", "") = "Singlelicence" Then
            Lizenzkey_Btn.Visible = True
        Else
            Lizenzkey_Btn.Visible = False
        End If
        Lizenz_Art_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "Lizenz", "")
    End Sub

    ''' <summary>
    ''' The test is read as (IsDBNull Or Not IsNumeric) OrElse Text = 0, so non-numeric text never
    ''' reaches the numeric compare. Blank, "abc", "0" or "0.0" all store 26. Otherwise the text is
    ''' converted to Integer, so "30.4" stores 30.
    ''' </summary>
    Private Sub AxCap_Oben_Ctrl_Leave(sender As Object, e As EventArgs) Handles AxCap_Oben_Ctrl.Leave
        Dim tempVar As Integer
        If IsDBNull(AxCap_Oben_Ctrl.Text) Or Not IsNumeric(AxCap_Oben_Ctrl.Text) OrElse AxCap_Oben_Ctrl.Text = 0 Then
            tempVar = 26
        Else
            tempVar = AxCap_Oben_Ctrl.Text
        End If
        SaveSetting("SollaNix", "Sprachnachricht", "AxCap_Oben", tempVar)
    End Sub
    ''' <summary>
    ''' Same rule as the top field, with a fallback width of 220.
    ''' </summary>
    Private Sub AxCap_Breite_Ctrl_Leave(sender As Object, e As EventArgs) Handles AxCap_Breite_Ctrl.Leave
        Dim tempVar As Integer
        If IsDBNull(AxCap_Breite_Ctrl.Text) Or Not IsNumeric(AxCap_Breite_Ctrl.Text) OrElse AxCap_Breite_Ctrl.Text = 0 Then
            tempVar = 220
        Else
            tempVar = AxCap_Breite_Ctrl.Text
        End If
        SaveSetting("SollaNix", "Sprachnachricht", "AxCap_Breite", tempVar)
    End Sub

    ''' <summary>
    ''' Same rule as the top field, with a fallback height of 175.
    ''' </summary>
    Private Sub AxCap_Hoehe_Ctrl_Leave(sender As Object, e As EventArgs) Handles AxCap_Hoehe_Ctrl.Leave
        Dim tempVar As Integer
        If IsDBNull(AxCap_Hoehe_Ctrl.Text) Or Not IsNumeric(AxCap_Hoehe_Ctrl.Text) OrElse AxCap_Hoehe_Ctrl.Text = 0 Then
            tempVar = 175
        Else
            tempVar = AxCap_Hoehe_Ctrl.Text
        End If
        SaveSetting("SollaNix", "Sprachnachricht", "AxCap_Hoehe", tempVar)
    End Sub
    ''' <summary>
    ''' An empty subject is stored as "", which matches the default that Load reads.
    ''' </summary>
    Private Sub Betreff_Ctrl_Leave(sender As Object, e As EventArgs) Handles Betreff_Ctrl.Leave
        Dim tempVar As String
        If IsDBNull(Betreff_Ctrl.Text) Or Len(Betreff_Ctrl.Text) = 0 Then
            tempVar = ""
        Else
            tempVar = Betreff_Ctrl.Text
        End If
        SaveSetting("SollaNix", "Sprachnachricht", "Betreff", tempVar)
    End Sub

    ''' <summary>
    ''' Same rule as the top field, with a fallback left position of 414.
    ''' </summary>
    Private Sub AxCap_Links_Ctrl_Leave(sender As Object, e As EventArgs) Handles AxCap_Links_Ctrl.Leave
        Dim tempVar As Integer
        If IsDBNull(AxCap_Links_Ctrl.Text) Or Not IsNumeric(AxCap_Links_Ctrl.Text) OrElse AxCap_Links_Ctrl.Text = 0 Then
            tempVar = 414
        Else
            tempVar = AxCap_Links_Ctrl.Text
        End If
        SaveSetting("SollaNix", "Sprachnachricht", "AxCap_Links", tempVar)
    End Sub

    Private Sub Sprache_Ctrl_SelectedValueChanged(sender As Object, e As EventArgs) Handles Sprache_Ctrl.SelectedValueChanged
        ' Acts only on a real change, so setting the same language at load neither saves nor shows
        ' a message. The captions set in Load are not rebuilt here; they follow the new language
        ' the next time the form loads.
        If Not Sprache_Val = Sprache_Ctrl.Text Then
            SaveSetting("SollaNix", "Sprachnachricht", "Sprache", Sprache_Ctrl.Text)
            Sprache_Val = Sprache_Ctrl.Text
            If Sprache_Val = "English" Then
                MsgBox("Language changed: " & Sprache_Ctrl.Text)
            Else
                MsgBox("Sprache gewechselt: " & Sprache_Ctrl.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the key file VelneVio.inf in the install path captured at load. If the file is absent,
    ''' two messages are shown. Otherwise each line of the file appears in its own message box.
    ''' </summary>
    Private Sub Lizenzkey_Btn_Click(sender As Object, e As EventArgs) Handles Lizenzkey_Btn.Click
        Dim fs As System.IO.FileStream
        Dim RdWrStrmVar As System.IO.StreamReader

        Dim Input_File_Var As String = Install_Pfad_Var & "\VelneVio.inf"
        If Not System.IO.File.Exists(Install_Pfad_Var & "\VelneVio.inf") Then
            MsgBox("Die Key-Datei für das SollaNix-Programm " & vbCr & ">Erstellen von Sprachanweisungen in MS-Outlook<" & vbCr & "ist nicht vorhanden." & vbCr & vbCr & "Bitte senden Sie die neu erzeugte Datei >SollaNix_Voicemal_Key_anfordern.txt<" & vbCr & "im aktuellen Pfad >" & Input_File_Var & "<" & vbCr & vbCr & "an >info@licensing.example< " & vbCr & vbCr & "Sie erhalten im Anschluß den Lizenz-Key für das Programm.", MsgBoxStyle.Information, "SollaNix-Voicemail")
            MsgBox("VelneVio.inf ist nicht vorhanden!")
        Else
            MsgBox("VelneVio.inf ist vorhanden!")
            ' OpenOrCreate with ReadWrite access, although this branch runs only after the
            ' existence check has passed.
            fs = New System.IO.FileStream(Input_File_Var, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.ReadWrite)
            RdWrStrmVar = New System.IO.StreamReader(fs)
            RdWrStrmVar.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            While RdWrStrmVar.Peek() > -1
                MsgBox("Line: " & RdWrStrmVar.ReadLine())
            End While
            RdWrStrmVar.Close()
            fs.Close()
        End If
    End Sub

    ''' <summary>
    ''' The other fields were already saved by their Leave handlers. This only copies the subject
    ''' into Form1's subject box and redraws it.
    ''' </summary>
    Private Sub Speichern_Btn_Click(sender As Object, e As EventArgs) Handles Speichern_Btn.Click
        Me.Betreff_Ctrl.Refresh()
        Form1.Betreff_Ctrl.Text = Me.Betreff_Ctrl.Text
        Form1.Betreff_Ctrl.Refresh()
    End Sub

    ''' <summary>
    ''' Shows the key button only for the single-licence choice in either language, then saves the
    ''' selected text as the licence setting.
    ''' </summary>
    Private Sub Lizenz_Art_Ctrl_SelectedValueChanged(sender As Object, e As EventArgs) Handles Lizenz_Art_Ctrl.SelectedValueChanged
        If Lizenz_Art_Ctrl.Text = "Einzellizenz" Or Lizenz_Art_Ctrl.Text = "Singlelicence" Then
            Lizenzkey_Btn.Visible = True
        Else
            Lizenzkey_Btn.Visible = False
        End If

        SaveSetting("SollaNix", "Sprachnachricht", "Lizenz", Lizenz_Art_Ctrl.Text)
    End Sub
End Class
