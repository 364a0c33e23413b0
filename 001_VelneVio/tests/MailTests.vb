''' <summary>
''' Records through the main window, sends, and checks the text files that appear in Mail_Dir.
''' Record_And_Send is the shared path: it sets subject and text, clicks Start and Stop so a
''' recording exists, keeps its path, then clicks send and expects the main window to be disposed.
''' The Mail_Type setting picks either a new mail or a reply. A reply needs an existing
''' mail-window.txt, and a reading-pane.txt takes the reply in place of a new window.
''' </summary>
Public Class MailTests
    Inherits RecorderTest

    Private Function Mail_File(ByVal Name As String) As String
        Return Path.Combine(Mail_Dir, Name)
    End Function

    ' Starts the recorder, records, fills in the text and sends; returns the recording's path.
    Private Function Record_And_Send(ByVal Subject As String, ByVal Text As String) As String
        Dim Main = Start_Recorder()
        Main.Betreff_Ctrl.Text = Subject
        Main.Mail_Text_Ctrl.Text = Text
        Click(Main.Start_Btn)
        Click(Main.Stop_Btn)
        Dim Recording As String = Main.Save_Path_Ctrl.Text
        Click(Main.Send_Mail_Btn)
        Assert.True(Main.IsDisposed)
        Return Recording
    End Function

    Private Sub Assert_Attached(ByVal Mail As String, ByVal Recording As String)
        ' Single requires exactly one attachment line, and Substring(12) drops the "Attachment: "
        ' prefix, which is twelve characters long.
        Dim Attachment As String = File.ReadAllLines(Mail).Single(Function(l) l.StartsWith("Attachment: ")).Substring(12)
        ' Only the file name has to match, so the attachment may be a copy in another folder as
        ' long as that file exists.
        Assert.EndsWith(Recording.Split("\"c).Last(), Attachment)
        Assert.True(File.Exists(Attachment))
    End Sub

    <Fact>
    Public Sub A_new_mail_gets_subject_text_and_recording()
        Register_Demo()
        Setting("Mail_Type", "Neu")
        Dim Recording As String = Record_And_Send("Rückruf", "Bitte anhören")
        Dim Mail As String = Mail_File("mail-window.txt")
        Assert.Contains("Subject: Rückruf", File.ReadAllLines(Mail))
        Assert.EndsWith(vbLf & vbLf & "Bitte anhören", File.ReadAllText(Mail))
        Assert_Attached(Mail, Recording)
        Assert.Equal(Recording, Setting("Letzte Sprachnachricht"))
    End Sub

    <Fact>
    Public Sub A_reply_in_a_mail_window_gets_text_and_recording()
        Register_Demo()
        Setting("Mail_Type", "Antworten")
        Directory.CreateDirectory(Mail_Dir)
        File.WriteAllText(Mail_File("mail-window.txt"), "To: anna@example.org" & vbLf & "Subject: Frage" & vbLf & vbLf & "Wann?")
        Dim Recording As String = Record_And_Send("", "Morgen")
        Dim Mail As String = Mail_File("mail-window.txt")
        ' The existing recipient and subject stay as the first two lines, and the new text ends
        ' the body.
        Assert.Equal({"To: anna@example.org", "Subject: Frage"}, File.ReadAllLines(Mail).Take(2))
        Assert.EndsWith(vbLf & vbLf & "Morgen", File.ReadAllText(Mail))
        Assert_Attached(Mail, Recording)
    End Sub

    <Fact>
    Public Sub A_reply_without_a_mail_window_ends_the_recorder()
        Register_Demo()
        Setting("Mail_Type", "Antworten")
        Assert.True(Start_Recorder().IsDisposed)
        Assert.Contains(Messages, Function(m) m.StartsWith("Es konnte keine Antwort-Mailadresse gefunden werden."))
    End Sub

    <Fact>
    Public Sub A_reply_in_the_reading_pane_gets_text_and_recording()
        Register_Demo()
        Setting("Mail_Type", "Neu")
        Directory.CreateDirectory(Mail_Dir)
        File.WriteAllText(Mail_File("reading-pane.txt"), "To: ben@example.org" & vbLf & "Subject: AW: Termin" & vbLf & vbLf)
        Dim Recording As String = Record_And_Send("", "Passt")
        Dim Reply As String = Mail_File("reading-pane.txt")
        Assert.EndsWith(vbLf & vbLf & "Passt", File.ReadAllText(Reply))
        Assert_Attached(Reply, Recording)
        ' Even with Mail_Type Neu, a reply open in the reading pane takes the text and recording,
        ' and no new mail window is written.
        Assert.False(File.Exists(Mail_File("mail-window.txt")))
    End Sub
End Class
