''' <summary>
''' Checks that Start names a recording in the temporary folder with a year-stamped prefix and the
''' chosen format's extension. It also checks that Start places the waveform window, at 414, 26, 220
''' by 175 because 'links' is no number, and keeps sending disabled until Stop writes the file. The
''' format picked by option button is saved as Output_MP3 and restored on the next start.
''' </summary>
Public Class RecordTests
    Inherits RecorderTest

    <Fact>
    Public Sub Start_names_the_file_and_places_the_waveform_window_and_Stop_writes_it()
        Register_Demo()
        Setting("AxCap_Links", "links")
        Dim Main = Start_Recorder()
        Click(Main.Start_Btn)
        Dim Recording As String = Main.Save_Path_Ctrl.Text
        Assert.StartsWith(Path.GetTempPath() & "\Sprach_Msg_" & Date.Today.Year & "_", Recording)
        Assert.EndsWith(".MP3", Recording)
        Assert.Equal(New Drawing.Rectangle(414, 26, 220, 175), Main.AxAudioCapture1.Bounds)
        Assert.False(Main.Send_Mail_Btn.Enabled)

        Click(Main.Stop_Btn)
        Assert.True(Main.Send_Mail_Btn.Enabled)
        Assert.True(File.Exists(Recording))
    End Sub

    <Fact>
    Public Sub The_chosen_format_is_kept_for_the_next_start()
        Register_Demo()
        Dim Main = Start_Recorder()
        Main.Optwma.PerformClick()
        Assert.Equal("False", Setting("Output_MP3"))
        Main.Dispose()

        Main = Start_Recorder()
        Assert.True(Main.Optwma.Checked)
        Assert.False(Main.optMP3.Checked)
        Click(Main.Start_Btn)
        Assert.EndsWith(".wma", Main.Save_Path_Ctrl.Text)
    End Sub
End Class
