Option Compare Text

Imports AUDIOCAPTURELib
Imports System.IO
Imports Microsoft.Win32.Registry
Imports VelneVio.Module1.MyGlobals

''' <summary>
''' Records a voice message from a chosen audio input into an MP3 or WMA file in the temp folder and
''' attaches it to an Outlook mail: a new mail, the reply open in an inspector, or the inline reply
''' in the reading pane. On load the form reads its settings and decides the mail mode. It then
''' takes one of two licence paths. Without the .inf file in the install folder it writes and checks
''' encoded 31-day demo dates in the registry; with the file it checks the file's three encoded
''' lines against this machine and the date. Both paths use the same character-shift helpers, and
''' the user is expected to press Start, then Stop, then Send.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Base file name of the current recording, built in Start_Btn_Click from the local date and
    ''' time.
    ''' </summary>
    Dim Save_Name_Var As String
    ''' <summary>
    ''' Full path of the recording. Start_Btn_Click sets it, and Send_Mail_Btn_Click and
    ''' Create_New_Mail read it as the attachment path, so Send depends on an earlier Start.
    ''' </summary>
    Dim Save_Path_File_Var As String
    ''' <summary>
    ''' Current year as text. It is part of the key-request file name, so that name changes each
    ''' calendar year.
    ''' </summary>
    Dim Akt_Year_Var As String
    ''' <summary>
    ''' Late-bound Outlook application object. Members such as ActiveInspector and ActiveExplorer
    ''' are resolved only at run time, so a wrong member name shows up only when that line runs.
    ''' </summary>
    Dim objOL As Object
    Dim Current_User_Var As String
    Dim Second As Integer
    Dim GetCurrentItem As Object
    ''' <summary>
    ''' Folder that recordings are written to; Form1_Load sets it from the user's temp path.
    ''' </summary>
    Dim Source_Path As String
    ''' <summary>
    ''' When True, the many diagnostic message boxes are shown. Form1_Load sets it to False early,
    ''' and several methods set it to False again before their checks.
    ''' </summary>
    Dim Msg_Var As Boolean
    ''' <summary>
    ''' Mail mode: "Neu" creates a new mail, "Antworten" uses the item in the open inspector,
    ''' "Reading_Pane" uses the inline response. With Option Compare Text these comparisons ignore
    ''' case, and any other value makes Send attach nothing.
    ''' </summary>
    Dim Mail_Type_Var As String
    ''' <summary>
    ''' Result of the last question box. The code acts only on 6, the Yes result.
    ''' </summary>
    Dim Ant_Var As Integer
    Dim Check_Exist_Inf_File_Var As Boolean
    ''' <summary>
    ''' Remaining licence days, computed only in Check_Inf_Code_Data as 365 minus the distance in
    ''' days to the date in the .inf file; shown by the label double-click.
    ''' </summary>
    Dim Liz_Restzeit_Var As Integer


    ''' <summary>
    ''' Starts a recording. It builds a time-stamped file name under Source_Path and configures the
    ''' capture control's format, level, device and waveform window before calling Start. The path
    ''' set here is the one Send attaches later.
    ''' </summary>
    Private Sub Start_Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_Btn.Click
        Dim Current_SaveFilePath As String
        Dim Day_Value, Month_Value, Year_Value As String

        ' A fresh Outlook reference is taken on each start; Create_New_Mail creates its own
        ' reference as well.
        objOL = CreateObject("Outlook.Application")
        Current_SaveFilePath = ""
        ' Stop becomes usable only once a recording is started, because Form1_Load disables it.
        Stop_Btn.Enabled = True
        Day_Value = Microsoft.VisualBasic.DateAndTime.Day(Date.Now)

        Month_Value = Microsoft.VisualBasic.DateAndTime.Month(Date.Now)

        Year_Value = Microsoft.VisualBasic.DateAndTime.Year(Date.Now)

        ' Parts are not zero-padded: day 7 of month 3 at 9:05:02 gives the year followed by
        ' "_3_7__9_5_2". Two starts within the same second therefore produce the same name.
        Save_Name_Var = "Sprach_Msg_" & Year_Value & "_" & Month_Value & "_" & Day_Value & "__" & Microsoft.VisualBasic.DateAndTime.Hour(Date.Now) & "_" & Microsoft.VisualBasic.DateAndTime.Minute(Date.Now) & "_" & Microsoft.VisualBasic.DateAndTime.Second(Date.Now)
        AxAudioCapture1.AudioDevice = 0
        AxAudioCapture1.AudioInputPin = 0
        ' The two radio options choose both format and extension. If neither is checked,
        ' Save_Path_File_Var keeps whatever value it had before.
        If optMP3.Checked Then
            AxAudioCapture1.OutputType = AudioEnum.enMP3
            Save_Path_File_Var = Source_Path & "\" & Save_Name_Var & ".MP3"
        End If
        If Optwma.Checked Then
            AxAudioCapture1.OutputType = AudioEnum.enWMA
            Save_Path_File_Var = Source_Path & "\" & Save_Name_Var & ".wma"
        End If
        Current_SaveFilePath = Save_Path_File_Var
        'save file name
        AxAudioCapture1.AudioFileName = Current_SaveFilePath
        Save_Path_Ctrl.Text = Current_SaveFilePath

        ' TrackBar2 runs from 0 to 10 (set in Form1_Load), so the level passed is 0.0 to 1.0 in
        ' steps of 0.1. The default of 10 gives 1.0.
        AxAudioCapture1.RecordLevel = TrackBar2.Value * 0.1 'Level

        ' Replaces the device 0 set above with the combo selection. Form1_Load fills the combo in
        ' the control's own device order, so the combo index equals the device number.
        AxAudioCapture1.AudioDevice = cboaudiodevice.SelectedIndex ' = Microphone
        AxAudioCapture1.ShowWaveForm = True

        AxAudioCapture1.SetWaveWndCaption("My WaveForm Window")

        ' The waveform window is owned by whichever form is active when Start is clicked.
        AxAudioCapture1.SetWaveWndOwner(Form.ActiveForm.Handle)

        AxAudioCapture1.SetWaveWndPopUp(False)

        AxAudioCapture1.SetWaveWndStyle(AudioEnum.enWaveTrans)

        ' Position and size of the waveform window come from four stored settings. Each falls back
        ' to 414, 26, 220 or 175 when its stored text is missing or not numeric; for example, an
        ' empty string gives the default.
        Dim x, y, Breite, Hoehe As Integer  ' Hilfsvariable

        ' Fensterposition festlegen
        'Abfrage ob numerischer Wert
        x = IIf(IsNumeric(GetSetting("SollaNix", "Sprachnachricht", "AxCap_Links", "")), GetSetting("SollaNix", "Sprachnachricht", "AxCap_Links", ""), 414)
        y = IIf(IsNumeric(GetSetting("SollaNix", "Sprachnachricht", "AxCap_Oben", "")), GetSetting("SollaNix", "Sprachnachricht", "AxCap_Oben", ""), 26)
        Breite = IIf(IsNumeric(GetSetting("SollaNix", "Sprachnachricht", "AxCap_Breite", "")), GetSetting("SollaNix", "Sprachnachricht", "AxCap_Breite", ""), 220)
        Hoehe = IIf(IsNumeric(GetSetting("SollaNix", "Sprachnachricht", "AxCap_Hoehe", "")), GetSetting("SollaNix", "Sprachnachricht", "AxCap_Hoehe", ""), 175)

        AxAudioCapture1.SetWaveWndPos(x, y, Breite, Hoehe)

        ' Recording continues until Stop_Btn_Click calls Stop on the same control.
        AxAudioCapture1.Start()

    End Sub


    ''' <summary>
    ''' Startup sequence. It reads the language and mail mode, checks the Outlook state the chosen
    ''' mode needs, and sets the recording folder. It then runs either the demo licence path or the
    ''' .inf licence path. Last, it fills the form's defaults, the device lists and the level range.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim TS_Register_Var As String
        Dim Check_Lizenz_Var As String
        Dim i As Integer
        Dim Check_Reg_Var As Boolean
        Dim Output_MP3 As Boolean

        ' Liz_Mode must be "Vollversion" before Write_TS_Create_Demo_Reg and Read_Demo_Code run.
        ' Both create demo settings and show the near-expiry warning only in that mode.
        Liz_Mode = "Vollversion"
        If Msg_Var Then MsgBox("SollaNix-Voicemail wird gestartet", MsgBoxStyle.Information)

        ' Stored mail type, normally "Neu" or "Antworten"; the reading-pane check below may
        ' replace it.
        Mail_Type_Var = GetSetting("SollaNix", "Sprachnachricht", "Mail_Type", "") ' Get Outlook account: New or Reply?
        Msg_Var = False

        objOL = CreateObject("Outlook.Application")

        ' The install path must be read before Check_Exist_Inf_File, which builds the .inf path
        ' from it.
        Inst_Path_Val = GetSetting("SollaNix", "Sprachnachricht", "Install_Pfad", "")

        ' Besides returning whether the file exists, this call stores the .inf path in
        ' TSV_Path_Filename_Inf_Var, which Check_Inf_Code_Data reads.
        MyGlobals.Check_Exist_Inf_File_Var = Check_Exist_Inf_File()

        Sprache_Val = GetSetting("SollaNix", "Sprachnachricht", "Sprache", "")
        Inst_Path_Val = GetSetting("SollaNix", "Sprachnachricht", "Install_Pfad", "")
        Akt_Year_Var = Microsoft.VisualBasic.DateAndTime.Year(Date.Now)
        TSV_Path_Filename_Inf_Var = Inst_Path_Val & "\" & "VelneVio.inf"

        TSV_Path_Key_Var = Inst_Path_Val & "\"
        TSV_Filename_Key_Var = "VelneVio_Key_anfordern_" & Akt_Year_Var & ".txt"
        ' The key-request file lives in the install folder under a name that includes the current
        ' year. Msg_Voicemail_Key_anfordern creates it only if that exact name does not exist yet.
        TSV_Path_Filename_Key_Var = TSV_Path_Key_Var & TSV_Filename_Key_Var

        ' Label-Texte einstellen

        Betreff_Txt.Text = IIf(Sprache_Val = "English", "Subject", "Betreff")

        'TS - Mail-Type
        Try

            ' Reading_Pane
            If Not (objOL.ActiveExplorer.ActiveInlineResponse Is Nothing) Then
                ' An inline reply in the reading pane overrides the stored mail type. If Outlook
                ' has no active explorer the access throws, the exception is only written to the
                ' console, and the stored type stays.
                Mail_Type_Var = "Reading_Pane"
            End If
        Catch ex As Exception
            ' Exception-Handling
            Console.WriteLine("Exception caught!")
        Finally
            Console.WriteLine("Finally block")
        End Try


        ' Reply mode needs an open inspector, because Send writes into
        ' ActiveInspector.CurrentItem. Without one the user is told and the application exits.
        If Mail_Type_Var = "Antworten" Then
            Try

                ' Antworten
                If Not (objOL.ActiveInspector Is Nothing) Then
                Else
                    ' Error-Define:

                    If Sprache_Val = "English" Then
                        MsgBox("No reply email address could be found." & vbCr & vbCr _
                                & "The program can no longer be executed. ", MsgBoxStyle.Critical)
                    Else
                        MsgBox("Es konnte keine Antwort-Mailadresse gefunden werden." & vbCr & vbCr _
                                  & "Das Sprachprogramm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Information)
                    End If
                    ' Exit Sub skips the licence checks and the form setup below.
                    Application.Exit()
                    Exit Sub
                End If

            Catch ex As Exception
                ' Exception-Handling
                Console.WriteLine("Exception caught!")
            Finally
                Console.WriteLine("Finally block")
            End Try

        End If


        'TS - OL - Datenpfad prüfen und ggf. Pfadangaben ändern:
        Source_Path = System.IO.Path.GetTempPath
        ' Recordings go to the temp folder returned by Path.GetTempPath unless one of the exact
        ' paths below matches.
        Console.WriteLine(Source_Path)
        If Source_Path = "C:\SollaNix_T1\CYVIZO\VB_Programme_von_Lap_RC_DO02\Dot_Net\TS_OL_Sprachnachricht\TS_Sprachnachricht\bin\Debug" Then
            Source_Path = "C:\SollaNix\Sprachnachrichten"
        ElseIf Source_Path = "C:\SollaNix_T1\CYVIZO\VB_Programme_von_Lap_RC_DO02\Dot_Net\TS_OL_Sprachnachricht_neu\TS_Sprachnachricht\bin\Debug" Then
            Source_Path = "C:\SollaNix\Sprachnachrichten"

        End If

        ' These branches only produce diagnostic messages when Msg_Var is True.
        If MyGlobals.Check_Exist_Inf_File_Var Then
            If Msg_Var Then MsgBox("VelneVio.inf ist vorhanden!")
        Else
            If Msg_Var Then MsgBox("VelneVio.inf ist nicht vorhanden!")
        End If

        ' Check_exist_inf_File:
        If Not MyGlobals.Check_Exist_Inf_File_Var Then
            ' Ablauf, falls kein inf-File vorhanden ist (Demo-Version)

            Demo_Label_Txt.Visible = True
            ' Demo path. An empty Lizenz setting is set to "Demo", and an existing value is left
            ' alone. GetSetting returns a String, never DBNull, so only the length test decides.
            Check_Lizenz_Var = GetSetting("SollaNix", "Sprachnachricht", "Lizenz", "")

            If IsDBNull(Check_Lizenz_Var) Or Len(Check_Lizenz_Var) <= 0 Then
                ' Keine Lizenz-Daten vorhanden, als Demo-Version installieren
                If Msg_Var Then MsgBox("Kein Lizenzeintrag vorhanden!")
                SaveSetting("SollaNix", "Sprachnachricht", "Lizenz", "Demo")
            Else
                If Msg_Var Then MsgBox("Check_Lizenz: " & Check_Lizenz_Var)
            End If


            ' Whether ID_1 already existed is captured before Write_TS_Create_Demo_Reg can create
            ' it. This value decides below whether the current start counts as a first run.
            TS_Register_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_1", "null")
            If TS_Register_Var = "null" Or IsNothing(TS_Register_Var) Then
                Check_Reg_Var = False
            Else
                Check_Reg_Var = True
            End If
            ' TS -- Write Demo-Reg:
            Msg_Var = False
            ' Writing must come first, so that Read_Demo_Code finds ID_1 and ID_2 together with
            ' their matching Ind_3 and Ind_4 copies even on a first run.
            Write_TS_Create_Demo_Reg(SystemSerialNumber())

            ' TS -- Read Demo-Reg:
            Read_Demo_Code()


            ' Only see message, if not exist regitry data:
            If Check_Reg_Var = False Then

                ' On a first run only, with the registry values just created, the user gets the
                ' installation message and the application exits. The next start finds ID_1 and
                ' goes straight to the demo check.
                If Sprache_Val = "English" Then
                    MsgBox("The installation of SollaNix-Voicemail has been completed successfully." & vbCr & vbCr _
                                & "Please restart Outlook.", MsgBoxStyle.Information)
                Else
                    MsgBox("Die Installation von SollaNix-Voicemail wurde erfolgreich beendet." & vbCr & vbCr _
                                 & "Bitte starten Sie Outlook neu.", MsgBoxStyle.Information)
                End If
                Application.Exit()

            End If

        ElseIf MyGlobals.Check_Exist_Inf_File_Var Then

            ' Licensed path: the .inf contents are checked first, and only then is a missing or
            ' "Demo" licence setting raised to "Vollversion".
            Demo_Label_Txt.Visible = False

            Check_Inf_Code_Data()

            Check_Lizenz_Var = GetSetting("SollaNix", "Sprachnachricht", "Lizenz", "")


            ' Any existing value other than "Demo" is kept unchanged.
            If IsDBNull(Check_Lizenz_Var) Or Len(Check_Lizenz_Var) <= 0 Or Check_Lizenz_Var = "Demo" Then
                ' Keine Lizenz-Daten vorhanden
                If Msg_Var Then MsgBox("Kein Lizenzeintrag vorhanden oder vorher Demomodus")
                SaveSetting("SollaNix", "Sprachnachricht", "Lizenz", "Vollversion")

            Else
                If Msg_Var Then MsgBox("Check_Lizenz: " & Check_Lizenz_Var)
            End If

        End If
        ' Ende Check_exist_inf_File
        ' +++++++++++++++++++++++++++++++++++++++++++++++++++++

        Send_Mail_Btn.Enabled = False
        ' Send stays disabled until Stop is pressed, and Stop stays disabled until Start is
        ' pressed.
        Stop_Btn.Enabled = False

        ' Standardwerte eintragen:
        Betreff_Ctrl.Text = GetSetting("SollaNix", "Sprachnachricht", "Betreff", "")
        ' Optwma_CheckedChanged stores the text "True" or "False", which is converted to Boolean
        ' here. A missing setting defaults to MP3.
        Output_MP3 = GetSetting("SollaNix", "Sprachnachricht", "Output_MP3", "True")
        If Output_MP3 Then
            optMP3.Checked = True
            Optwma.Checked = False
        Else
            optMP3.Checked = False
            Optwma.Checked = True
        End If

        ' list available devices and inputpins
        ' Audio Device:
        For i = 0 To AxAudioCapture1.AudioDevices.Count - 1
            ' The combo lists mirror the control's device and input-pin collections by index.
            ' Start_Btn_Click uses only the device index.
            cboaudiodevice.Items.Add(AxAudioCapture1.AudioDevices.FindDeviceName(i))
        Next
        If cboaudiodevice.Items.Count > 0 Then cboaudiodevice.SelectedIndex = 0

        'ListAudioInputPins
        For i = 0 To AxAudioCapture1.AudioInputPins.Count - 1
            cboaudioinput.Items.Add(AxAudioCapture1.AudioInputPins.FindInputPinName(i))
        Next
        If cboaudioinput.Items.Count > 0 Then cboaudioinput.SelectedIndex = 0

        'Record Level
        TrackBar2.Minimum = 0
        ' The 0 to 10 range matches the 0.1 factor applied in Start_Btn_Click.
        TrackBar2.Maximum = 10
        'Set default value
        TrackBar2.Value = 10

    End Sub

    ''' <summary>
    ''' Stops the capture and only now enables Send, so attaching always follows a Start and a Stop.
    ''' </summary>
    Private Sub Stop_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stop_Btn.Click

        AxAudioCapture1.Stop()
        Send_Mail_Btn.Enabled = True

    End Sub


    ''' <summary>
    ''' Attaches the recording according to Mail_Type_Var, stores the language and last-message
    ''' settings, then closes the form. Body text of one character or less counts as empty.
    ''' </summary>
    Private Sub Send_Mail_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Send_Mail_Btn.Click

        Dim My_Text As String

        If Mail_Type_Var = "Neu" Then

            Call Create_New_Mail()

        ElseIf Mail_Type_Var = "Antworten" Then
            ' In reply mode the body of the open item is replaced by My_Text, not appended to, and
            ' the recording is added as an attachment.
            My_Text = IIf(Len(Mail_Text_Ctrl.Text) > 1, Mail_Text_Ctrl.Text, "")

            objOL.ActiveInspector.CurrentItem.Body = My_Text
            objOL.ActiveInspector.CurrentItem.Attachments.Add(Save_Path_File_Var)

        ElseIf Mail_Type_Var = "Reading_Pane" Then
            My_Text = IIf(Len(Mail_Text_Ctrl.Text) > 1, Mail_Text_Ctrl.Text, "")

            ' The inline reply in the reading pane is handled the same way: the body is replaced
            ' and the file is attached.
            objOL.ActiveExplorer.ActiveInlineResponse.Body = My_Text
            objOL.ActiveExplorer.ActiveInlineResponse.Attachments.Add(Save_Path_File_Var)

        End If
        ' Writes the language back, using "Deutsch" when no setting exists, so later starts always
        ' find a value.
        SaveSetting("SollaNix", "Sprachnachricht", "Sprache", GetSetting("SollaNix", "Sprachnachricht", "Sprache", "Deutsch"))
        SaveSetting("SollaNix", "Sprachnachricht", "Letzte Sprachnachricht", Save_Path_File_Var)
        ' This assigns to the module-level Msg_Var in MyGlobals, not to this form's Boolean field
        ' of the same name.
        MyGlobals.Msg_Var = "Die Sprachnachricht wurde der Mail erfolgreich zugefügt" & vbCrLf & vbCrLf & "Pfad: " & Save_Path_File_Var
        Me.Close()
    End Sub


    Private Sub Open_Form_Konfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_Form_Konfig.Click
        ' Opens the configuration form without blocking this one.
        Konfiguration.Show()
    End Sub

#Region "TS: Write Demo-Reg"

    ''' <summary>
    ''' Reads the serial numbers of all base boards over WMI and joins them with ", ". Each number
    ''' is prefixed with ", " and the first two characters are removed at the end, so boards "A" and
    ''' "B" give "A, B" and no boards give an empty string. The .inf second line must decode to
    ''' exactly this text.
    ''' </summary>
    Private Function SystemSerialNumber() As String
        Dim objWMIService As Object
        Dim str As String = ""

        objWMIService = GetObject("WinMgmts:")

        Dim items As Object
        items = objWMIService.InstancesOf("Win32_BaseBoard")

        Dim item As Object
        For Each item In items
            str = str & ", " & item.SerialNumber
        Next
        If str.Length > 0 Then str = str.Substring(2)
        Return str

    End Function

    'TS - Demo-Version -  Reg-Daten erstellen
    Public Sub Write_TS_Create_Demo_Reg(ByVal Ser_Nr_Var As String)
        ' Builds two 8-character codes: today's date shifted by 4 and the date 31 days ahead
        ' shifted by 3. When ID_1 is absent it writes them to ID_1 and ID_2 in the registry key
        ' below. In full-version mode it also writes Ind_2 to Ind_4 to the settings, and
        ' Read_Demo_Code later requires the pairs to match.
        Dim Befehl_Var As String
        Dim Befehl_ASCII_Var As String
        Dim Ser_Nr_Inst_Var As String
        Dim Char_Count_Var As Integer
        Dim Reg_Value_Var As String
        Dim Check_Reg_Var As Boolean
        ' Datum
        Dim Dat_Now_Var As Date
        Dim Dat_Demo_Var As Date
        Dim Day_Date_Inst_Dat_Var As String
        Dim Code_Day_Date_Inst_Dat_Var As String
        Dim Month_Date_Inst_Dat_Var As String
        Dim Code_Month_Date_Inst_Dat_Var As String
        Dim Year_Date_Inst_Dat_Var As String
        Dim Code_Year_Date_Inst_Dat_Var As String
        Dim Ges_Code_Inst_Dat_Var As String
        ' Datum +31
        Dim Day_Date_Demo_Var As String
        Dim Code_Day_Date_Demo_Var As String
        Dim Month_Date_Demo_Var As String
        Dim Code_Month_Date_Demo_Var As String
        Dim Year_Date_Demo_Var As String
        Dim Code_Year_Date_Demo_Var As String
        Dim Ges_Code_Demo_Var As String

        Dat_Now_Var = Date.Today

        ' Tages-Code:
        Day_Date_Inst_Dat_Var = Microsoft.VisualBasic.DateAndTime.Day(Date.Today)

        ' A single-digit day gets a "D" prefix so every part has a fixed width: day 7 becomes
        ' "D7", day 17 stays "17". Read_Code later reads positions 1 to 2, and Replace turns the
        ' "D" back into "0".
        If Len(Day_Date_Inst_Dat_Var) = 1 Then
            Day_Date_Inst_Dat_Var = "D" & Day_Date_Inst_Dat_Var
        End If

        ' Shift by 4: "D7" becomes "H;" because 'D' (68) plus 4 is 72 ('H') and '7' (55) plus 4 is
        ' 59 (';').
        Code_Day_Date_Inst_Dat_Var = Get_Change_Code(Day_Date_Inst_Dat_Var, 4)

        ' Monats-Code:
        Month_Date_Inst_Dat_Var = Microsoft.VisualBasic.DateAndTime.Month(Date.Today)

        ' The month follows the same rule: month 3 becomes "M3" and is read back as "03".
        If Len(Month_Date_Inst_Dat_Var) = 1 Then
            Month_Date_Inst_Dat_Var = "M" & Month_Date_Inst_Dat_Var
        End If

        Code_Month_Date_Inst_Dat_Var = Get_Change_Code(Month_Date_Inst_Dat_Var, 4)

        ' Jahres-Code:
        Year_Date_Inst_Dat_Var = Microsoft.VisualBasic.DateAndTime.Year(Date.Today)
        ' A four-digit year never has length 1, so it stays four characters and fills positions 5
        ' to 8.
        If Len(Year_Date_Inst_Dat_Var) = 1 Then
            Year_Date_Inst_Dat_Var = "Y" & Year_Date_Inst_Dat_Var
        End If

        Code_Year_Date_Inst_Dat_Var = Get_Change_Code(Year_Date_Inst_Dat_Var, 4)

        ' Layout: 2 characters for the day, 2 for the month and 4 for the year, 8 in all. This
        ' matches the ranges 1-2, 3-4 and 5-8 that Read_Demo_Code decodes.
        Ges_Code_Inst_Dat_Var = Code_Day_Date_Inst_Dat_Var & Code_Month_Date_Inst_Dat_Var & Code_Year_Date_Inst_Dat_Var

        If Msg_Var Then MsgBox("Dat_Now_Var: " & Dat_Now_Var & vbCr & _
                                 "Day_Date_Inst_Dat_Var: " & Day_Date_Inst_Dat_Var & vbCr & _
                                 "Code_Day_Date_Inst_Dat_Var: " & Code_Day_Date_Inst_Dat_Var & vbCr & _
                                 "Month_Date_Inst_Dat_Var: " & Month_Date_Inst_Dat_Var & vbCr & _
                                 "Code_Month_Date_Inst_Dat_Var: " & Code_Month_Date_Inst_Dat_Var & vbCr & _
                                 "Year_Date_Inst_Dat_Var: " & Year_Date_Inst_Dat_Var & vbCr & _
                                 "Code_Year_Date_Inst_Dat_Var: " & Code_Year_Date_Inst_Dat_Var & vbCr & vbCr & _
                                 "Ges_Code_Inst_Dat_Var: " & Ges_Code_Inst_Dat_Var)

        ' + + + + + + + + + + + + + + + + + + + + + + + + + + + + + + +
        ' TS - Soll-Datum errechnen (Aktuelles Datum + 31)
        Dat_Demo_Var = DateAdd(DateInterval.Day, 31, Dat_Now_Var)

        ' Tages-Code: Demo-Code
        Day_Date_Demo_Var = Microsoft.VisualBasic.DateAndTime.Day(Dat_Demo_Var)
        ' The demo end date is today plus 31 days; day 7 of month 3 becomes day 7 of month 4,
        ' since month 3 has 31 days. Its parts use the same prefixes but a shift of 3, which
        ' Read_Demo_Code removes with 3.
        If Len(Day_Date_Demo_Var) = 1 Then
            Day_Date_Demo_Var = "D" & Day_Date_Demo_Var
        End If

        Code_Day_Date_Demo_Var = Get_Change_Code(Day_Date_Demo_Var, 3)

        ' Monats-Code: Demo-Code
        Month_Date_Demo_Var = Microsoft.VisualBasic.DateAndTime.Month(Dat_Demo_Var)
        If Len(Month_Date_Demo_Var) = 1 Then
            Month_Date_Demo_Var = "M" & Month_Date_Demo_Var
        End If

        Code_Month_Date_Demo_Var = Get_Change_Code(Month_Date_Demo_Var, 3)

        ' Jahres-Code: Demo-Code
        Year_Date_Demo_Var = Microsoft.VisualBasic.DateAndTime.Year(Dat_Demo_Var)
        If Len(Year_Date_Demo_Var) = 1 Then
            Year_Date_Demo_Var = "Y" & Year_Date_Demo_Var
        End If

        Code_Year_Date_Demo_Var = Get_Change_Code(Year_Date_Demo_Var, 3)

        Ges_Code_Demo_Var = Code_Day_Date_Demo_Var & Code_Month_Date_Demo_Var & Code_Year_Date_Demo_Var ' Code-Dat-Akt


        If Msg_Var Then MsgBox("Date_Demo_Var: " & Dat_Demo_Var & vbCr & _
                                 "Day_Date_Demo_Var: " & Day_Date_Demo_Var & vbCr & _
                                 "Code_Day_Date_Demo_Var: " & Code_Day_Date_Demo_Var & vbCr & _
                                 "Month_Date_Demo_Var: " & Month_Date_Demo_Var & vbCr & _
                                 "Code_Month_Date_Demo_Var: " & Code_Month_Date_Demo_Var & vbCr & _
                                 "Year_Date_Demo_Var: " & Year_Date_Demo_Var & vbCr & _
                                 "Code_Year_Date_Demo_Var: " & Code_Year_Date_Demo_Var & vbCr & vbCr & _
                                 "Ges_Code_Demo_Var: " & Ges_Code_Demo_Var)
        ''======================================================
        'Read Reg-Data: VelneVio:

        ' Check_anz_reg_Entries_Variable:
        Reg_Value_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_1", "null")
        ' An existing ID_1 is never overwritten, so the demo dates stay fixed to the first run.
        If Reg_Value_Var = "null" Or IsNothing(Reg_Value_Var) Then

            Check_Reg_Var = False
            If Msg_Var Then MsgBox("Reg-Eintrag ist nicht vorhanden - wird erstellt!")

            ' The registry pair is written here; the matching copies in the settings are written
            ' further down, and only in full-version mode.
            SetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_1", Ges_Code_Inst_Dat_Var)
            SetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_2", Ges_Code_Demo_Var)

        Else
            Check_Reg_Var = True
            If Msg_Var Then MsgBox("Reg-Werte vorhanden:" & vbCr & _
                                   "ID 1: " & Reg_Value_Var & vbCr & _
                                   "ID 2: " + GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID2", "null"))


        End If
        If Msg_Var Then MsgBox("Check_Reg_Var: " & Reg_Value_Var)

        ' ===========================================================================================
        'TS - Lizenzzeit prüfen: Bestimmen der Charakter:

        ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Ser_Nr_Inst_Var = ""
        ' Each serial character is shifted by 3, so "A1" becomes "D4". The result is stored only
        ' in Ind_2.
        For Char_Count_Var = 1 To Len(Ser_Nr_Var)
            Befehl_Var = Mid(Ser_Nr_Var, Char_Count_Var, 1)

            Befehl_ASCII_Var = Asc(Befehl_Var)

            ' Encoding-Teil hinzufügen
            Ser_Nr_Inst_Var = Ser_Nr_Inst_Var & Chr(Befehl_ASCII_Var + 3)

        Next Char_Count_Var

        ' Check_anz_reg_Entries_Variable:
        If Check_Reg_Var = False Then
            ' NEUE Werte erzeugen
            If Liz_Mode = "Vollversion" Then
                ' Reached only when ID_1 was absent before this call and Liz_Mode is
                ' "Vollversion", which Form1_Load sets first.
                SaveSetting("SollaNix", "Sprachnachricht", "Ind_1", "Vollversion")

                ' :::::::::::::::::::
                ' VelneVio
                ' :::::::::::::::::::
                If Sprache_Val = "English" Then
                    MsgBox("The required license key for your full version has just been created." & vbCr & vbCr _
                            & "Please send the newly created file >" & TSV_Filename_Key_Var & "<" & vbCr _
                            & "in the current path >" & TSV_Path_Key_Var & "<" & vbCr & vbCr _
                            & "to >info@mailrecorder.example< " & vbCr & vbCr _
                            & "Afterwards you will receive the license key for the full version of >Sollanix-Voicemail<." & vbCr & vbCr _
                            & "Note: You can now work with the fully functional demo version 31 days without the license key.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
                Else
                    MsgBox("Der erforderliche Lizenzkey für Ihre Vollversion wurde gerade erstellt." & vbCr & vbCr & vbCr _
                            & "Bitte senden Sie die neu erzeugte Datei >" & TSV_Filename_Key_Var & "<" & vbCr _
                            & "im aktuellen Pfad >" & TSV_Path_Key_Var & "<" & vbCr & vbCr _
                            & "an >info@mailrecorder.example< " & vbCr & vbCr _
                            & "Sie erhalten im Anschluß den Lizenz-Key für die Vollversion von >SollaNix-Voicemail<." & vbCr & vbCr _
                            & "HINWEIS: Sie können jetzt noch mit der vollfunktionsfähigen Demo-Version 31 Tage ohne den Lizenz-Key arbeiten.", MsgBoxStyle.Information, "SollaNix-Voicemail")
                End If
                '===========================================================================================================================


                SaveSetting("SollaNix", "Sprachnachricht", "Ind_2", Ser_Nr_Inst_Var)
                ' Ind_3 and Ind_4 mirror ID_1 and ID_2. Read_Demo_Code exits the application when
                ' either pair differs.
                SaveSetting("SollaNix", "Sprachnachricht", "Ind_3", Ges_Code_Inst_Dat_Var)
                ' TS: Ges_Code_Demo_Var: +31 Tage in Code-Wert ascii
                SaveSetting("SollaNix", "Sprachnachricht", "Ind_4", Ges_Code_Demo_Var)

            End If
        End If

    End Sub

#End Region

#Region "Read and Write Code_Value"

    ''' <summary>
    ''' Adds Diff_ASC_Var to each character code and returns the joined result. With a shift of 4,
    ''' "D7" gives "H;", and an empty input gives an empty result. Read_Code with the same shift
    ''' reverses it.
    ''' </summary>
    Public Function Get_Change_Code(ByVal Get_Code As String, ByVal Diff_ASC_Var As Single) As String
        Dim Get_Char As String
        Dim Char_Count_Var As Integer
        Dim Get_ASC_Value As Integer

        Get_Change_Code = ""

        For Char_Count_Var = 1 To Len(Get_Code)
            Get_Char = Mid(Get_Code, Char_Count_Var, 1)

            Get_ASC_Value = Asc(Get_Char)

            Get_Change_Code = Get_Change_Code & Chr(Get_ASC_Value + Diff_ASC_Var)

        Next Char_Count_Var

    End Function

    Public Function Get_Sum_ASC_Values(ByVal ASC_Value As String) As Integer
        Dim i As Object
        Get_Sum_ASC_Values = 0
        If Not IsDBNull(ASC_Value) And Len(ASC_Value) > 0 Then
            For i = 1 To Len(ASC_Value)
                Get_Sum_ASC_Values = Get_Sum_ASC_Values + (Asc(Mid(ASC_Value, i, 1)))
            Next
        End If
    End Function

    ''' <summary>
    ''' Writes the key-request file once. If the file is absent it writes two lines, "Code 1: " with
    ''' the year shifted by 4 and "Code 2: " with the board serial shifted by 4, then tells the user
    ''' its location. If the file exists it only tells the user so.
    ''' </summary>
    Public Sub Msg_Voicemail_Key_anfordern()

        If Not File.Exists(TSV_Path_Filename_Key_Var) Then
            ' TS: Write VelneVio_Key_anfordern-File

            If Msg_Var Then MsgBox("SystemSerialNumber: " & SystemSerialNumber() & vbCr & vbCr _
                                       & "Code: " & Get_Change_Code(SystemSerialNumber, 4))
            ' Append mode, but this line is reached only when the file does not exist, so the file
            ' starts with exactly these two lines.
            Using sw As StreamWriter = New StreamWriter(TSV_Path_Filename_Key_Var, True)
                sw.WriteLine("Code 1: " & Get_Change_Code(Microsoft.VisualBasic.DateAndTime.Year(Date.Now), 4))
                sw.WriteLine("Code 2: " & Get_Change_Code(SystemSerialNumber, 4))
            End Using
            If Sprache_Val = "English" Then
                MsgBox("The Key-data file for the SollaNix-Program " & vbCr _
                    & ">Creation of voice messages in MS-Outlook<" & vbCr _
                    & "(SollaNix-Voicemail) was not available and has now been created." & vbCr & vbCr _
                       & "Please send the newly created file >" & TSV_Filename_Key_Var & "<" & vbCr _
                       & "in the current path >" & TSV_Path_Key_Var & "<" & vbCr & vbCr _
                       & "to >info@mailrecorder.example< " & vbCr & vbCr _
                       & "Afterwards you will receive the license key for the program >SollaNix-Voicemail<.", MsgBoxStyle.Information, "SollaNix-Voicemail")
            Else
                MsgBox("Die Key-Datei für das SollaNix-Programm " & vbCr _
                    & ">Erstellen von Sprachnachrichten in MS-Outlook<" & vbCr _
                    & "(SollaNix-Voicemail) war nicht vorhanden und ist jetzt neu erzeugt worden." & vbCr & vbCr _
                       & "Bitte senden Sie die neu erzeugte Datei >" & TSV_Filename_Key_Var & "<" & vbCr _
                       & "im aktuellen Pfad >" & TSV_Path_Key_Var & "<" & vbCr & vbCr _
                       & "an >info@mailrecorder.example< " & vbCr & vbCr _
                       & "Sie erhalten im Anschluß den Lizenz-Key für das Programm >SollaNix-Voicemail<.", MsgBoxStyle.Information, "SollaNix-Voicemail")
            End If
        Else
            If Sprache_Val = "English" Then
                MsgBox("The license required for the order:" & vbCr & vbCr _
                   & "" & TSV_Path_Filename_Key_Var & "" & vbCr & vbCr _
                            & "is already available and cannot be generated again." & vbCr & vbCr _
                            & "Send an email with the existing license key to >info@mailrecorder.example<", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            Else
                MsgBox("Der für die Bestellung erforderliche Lizenzkey:" & vbCr & vbCr _
                   & "" & TSV_Path_Filename_Key_Var & "" & vbCr & vbCr _
                            & "ist bereist vorhanden und kann nicht noch einmal erzeugt werden." & vbCr & vbCr _
                            & "Senden Sie eine Mail mit dem bereits vorhandenen Lizenzkey an >info@mailrecorder.example<", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            End If
        End If

    End Sub


    ''' <summary>
    ''' Reverses Get_Change_Code for characters Start to End inclusive by subtracting the shift; an
    ''' End of 999 means up to the last character. For example, "H;" with shift 4 over 1 to 2 gives
    ''' "D7". An End past the text makes Mid return "" and Asc throw, so callers pass codes at least
    ''' as long as the range.
    ''' </summary>
    Public Function Read_Code(ByVal Get_Code_Id As String, ByVal Diff_ASC_Var As Single, ByVal Start_Char_Var As Single, ByVal Ende_Char_Var As Single) As String
        Dim Get_Char As String
        Dim Char_Count_Var As Integer
        Dim Get_ASC_Value As Integer
        Dim Get_Code_Var As String
        Read_Code = ""

        Get_Code_Var = Get_Code_Id
        If Ende_Char_Var = 999 Then Ende_Char_Var = Len(Get_Code_Var)

        For Char_Count_Var = Start_Char_Var To Ende_Char_Var
            Get_Char = Mid(Get_Code_Var, Char_Count_Var, 1)

            Get_ASC_Value = Asc(Get_Char)

            Read_Code = Read_Code & Chr(Get_ASC_Value - Diff_ASC_Var)

        Next Char_Count_Var

    End Function


    ''' <summary>
    ''' Demo check. Both registry codes must equal their settings copies, or the application exits.
    ''' It decodes the install date from ID_1 (shift 4) and the end date from ID_2 (shift 3), then
    ''' counts the days left. It warns near the end, stops the program once expired, and otherwise
    ''' shows the days left.
    ''' </summary>
    Private Sub Read_Demo_Code()
        Dim Check_Reg_Var As String
        Dim Describe_Key_Var As String
        Dim Check_Ind_Var, Check_Ind_Reg_Ges As String

        Check_Reg_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_1", "null")
        Describe_Key_Var = GetSetting("SollaNix", "Sprachnachricht", "Ind_3", "")

        Check_Ind_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_2", "null")
        Check_Ind_Reg_Ges = GetSetting("SollaNix", "Sprachnachricht", "Ind_4", "")

        ' Diagnostic display of both registry values and their settings copies.
        If Msg_Var Then MsgBox("Code_Key_1_1: " & Check_Reg_Var & vbCr & _
                               "Code_Key_1_2: " & Describe_Key_Var & vbCr & _
                               "Code_Key_2_1: " & Check_Ind_Var & vbCr & _
                               "Code_Key_2_2: " & Check_Ind_Reg_Ges)
        ' + + + + + + + + + + + +
        ' ERROR-MSG_OUT:
        ' Ende ID fehlerhaft
        If Not Check_Reg_Var = Describe_Key_Var Or Not Check_Ind_Var = Check_Ind_Reg_Ges Then
            ' Error-Define:
            If Sprache_Val = "English" Then
                MsgBox("There are problems with the registry of program. Please contact support (support@mailrecorder.example)." & vbCr & vbCr _
                       & "The program can no longer be executed. ", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            Else
                MsgBox("Es gibt Probleme mit der Registrierung des Programms. Bitte melden Sie sich beim Support (support@mailrecorder.example)." & vbCr & vbCr _
                   & "Das Programm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            End If
            Application.Exit()
        End If
        '==================================================================
        ' TS - get_Code_ID:

        ' TS: Read TS_Ind_Tag:
        Dim Read_Tag_Inst_Var, Check_Tag_Mod_Var As String
        Dim Month_Tag_Inst_Var, Check_Month_Mod_Var As String
        Dim Year_Tag_Inst_Var, Check_Year_Mod_Var As String
        Dim Date_Code_Cry_Var As Long
        Dim Date_Code_Enc_Var As Long
        Dim Day_Tag_Demo_Var, Check_Tag_Demo_Mod_Var As String
        Dim Month_Tag_Demo_Var, Check_Month_Tag_Demo_Mod_Var As String
        Dim Year_Tag_Demo_Var, Check_Year_Tag_Demo_Mod_Var As String
        Dim Date_Code_Cry_Demo_Var As Long
        Dim Date_Code_Enc_Demo_Var As Long

        Dim Date_Ins_Var, Date_Dem_Var As DateTime
        Dim Date_diff_Var As VariantType


        ' TS - Lizenzzeit auslesen
        Read_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 1, 2)
        ' "H;" decodes to "D7", which becomes "07" and then 7 by CInt; the prefix turns into a
        ' leading zero.
        Check_Tag_Mod_Var = Replace(Read_Tag_Inst_Var, "D", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Month_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 3, 4)
        Check_Month_Mod_Var = Replace(Month_Tag_Inst_Var, "M", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Year_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 5, 8)
        Check_Year_Mod_Var = Replace(Year_Tag_Inst_Var, "Y", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        ' Year, month and day digits joined, for example the year followed by "03" and "07", and
        ' converted to Long. The value is used only in the diagnostic message.
        Date_Code_Cry_Var = Check_Year_Mod_Var & Check_Month_Mod_Var & Check_Tag_Mod_Var
        Date_Code_Enc_Var = Date_Code_Cry_Var

        Dim Year_Act_Var As Integer = CInt(Check_Year_Mod_Var)
        Dim Month_Act_Var As Integer = CInt(Check_Month_Mod_Var)
        Dim Day_Act_Var As Integer = CInt(Check_Tag_Mod_Var)

        ' + + + + + + + + + + + + + + + +
        ' TS - Lizenzzeit auslesen: Demo
        Day_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 1, 2)
        Check_Tag_Demo_Mod_Var = Replace(Day_Tag_Demo_Var, "D", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Month_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 3, 4)
        Check_Month_Tag_Demo_Mod_Var = Replace(Month_Tag_Demo_Var, "M", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Year_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 5, 8)
        Check_Year_Tag_Demo_Mod_Var = Replace(Year_Tag_Demo_Var, "Y", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Date_Code_Cry_Demo_Var = Check_Year_Tag_Demo_Mod_Var & Check_Month_Tag_Demo_Mod_Var & Check_Tag_Demo_Mod_Var
        Date_Code_Enc_Demo_Var = Date_Code_Cry_Demo_Var

        Dim Year_Demo_Var As Integer = CInt(Check_Year_Tag_Demo_Mod_Var)
        Dim Month_Demo_Var As Integer = CInt(Check_Month_Tag_Demo_Mod_Var)
        Dim Day_Demo_Var As Integer = CInt(Check_Tag_Demo_Mod_Var)

        ' New DateTime throws if a decoded part is out of range, for example month 13.
        Dim Install_Date As DateTime = New DateTime(Year_Act_Var, Month_Act_Var, Day_Act_Var)
        Dim Demo_Date As DateTime = New DateTime(Year_Demo_Var, Month_Demo_Var, Day_Demo_Var)

        ' Whole days from today to the demo end date: positive while time remains, 0 on the end
        ' day, negative afterwards. If the install was on day 7 of month 3, the end is day 7 of
        ' month 4, and sixteen days after install the value is 15.
        Date_diff_Var = DateAndTime.DateDiff("d", Today(), Demo_Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        If Msg_Var Then MsgBox("D_I: " & Check_Tag_Mod_Var & " | M_I: " & Check_Month_Mod_Var & " | Y_I: " & Check_Year_Mod_Var & vbCr & _
                                         "I_Date:" & Date_Ins_Var & vbCr & _
                                         "D_D: " & Check_Tag_Demo_Mod_Var & " | M_D: " & Check_Month_Tag_Demo_Mod_Var & " | Y_D: " & Check_Year_Tag_Demo_Mod_Var & vbCr & _
                                         "D_Date:" & Date_Dem_Var & vbCr & _
                                         "I_Date_Lng_Var:" & Date_Code_Cry_Var & vbCr & _
                                         "D_Date_Lng_Var:" & Date_Code_Cry_Demo_Var & vbCr & _
                                         "Date_Demo_Var:" & Demo_Date & vbCr & _
                                         "Date_Inst_Var:" & Install_Date & vbCr & _
                                         "Date_diff:" & Date_diff_Var)

        ' TS - Schlüssel altert: Bei 15 Tagen Optionsfeld anzeigen:
        If Liz_Mode = "Vollversion" Then

            ' In full-version mode the user is asked at exactly 15 days left and again at 5 or
            ' fewer; Yes creates the key-request file.
            If Date_diff_Var = 15 Or Date_diff_Var = Microsoft.VisualBasic.VariantType.Error Or Date_diff_Var <= 5 Then
                If Sprache_Val = "English" Then
                    Ant_Var = MsgBox("You can now use the demo version for " & Date_diff_Var & " days. Please remember to order a full version." & _
                         "Would you like to request a license now and create the necessary license key?", MsgBoxStyle.Exclamation, "SollaNix-Voicemail")
                Else
                    Ant_Var = MsgBox("Sie können die Demo-Version jetzt noch " & Date_diff_Var & " Tage nutzen. Bitte denken Sie daran eine Vollversion zu bestellen." & _
                                     vbCr & vbCr & _
                                      "Möchten Sie jetzt eine Lizenz anfordern und den dafür erforderlichen Lizenzkey erstellen?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
                End If
                If Ant_Var = 6 Then
                    Msg_Voicemail_Key_anfordern()
                End If
            End If
        End If

        ' At 0 days or fewer the demo is over: Yes runs the .inf check, and either way the
        ' application exits afterwards.
        If Date_diff_Var <= 0 Then
            If Sprache_Val = "English" Then
                Ant_Var = MsgBox("The demo time has expired. Please order a full version at info@mailrecorder.example." & vbCr & vbCr _
                 & "Would you Like to buy a license now?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")

            Else
                Ant_Var = MsgBox("Die Demo-Zeit ist abgelaufen. Bitte ordern Sie jetzt eine Vollversion." & vbCr & vbCr _
                             & "Möchten Sie jetzt eine Lizenz anfordern?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
            End If
            If Ant_Var = 6 Then

                Call Check_Inf_Code_Data()
            Else
                MsgBox("Das Programm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            End If
            Application.Exit()
        Else
            ' Otherwise the days left appear on the demo label, for example "Demo-Version noch 15
            ' Tage.".
            If Sprache_Val = "English" Then
                Demo_Label_Txt.Text = "Demo version still " & Date_diff_Var & " days."
            Else
                Demo_Label_Txt.Text = "Demo-Version noch " & Date_diff_Var & " Tage."
            End If
        End If


    End Sub

    ''' <summary>
    ''' Shows the remaining licence days only when the .inf file existed at startup; the number
    ''' comes from Check_Inf_Code_Data.
    ''' </summary>
    Private Sub TS_Label_Txt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_Label_Txt.DoubleClick

        ' Lizenz-Restzeit anzeigen
        If MyGlobals.Check_Exist_Inf_File_Var Then

            MsgBox("Die Lizenz steht noch " & Liz_Restzeit_Var & " Tage zur Verfügung.", MsgBoxStyle.Information, "SollaNix-Voicemail")


        End If


    End Sub

    ''' <summary>
    ''' Runs the same pair comparison and date decoding as Read_Demo_Code. It gives no near-expiry
    ''' warning, and it treats the demo as expired only below 0 days, so the end day itself still
    ''' counts as usable.
    ''' </summary>
    Private Sub Read_License_Code()
        Dim Check_Reg_Var As String
        Dim Describe_Key_Var As String
        Dim Check_Ind_Var, Check_Ind_Reg_Ges As String


        Check_Reg_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_1", "null")
        Describe_Key_Var = GetSetting("SollaNix", "Sprachnachricht", "Ind_3", "")

        Check_Ind_Var = GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO\", "ID_2", "null")
        Check_Ind_Reg_Ges = GetSetting("SollaNix", "Sprachnachricht", "Ind_4", "")

        If Msg_Var Then MsgBox("Code_Key_1_1: " & Check_Reg_Var & vbCr & _
                               "Code_Key_1_2: " & Describe_Key_Var & vbCr & _
                               "Code_Key_2_1: " & Check_Ind_Var & vbCr & _
                               "Code_Key_2_2: " & Check_Ind_Reg_Ges)
        ' + + + + + + + + + + + +
        ' ERROR-MSG_OUT:
        ' Ende ID fehlerhaft
        If Not Check_Reg_Var = Describe_Key_Var Or Not Check_Ind_Var = Check_Ind_Reg_Ges Then
            ' Error-Define:
            If Sprache_Val = "English" Then
                MsgBox("There are problems with the registry of program. Please contact support (support@mailrecorder.example)." & vbCr & vbCr _
                       & "The program can no longer be executed. ", MsgBoxStyle.Critical)
            Else
                MsgBox("Es gibt Probleme mit der Registrierungdes Programms. Bitte melden Sie sich beim Support (support@mailrecorder.example)." & vbCr & vbCr _
                       & "Das Programm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Critical)
            End If
            Application.Exit()
        End If
        '==================================================================
        ' TS - get_Code_ID:

        ' TS: Read TS_Ind_Tag:
        Dim Read_Tag_Inst_Var, Check_Tag_Mod_Var As String
        Dim Month_Tag_Inst_Var, Check_Month_Mod_Var As String
        Dim Year_Tag_Inst_Var, Check_Year_Mod_Var As String
        Dim Date_Code_Cry_Var As Long
        Dim Date_Code_Enc_Var As Long
        Dim Day_Tag_Demo_Var, Check_Tag_Demo_Mod_Var As String
        Dim Month_Tag_Demo_Var, Check_Month_Tag_Demo_Mod_Var As String
        Dim Year_Tag_Demo_Var, Check_Year_Tag_Demo_Mod_Var As String
        Dim Date_Code_Cry_Demo_Var As Long
        Dim Date_Code_Enc_Demo_Var As Long

        ' TS - Lizenzzeit auslesen
        Read_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 1, 2)
        Check_Tag_Mod_Var = Replace(Read_Tag_Inst_Var, "D", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Month_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 3, 4)
        Check_Month_Mod_Var = Replace(Month_Tag_Inst_Var, "M", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Year_Tag_Inst_Var = Read_Code(Check_Reg_Var, 4, 5, 8)
        Check_Year_Mod_Var = Replace(Year_Tag_Inst_Var, "Y", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Date_Code_Cry_Var = Check_Year_Mod_Var & Check_Month_Mod_Var & Check_Tag_Mod_Var

        Date_Code_Enc_Var = Date_Code_Cry_Var

        Dim Year_Act_Var As Integer = CInt(Check_Year_Mod_Var)
        Dim Month_Act_Var As Integer = CInt(Check_Month_Mod_Var)
        Dim Day_Act_Var As Integer = CInt(Check_Tag_Mod_Var)
        ' + + + + + + + + + + + + + + + +
        ' TS - Lizenzzeit auslesen: Demo
        Day_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 1, 2)
        Check_Tag_Demo_Mod_Var = Replace(Day_Tag_Demo_Var, "D", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2


        Month_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 3, 4)
        Check_Month_Tag_Demo_Mod_Var = Replace(Month_Tag_Demo_Var, "M", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Year_Tag_Demo_Var = Read_Code(Check_Ind_Var, 3, 5, 8)
        Check_Year_Tag_Demo_Mod_Var = Replace(Year_Tag_Demo_Var, "Y", "0") ' Read-Key für SollaNix-Voicemail Vers. 1.0.1.2

        Date_Code_Cry_Demo_Var = Check_Year_Tag_Demo_Mod_Var & Check_Month_Tag_Demo_Mod_Var & Check_Tag_Demo_Mod_Var

        Date_Code_Enc_Demo_Var = Date_Code_Cry_Demo_Var

        Dim Year_Demo_Var As Integer = CInt(Check_Year_Tag_Demo_Mod_Var)
        Dim Month_Demo_Var As Integer = CInt(Check_Month_Tag_Demo_Mod_Var)
        Dim Day_Demo_Var As Integer = CInt(Check_Tag_Demo_Mod_Var)

        Dim Date_Ins_Var, Date_Dem_Var As DateTime
        Dim Install_Date As DateTime = New DateTime(Year_Act_Var, Month_Act_Var, Day_Act_Var)
        Dim Demo_Date As DateTime = New DateTime(Year_Demo_Var, Month_Demo_Var, Day_Demo_Var)
        Dim Date_diff_Var As VariantType

        Date_diff_Var = DateAndTime.DateDiff("d", Today(), Demo_Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)


        ' Msg_Var is forced to False, so the diagnostic box below is not shown.
        Msg_Var = False
        If Msg_Var Then MsgBox("D_I: " & Check_Tag_Mod_Var & " | M_I: " & Check_Month_Mod_Var & " | Y_I: " & Check_Year_Mod_Var & vbCr & _
                                        "I_Date:" & Date_Ins_Var & vbCr & _
                                        "D_D: " & Check_Tag_Demo_Mod_Var & " | M_D: " & Check_Month_Tag_Demo_Mod_Var & " | Y_D: " & Check_Year_Tag_Demo_Mod_Var & vbCr & _
                                        "D_Date:" & Date_Dem_Var & vbCr & _
                                        "I_Date_Lng_Var:" & Date_Code_Cry_Var & vbCr & _
                                        "D_Date_Lng_Var:" & Date_Code_Cry_Demo_Var & vbCr & _
                                        "Date_Demo_Var:" & Demo_Date & vbCr & _
                                        "Date_Inst_Var:" & Install_Date & vbCr & _
                                        "Date_diff:" & Date_diff_Var)

        If Date_diff_Var < 0 Then

            If Sprache_Val = "English" Then
                Ant_Var = MsgBox("The demo time has expired. Please order a full version at info@mailrecorder.example." & vbCr & vbCr _
                 & "Would you Like to buy a license now?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")

            Else
                Ant_Var = MsgBox("Die Demo-Zeit ist abgelaufen. Bitte ordern Sie jetzt eine Vollversion." & vbCr & vbCr _
                             & "Möchten Sie jetzt eine Lizenz anfordern?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
            End If
            If Ant_Var = 6 Then
                ' Lizenzdaten erneut abfragen
                Call Check_Inf_Code_Data()
            Else
                MsgBox("Das Programm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Critical, "SollaNix-Voicemail")
            End If
            Application.Exit()
        Else
            If Sprache_Val = "English" Then
                Demo_Label_Txt.Text = "Demo version still " & Date_diff_Var & " days."
            Else
                Demo_Label_Txt.Text = "Demo-Version noch " & Date_diff_Var & " Tage."
            End If
        End If

    End Sub

#End Region

#Region "Prepare OL_Var and Msg_Var"

    ''' <summary>
    ''' Creates and shows a new Outlook mail, then fills in the subject and body and attaches
    ''' Save_Path_File_Var. Subject and body texts of one character or less become empty. The
    ''' Outlook references are released at the end.
    ''' </summary>
    Public Sub Create_New_Mail()
        Dim My_Text As String
        Dim My_Subject As String
        Dim GetCurrentMailItem As Object

        My_Subject = IIf(Len(Betreff_Ctrl.Text) > 1, Betreff_Ctrl.Text, "")

        My_Text = IIf(Len(Mail_Text_Ctrl.Text) > 1, Mail_Text_Ctrl.Text, "")

        objOL = CreateObject("Outlook.Application")
        objOL.Session.Logon()

        ' Item type 0 is an Outlook mail item.
        GetCurrentMailItem = objOL.CreateItem(0)

        GetCurrentMailItem.Display()

        GetCurrentMailItem.Subject = My_Subject
        GetCurrentMailItem.Body = My_Text

        GetCurrentMailItem.Attachments.Add(Save_Path_File_Var)

        objOL = Nothing
        GetCurrentMailItem = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' Opens the password-protected Access database on a network share and shows the row count of
    ''' the Lizenzen_Firma table.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim RS1 As New DataTable
        Dim Lizenz_Pfad As String
        Dim Quell_Befehl_Sum_Anz As String
        Dim Sum_Liz_Var As String

        ' TS - Liz_Server Path_Var:
        Lizenz_Pfad = "\\203.0.113.10\tmp"

        ' TS - Anz_Ben:
        Quell_Befehl_Sum_Anz = "Select count(*) from Lizenzen_Firma as Sum_Liz_Var"

        ' Mit Access verbinden
        Dim cn As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DATABASE_PASSWORD>;Data Source=" & Lizenz_Pfad & "\License_TS_DB.accdb;")
        Dim Cmd As OleDb.OleDbCommand = cn.CreateCommand()
        Cmd.CommandText = Quell_Befehl_Sum_Anz
        cn.Open()

        Sum_Liz_Var = Cmd.ExecuteScalar()

        MsgBox(Sum_Liz_Var)

    End Sub

    ''' <summary>
    ''' Deletes the Lizenzen_Firma row whose Lfn_Id is 1, reopens the table and shows its
    ''' RecordCount.
    ''' </summary>
    Private Sub Btnresume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnresume.Click
        ' +++++++++++ ADODB-RS2-Var ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim cnn2, cmd2, DeleteSQL2, cmd As Object
        Dim Connection_Var As ADODB.Connection = New ADODB.Connection
        Dim Command_Var As ADODB.Command = New ADODB.Command
        Dim Lizenz_Pfad As String
        Dim RS2 As ADODB.Recordset = New ADODB.Recordset
        Dim GES_Datensatz_Nr As Integer

        ' TS - Liz_Server Path_Var:
        Lizenz_Pfad = "\\203.0.113.10\tmp"

        cnn2 = CreateObject("ADODB.Connection")
        cnn2.Open("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Lizenz_Pfad & "\License_TS_DB.accdb;Mode=Share Deny None;Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
        cmd2 = CreateObject("ADODB.Command")
        RS2.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        RS2.LockType = ADODB.LockTypeEnum.adLockOptimistic

        RS2.Open("Lizenzen_Firma", cnn2, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockReadOnly)


        ' Datensatz löschen:
        cmd2.ActiveConnection = cnn2
        DeleteSQL2 = "DELETE * FROM Lizenzen_Firma WHERE (((Lizenzen_Firma.Lfn_Id)=" & 1 & "));"
        cmd2.CommandText = DeleteSQL2
        RS2 = cmd2.Execute()


        RS2.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        RS2.LockType = ADODB.LockTypeEnum.adLockOptimistic
        RS2.Open("Lizenzen_Firma", cnn2, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockReadOnly)

        GES_Datensatz_Nr = RS2.RecordCount
        If Not IsDBNull(GES_Datensatz_Nr) And IsNumeric(GES_Datensatz_Nr) Then
        End If

        MsgBox("Anz_Data: " & GES_Datensatz_Nr)

        RS2.Close()


        RS2 = Nothing
        cmd = Nothing
        ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    End Sub

    ''' <summary>
    ''' Shows the temp path that Form1_Load uses as Source_Path.
    ''' </summary>
    Private Sub Msgbox_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Msgbox_Btn.Click
        MsgBox("Path.GetTempPath" & Path.GetTempPath)
    End Sub

    Private Sub Read_Code_II_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Read_Code_II_Btn.Click
        Dim Code_1_Sum_Var, Code_2_Sum_Var As Integer
        Dim Code_3_Sum_Var As Integer

        Code_1_Sum_Var = Get_Sum_ASC_Values(">=<d7<35<37577d876")
        Code_2_Sum_Var = Get_Sum_ASC_Values("H599:==;G5P6P567")

        Code_3_Sum_Var = Code_1_Sum_Var + Code_2_Sum_Var

        MsgBox("X 1: " & Code_1_Sum_Var & ": X 2: " & Code_2_Sum_Var & " : Summe ASC_Codes: " & Code_3_Sum_Var)
    End Sub

    ''' <summary>
    ''' Fires on every change of the WMA option, including when MP3 is chosen and WMA clears. The
    ''' stored Output_MP3 therefore follows whichever option ends up checked, and Form1_Load reads
    ''' it back.
    ''' </summary>
    Private Sub Optwma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optwma.CheckedChanged
        If optMP3.Checked Then
            SaveSetting("SollaNix", "Sprachnachricht", "Output_MP3", "True")
        Else
            SaveSetting("SollaNix", "Sprachnachricht", "Output_MP3", "False")
        End If
    End Sub

    ''' <summary>
    ''' Runs the .inf validation on demand, with the same exits as at startup.
    ''' </summary>
    Private Sub Read_Code_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Read_Code_Btn.Click

        ' Dann inf-File-Inhalte prüfen
        Call Check_Inf_Code_Data()

    End Sub

    Private Sub Check_Inf_Code_Data()

        Dim Zeilen_Val As String
        Dim Anz_Zeile As Integer
        ' Liz-Key-Anfordern und Erstellen
        Dim Date_Start_Code_Cry_Var, Date_Start_Akt_Cry_Var, DType_Start_Code_Val, Date_Start_Date_Val As String
        ' Read-Registry-inf_file
        Dim Ser_Nr_Code_Cry_Var, Ser_Nr_Cry_Var As String
        ' Sum_Code
        Dim Sum_Code_Cry_Var, DType_Sum_Code_Val As String
        Dim Sum_Code_1_Var, Sum_Code_2_Var, Sum_Code_3_Var, Sum_Code_ASC_Int_Var As Integer
        Dim Date_diff_Var As VariantType
        Dim Date_diff_Var_Abs As Integer

        If File.Exists(TSV_Path_Filename_Inf_Var) Then
            ' TS: Set Msg False
            Msg_Var = False
            ' Line counter starting at 1; any lines after the third are read but ignored.
            Anz_Zeile = 1

            ' Today's date as text, used only in the diagnostic message.
            Date_Start_Akt_Cry_Var = Format(Date.Today, "dd.MM.yyyy")

            Try
                Using sr As StreamReader = New StreamReader(TSV_Path_Filename_Inf_Var)
                    Do
                        Zeilen_Val = sr.ReadLine()

                        If Zeilen_Val IsNot Nothing Then

                            Console.WriteLine(Anz_Zeile & " Code: " & Zeilen_Val & " | ASCII-Text: " & Read_Code(Zeilen_Val, 5, 1, 999))

                            If Anz_Zeile = 1 Then
                                Date_Start_Code_Cry_Var = Zeilen_Val
                                ' Removes 4 characters at each end: an 18-character line gives
                                ' characters 5 to 14, that is 10 characters, which must decode to
                                ' a date text DateDiff can parse. A line shorter than 8 characters
                                ' gives a negative length, Mid throws, and the Catch below handles
                                ' it.
                                DType_Start_Code_Val = Mid(Zeilen_Val, 5, Len(Zeilen_Val) - 8) 'Bereinigt Start- und Endepos
                                Date_Start_Date_Val = Read_Code(DType_Start_Code_Val, 5, 1, 999)

                                'TS: Lizenz-Restzeit für die Anzeige berechnen
                                Date_diff_Var = DateAndTime.DateDiff("d", Date.Today, Date_Start_Date_Val, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                                ' Abs ignores the direction, so a date 100 days in the past and
                                ' one 100 days ahead both leave 265 days.
                                Date_diff_Var_Abs = Math.Abs(Date_diff_Var)
                                Liz_Restzeit_Var = 365 - Date_diff_Var_Abs

                                ' The "Leer" placeholders are set after the date was already used,
                                ' so they only affect the diagnostic message.
                                If Len(DType_Start_Code_Val) <= 0 Then
                                    DType_Start_Code_Val = "Leer"
                                    Date_Start_Date_Val = "Leer"
                                End If

                                If Msg_Var Then MsgBox(Anz_Zeile & " Code: " & Zeilen_Val & " | ASCII-Text: " & Read_Code(Zeilen_Val, 5, 1, 999) & " | Date_Code_Cry_Var: " & DType_Start_Code_Val & " | Date_Code_Enc_Var: " & Date_Start_Date_Val & vbCr & "Datum (Akt.): " & Date_Start_Akt_Cry_Var & " Diff-Zeit: " & Date_diff_Var_Abs & " Tage")
                                If Msg_Var Then MsgBox("Liz_Restzeit_Var: " & Liz_Restzeit_Var)

                                ' At 0 days or fewer the user may create a key-request file, and
                                ' the application exits either way.
                                If Liz_Restzeit_Var <= 0 Then

                                    If Sprache_Val = "English" Then
                                        Ant_Var = MsgBox("The license time has expired, the program cannot be used further." & vbCr & vbCr _
                             & "Please extend your subscription. Would you like to request a license now and create the necessary license key?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")

                                    Else
                                        Ant_Var = MsgBox("Die Lizenzzeit ist abgelaufen, das Programm kann nicht weiter ausgeführt werden." & vbCr & vbCr _
                                         & "Bitte verlängern Sie Ihr Abonnement. Möchten Sie jetzt eine Lizenz anfordern und den dafür erforderlichen Lizenzkey erstellen?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
                                    End If
                                    If Ant_Var = 6 Then
                                        Msg_Voicemail_Key_anfordern()
                                        Application.Exit()
                                    Else
                                        Application.Exit()
                                    End If
                                End If

                                ' This test also holds for counts of 0 or below. Within 15 days
                                ' the user is offered a key request, and the program otherwise
                                ' carries on.
                                If Liz_Restzeit_Var <= 15 Then
                                    If Sprache_Val = "English" Then
                                        Ant_Var = MsgBox("The license time ends in: " & Liz_Restzeit_Var & " please extend your subscription." & vbCr & vbCr _
                                         & "Would you like to request a license now and create the necessary license key?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")

                                    Else
                                        Ant_Var = MsgBox("Die Lizenzzeit läuft in: " & Liz_Restzeit_Var & " Tagen ab, bitte verlängern Sie Ihr Abonnement." & vbCr & vbCr _
                                         & "Möchten Sie jetzt eine Lizenz anfordern und den dafür erforderlichen Lizenzkey erstellen?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "SollaNix-Voicemail")
                                    End If
                                    If Ant_Var = 6 Then
                                        Msg_Voicemail_Key_anfordern()
                                    End If
                                End If
                            ElseIf Anz_Zeile = 2 Then
                                ' The whole serial line is decoded with shift 5 and compared with
                                ' the live WMI value. Any difference, including the order or
                                ' separators in the joined text, ends the program.
                                Ser_Nr_Code_Cry_Var = Zeilen_Val ' TS: gesamte Codierte SerNr
                                Ser_Nr_Cry_Var = Read_Code(Ser_Nr_Code_Cry_Var, 5, 1, 999) 'Read_Key for Serial-Nr

                                If Msg_Var Then MsgBox(Anz_Zeile & " Code: " & Zeilen_Val & " | ASCII-Text: " & Read_Code(Zeilen_Val, 5, 1, 999) & vbCr & _
                                                       " | Ser_Nr_Code_Cry_Var: " & Ser_Nr_Code_Cry_Var & vbCr & _
                                                       " | Ser_Nr_Code_Enc_Var: " & Ser_Nr_Cry_Var & vbCr & _
                                                       " | SystemSerialNumber (Akt. PC): " & SystemSerialNumber())


                                ' Check_inf_Ser_Nr:
                                If Not SystemSerialNumber() = Ser_Nr_Cry_Var Then
                                    ' Lizenzdaten können nur auf einem Computer genutzt werden, Programm beenden für akt. PC
                                    ' Error-Define:

                                    If Sprache_Val = "English" Then
                                        MsgBox("The license data can only be used on one computer and are not transferable to another computer." & vbCr & vbCr _
                                               & "Please contact the support of Sollanix> info@mailrecorder.example<" & vbCr & vbCr _
                                               & "The program ends.", MsgBoxStyle.Information, "SollaNix-Voicemail")
                                    Else
                                        MsgBox("Die Lizenzdaten können nur auf einem Computer genutzt werden und sind nicht übertragbar auf einen anderen Computer." & vbCr & vbCr _
                                               & "Bitte wenden Sie sich an den Support von SollaNix >info@mailrecorder.example<" & vbCr & vbCr _
                                               & "Das Programm wird beendet.", MsgBoxStyle.Information, "SollaNix-Voicemail")

                                    End If
                                    Application.Exit()


                                Else
                                End If
                            ElseIf Anz_Zeile = 3 Then

                                Sum_Code_Cry_Var = Zeilen_Val
                                If Msg_Var Then MsgBox("Date_Long_Code_Cry_Var: " & Date_Start_Code_Cry_Var & vbCr & _
                                                       "Ser_Nr_Code_Cry_Var: " & Ser_Nr_Code_Cry_Var & vbCr & _
                                                       "Sum_Code_ASC_Var: " & Sum_Code_Cry_Var)
                                ' Summe der ASC-Codes bilden und vergleichen:
                                Sum_Code_1_Var = Get_Sum_ASC_Values(Date_Start_Code_Cry_Var)
                                Sum_Code_2_Var = Get_Sum_ASC_Values(Ser_Nr_Code_Cry_Var)
                                Sum_Code_3_Var = Sum_Code_1_Var + Sum_Code_2_Var
                                If Msg_Var Then MsgBox("Sum_Code_1_Var: " & Sum_Code_1_Var & " : Sum_Code_2_Var: " & Sum_Code_2_Var & " : Sum_Code_3_Var: " & Sum_Code_3_Var)

                                DType_Sum_Code_Val = Read_Code(Sum_Code_Cry_Var, 5, 1, 999)
                                ' CInt throws when the decoded text is not numeric; the Catch
                                ' below handles it.
                                Sum_Code_ASC_Int_Var = CInt(DType_Sum_Code_Val)
                                If Msg_Var Then MsgBox("Sum_Code_ASC_Var : " & DType_Sum_Code_Val & vbCr & _
                                                       "Sum_Code_ASC_Int_Var: " & Sum_Code_ASC_Int_Var)


                                ' Any difference between the sums is treated as a changed file,
                                ' and the program ends.
                                If Not Sum_Code_3_Var = Sum_Code_ASC_Int_Var Then

                                    If Msg_Var Then MsgBox("Sum_Code_3_Var: " & Sum_Code_3_Var & " : Sum_Code_ASC_Int_Var: " & Sum_Code_ASC_Int_Var)

                                    If Sprache_Val = "English" Then
                                        MsgBox("The data in the license file> Sollanix voiceemail.inf <have been changed. The program cannot be executed.", MsgBoxStyle.Critical, "SollaNix-Voicemail")

                                    Else
                                        MsgBox("Die Daten in der Lizenz-Datei >VelneVio.inf< wurden verädert. Das Programm kann nicht weiter ausgeführt werden.", MsgBoxStyle.Critical, "SollaNix-Voicemail")

                                    End If
                                    Application.Exit()
                                End If
                            End If

                            ' The counter advances only for lines actually read; the loop ends
                            ' when ReadLine returns Nothing at end of file.
                            Anz_Zeile = Anz_Zeile + 1

                        End If

                    Loop While Zeilen_Val IsNot Nothing
                    sr.Close()
                End Using
            Catch ex As Exception
                Console.WriteLine("The file could not be read:")
                Console.WriteLine(ex.Message)
            End Try

        Else
            ' With no .inf file the key-request file is created, or the user is told that it
            ' already exists.
            Msg_Voicemail_Key_anfordern()
        End If


    End Sub

    ''' <summary>
    ''' Builds the .inf path from Inst_Path_Val, stores it in the shared TSV_Path_Filename_Inf_Var,
    ''' and reports whether the file exists. Inst_Path_Val must already be read, as Form1_Load does
    ''' before calling it.
    ''' </summary>
    Private Function Check_Exist_Inf_File() As Boolean
        TSV_Path_Filename_Inf_Var = Inst_Path_Val & "\" & "VelneVio.inf"

        If File.Exists(TSV_Path_Filename_Inf_Var) Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
