Imports System.Globalization
Imports System.Reflection

Public Class LicenceTests
    Inherits RecorderTest

    <Fact>
    Public Sub Few_demo_days_left_ask_for_the_licence_key_request_once()
        ' With five days left, the start shows the remaining days and, because every box is
        ' answered Yes, writes the request file.
        Register_Demo(5)
        Answer = Function(Text) DialogResult.Yes
        Dim Main = Start_Recorder()
        Assert.Equal("Demo-Version noch 5 Tage.", Main.Demo_Label_Txt.Text)
        Assert.Contains(Messages, Function(m) m.StartsWith("Sie können die Demo-Version jetzt noch 5 Tage nutzen."))
        Dim Key_File As String = Path.Combine(Install_Dir, "VelneVio_Key_anfordern_" & Date.Today.Year & ".txt")
        Assert.Contains(Messages, Function(m) m.Contains("ist jetzt neu erzeugt worden") AndAlso m.Contains(">VelneVio_Key_anfordern_" & Date.Today.Year & ".txt<"))
        Dim Lines As String() = File.ReadAllLines(Key_File)
        ' The file holds exactly two lines, labelled Code 1 and Code 2.
        Assert.Equal(2, Lines.Length)
        Assert.StartsWith("Code 1: ", Lines(0))
        Assert.StartsWith("Code 2: ", Lines(1))

        Main.Dispose()
        Messages.Clear()
        Start_Recorder()
        ' A second start finds this year's file already there and only reports that it cannot be
        ' written again.
        Assert.Contains(Messages, Function(m) m.Contains("ist bereist vorhanden und kann nicht noch einmal erzeugt werden."))
    End Sub

    <Fact>
    Public Sub A_demo_shows_no_licence_days_on_double_click()
        Register_Demo()
        Dim Main = Start_Recorder()
        ' OnDoubleClick is protected, so reflection raises the label's double-click the way a
        ' user's would; a demo answers it with no message box.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.TS_Label_Txt, {EventArgs.Empty})
        Pump()
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub A_licence_file_of_another_computer_is_refused()
        Register_Demo()
        ' The licence file's date is German, as on the computers the recorder is made for.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Dim Coder As New Global.VelneVio.Form1()
            ' The first line puts four filler characters around today's date, written in German
            ' format and coded with 5. The second line codes a different identity, and with it the
            ' start refuses and closes.
            File.WriteAllLines(Path.Combine(Install_Dir, "VelneVio.inf"), {
                "AAAA" & Coder.Get_Change_Code(Date.Today.ToString("dd.MM.yyyy"), 5) & "AAAA",
                Coder.Get_Change_Code("another computer", 5)})
            Coder.Dispose()
            Assert.True(Start_Recorder().IsDisposed)
            Assert.Contains(Messages, Function(m) m.Contains("nur auf einem Computer genutzt werden"))
        Finally
            ' This is restored in Finally, so a failed assertion leaves no German culture behind
            ' for later tests.
            Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        End Try
    End Sub
End Class
