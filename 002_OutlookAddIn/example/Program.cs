// Does the mail client's part: creates the add-in with the runtime (stand-in), starts it, prints its
// ribbon after Load, and clicks the button whose label is given on the command line.
using System;
using System.Linq;
using Microsoft.Office.Tools.Outlook;
using Microsoft.Office.Tools.Ribbon;

class Program
{
    static void Main(string[] args)
    {
        var addIn = new OutlookAddIn.ThisAddIn(new Factory());
        addIn.Startup();
        foreach (RibbonBase ribbon in addIn.Ribbons)
            foreach (RibbonTab tab in ribbon.Tabs)
            {
                Console.WriteLine("Tab: " + tab.Label);
                foreach (RibbonGroup group in tab.Groups)
                {
                    Console.WriteLine("  Group: " + group.Label);
                    foreach (RibbonComponent item in group.Items.Where(item => item.Visible))
                        Console.WriteLine("    " + item.GetType().Name.Substring(6) + ": " + item.Label);
                }
            }
        if (args.Length == 0) return;
        string label = string.Join(" ", args);
        RibbonButton button = addIn.Ribbons.SelectMany(ribbon => ribbon.Tabs).SelectMany(tab => tab.Groups).SelectMany(group => group.Items).OfType<RibbonButton>().Single(item => item.Visible && item.Label == label);
        Console.WriteLine("Click: " + label);
        button.PerformClick();
    }
}
