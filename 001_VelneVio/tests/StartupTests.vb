Imports Microsoft.Win32

Public Class StartupTests
    Inherits RecorderTest

    <Fact>
    Public Sub First_start_registers_the_demo_and_the_next_start_shows_its_days()
        ' With a clean registry, the first start reports a finished installation, writes the demo
        ' marks and closes itself.
        Dim First = Start_Recorder()
        Assert.Contains(Messages, Function(m) m.StartsWith("Die Installation von SollaNix-Voicemail wurde erfolgreich beendet."))
        Assert.True(First.IsDisposed)
        Assert.NotNull(Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO", "ID_1", Nothing))
        Assert.NotNull(Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO", "ID_2", Nothing))
        Assert.All({"Ind_1", "Ind_2", "Ind_3", "Ind_4"}, Sub(Name) Assert.NotEmpty(Setting(Name)))

        Messages.Clear()
        Dim Main = Start_Recorder()
        Assert.Empty(Messages)
        Assert.True(Main.Visible)
        ' The second start is silent and shows the full 31 days.
        Assert.Equal("Demo-Version noch 31 Tage.", Main.Demo_Label_Txt.Text)
    End Sub

    <Fact>
    Public Sub An_expired_demo_is_refused_and_offers_the_licence_key_request()
        ' The demo ended three days ago.
        Register_Demo(-3)
        Dim Key_File As String = Path.Combine(Install_Dir, "VelneVio_Key_anfordern_" & Date.Today.Year & ".txt")
        Answer = Function(Text) DialogResult.No
        Assert.True(Start_Recorder().IsDisposed)
        Assert.Contains(Messages, Function(m) m.StartsWith("Die Demo-Zeit ist abgelaufen."))
        Assert.Contains("Das Programm kann nicht weiter ausgeführt werden.", Messages)
        ' Declining every box refuses the start without writing the request file.
        Assert.False(File.Exists(Key_File))

        ' Accepting only the expiry message makes the start write this year's request file, though
        ' the recorder still closes.
        Answer = Function(Text) If(Text.StartsWith("Die Demo-Zeit"), DialogResult.Yes, DialogResult.No)
        Assert.True(Start_Recorder().IsDisposed)
        Assert.True(File.Exists(Key_File))
    End Sub
End Class
