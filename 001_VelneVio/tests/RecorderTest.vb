Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the recorder's windows as the program does, in a clean registry and mail-client folder
' (tests.runsettings points HOME and OUTLOOK_STUB_DIR at a test folder), and answers each message
' box as a person would, keeping its text.
Public MustInherit Class RecorderTest
    Implements IDisposable

    ''' <summary>
    ''' Visual Basic's SaveSetting and GetSetting keep the values of application SollaNix, section
    ''' Sprachnachricht, at this path, so the helpers below see what the recorder saves.
    ''' </summary>
    Protected Const Settings_Key As String = "HKEY_CURRENT_USER\SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht"
    ''' <summary>
    ''' Each test object gets a new folder; the recorder finds it through the Install_Pfad setting,
    ''' and Dispose deletes it.
    ''' </summary>
    Protected ReadOnly Install_Dir As String = Path.Combine(Path.GetTempPath(), "velnevio-install-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Mail_Dir As String = Environment.GetEnvironmentVariable("OUTLOOK_STUB_DIR")
    Protected ReadOnly Messages As New List(Of String)
    Protected Answer As Func(Of String, DialogResult) = Function(Text) DialogResult.OK
    Private WithEvents Answerer As New Timer With {.Interval = 50}

    Protected Sub New()
        ' With False as the second argument, a missing key is no error; clearing both trees lets
        ' each test start as on a computer that never ran the recorder.
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\FENBERIO", False)
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\VB and VBA Program Settings", False)
        If Directory.Exists(Mail_Dir) Then Directory.Delete(Mail_Dir, True)
        Directory.CreateDirectory(Install_Dir)
        Registry.SetValue(Settings_Key, "Install_Pfad", Install_Dir)
        Answerer.Start()
    End Sub

    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        ' ToList copies the open forms first, because answering a box closes it and changes the
        ' collection.
        For Each Box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Box.GetType().Name = "MessageBoxForm" Then
                ' The box's type and text field are private, so they are found by name and read
                ' through reflection; setting DialogResult then closes the modal box.
                Dim Text As String = CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                Messages.Add(Text)
                Box.DialogResult = Answer(Text)
            End If
        Next
    End Sub

    Protected Shared Sub Setting(ByVal Name As String, ByVal Value As String)
        Registry.SetValue(Settings_Key, Name, Value)
    End Sub

    Protected Shared Function Setting(ByVal Name As String) As String
        ' A missing value or key gives Nothing.
        Return CStr(Registry.GetValue(Settings_Key, Name, Nothing))
    End Function

    ' The main form, as My.Application makes it, shown and loaded.
    Protected Function Start_Recorder() As Global.VelneVio.Form1
        Dim Main As Global.VelneVio.Form1 = Global.VelneVio.My.MyProject.Forms.Form1
        Main.Show()
        Pump()
        Return Main
    End Function

    ' A first start registers the demo, and the recorder ends.
    Protected Sub Register_Demo()
        Start_Recorder().Dispose()
        Messages.Clear()
    End Sub

    ' A demo registered some days ago, with the days left given, coded by the recorder itself.
    Protected Shared Sub Register_Demo(ByVal Days_Left As Integer)
        Dim Coder As New Global.VelneVio.Form1()
        Dim Code = Function(Day As Date, Shift As Integer) Coder.Get_Change_Code(CStr(Day.Day).PadLeft(2, "D"c) & CStr(Day.Month).PadLeft(2, "M"c) & Day.Year, Shift)
        ' The two dates lie 31 days apart: with Days_Left 5, the install is dated 26 days ago and
        ' the demo end 5 days ahead. Each date is written as day and month padded with D and M,
        ' followed by the year, so day 7 of month 11 gives 'D711' before it is coded.
        Dim Installed As String = Code(Date.Today.AddDays(Days_Left - 31), 4)
        Dim Demo_End As String = Code(Date.Today.AddDays(Days_Left), 3)
        Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO", "ID_1", Installed)
        Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\FENBERIO", "ID_2", Demo_End)
        Setting("Ind_3", Installed)
        Setting("Ind_4", Demo_End)
        Coder.Dispose()
    End Sub

    Protected Shared Sub Pump(Optional ByVal Milliseconds As Integer = 400)
        Dim Until As Date = Date.Now.AddMilliseconds(Milliseconds)
        ' Processes window messages for the given time, so timers, loads and message boxes get to
        ' run.
        While Date.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Protected Shared Sub Click(ByVal Target As Control)
        DirectCast(Target, Button).PerformClick()
        Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Window.Dispose()
        Next
        Answerer.Dispose()
        Directory.Delete(Install_Dir, True)
    End Sub
End Class
