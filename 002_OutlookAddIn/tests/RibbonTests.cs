/*
 * Checks the add-in's ribbon, using one add-in created and started once in a static field, which
 * every test reads through the Ribbon property. The first test compares the labels of the tab, the
 * group and the visible items. The second test compiles a small recorder program into a new temp
 * folder, clears Mail_Type and sets Install_Pfad to that folder in the registry. It then clicks a
 * mail button and checks that the click returns before the recorder writes its file, and that the
 * file then holds the expected mail type.
 */
using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Linq;
using Microsoft.CSharp;
using Microsoft.Office.Tools.Outlook;
using Microsoft.Win32;
using OutlookAddIn;
using Xunit;

public class RibbonTests
{
    /// <summary>
    /// The test writes Install_Pfad and Mail_Type under this key, and the compiled recorder reads
    /// Mail_Type back from the same key.
    /// </summary>
    private const string Settings = @"HKEY_CURRENT_USER\SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht";

    // The host creates the add-in once; its runtime creates the ribbon and raises Load.
    private static readonly ThisAddIn AddIn = Start();

    private static ThisAddIn Start()
    {
        var addIn = new ThisAddIn(new Factory());
        addIn.Startup();
        return addIn;
    }

    /// <summary>
    /// Single throws unless exactly one ribbon was created, and the cast throws if that ribbon is
    /// not a Ribbon1.
    /// </summary>
    private static Ribbon1 Ribbon { get { return (Ribbon1)AddIn.Ribbons.Single(); } }

    [Fact]
    public void The_ribbon_loads_with_English_labels()
    {
        Assert.Equal("Voice Mail", Ribbon.Tabs.Single().Label);
        Assert.Equal("SollaNix", Ribbon.Menue_Txt.Groups.Single().Label);
        Assert.Equal(new[] { "Voice mail", "Mail: New", "Mail: Reply" }, Ribbon.group1.Items.Where(item => item.Visible).Select(item => item.Label));
    }

    [Theory]
    [InlineData("Mail: New", "Neu")]
    [InlineData("Mail: Reply", "Antworten")]
    public void A_mail_button_stores_the_mail_type_and_starts_the_recorder_without_waiting_for_it(string label, string mailType)
    {
        // A recorder that writes down the mail type it finds, a while after it starts.
        string folder = Path.Combine(Path.GetTempPath(), "addin-test-" + Guid.NewGuid().ToString("N")) + "/";
        Directory.CreateDirectory(folder);
        // The recorder sleeps one second, writes started.tmp and then renames it, so started.txt
        // only ever appears with its full text. The sleep is what lets the test see that the click
        // has not waited for the recorder.
        CompilerResults recorder = new CSharpCodeProvider().CompileAssemblyFromSource(
            new CompilerParameters { GenerateExecutable = true, OutputAssembly = folder + "VelneVio.exe" },
            "class Recorder { static void Main() { System.Threading.Thread.Sleep(1000); System.IO.File.WriteAllText(@\"" + folder + "started.tmp\", " +
            "(string)Microsoft.Win32.Registry.GetValue(@\"" + Settings + "\", \"Mail_Type\", null)); " +
            "System.IO.File.Move(@\"" + folder + "started.tmp\", @\"" + folder + "started.txt\"); } }");
        Assert.Empty(recorder.Errors);
        // Clearing the value first means a Mail_Type left over from an earlier run cannot make the
        // check pass.
        Registry.SetValue(Settings, "Mail_Type", "");
        Registry.SetValue(Settings, "Install_Pfad", folder);

        Ribbon.group1.Items.OfType<Microsoft.Office.Tools.Ribbon.RibbonButton>().Single(button => button.Label == label).PerformClick();

        // The click has returned while the recorder still runs.
        Assert.False(File.Exists(folder + "started.txt"));
        // Polls up to 100 times, 100 ms apart, so the test waits about ten seconds at most for the
        // recorder's file.
        for (int wait = 0; wait < 100 && !File.Exists(folder + "started.txt"); wait++)
            System.Threading.Thread.Sleep(100);
        Assert.Equal(mailType, File.ReadAllText(folder + "started.txt"));
        // Runs only if every assertion passed, so a failed run leaves its folder in the temp path.
        Directory.Delete(folder, true);
    }
}
