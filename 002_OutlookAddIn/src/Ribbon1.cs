/*
 * Adds a ribbon tab to the mail client whose two visible buttons start an external program in a
 * chosen mode. Each of these buttons first writes a Mail_Type value under the current user's
 * registry key. It then reads Install_Pfad from the same key and starts VelneVio.exe in that
 * folder. Two hidden buttons show the open item's recipients and the current user's address, or
 * open a filled-in sample mail. InitializeComponent builds the controls with German labels and
 * wires the handlers, and the Load handler then replaces three of those labels with English text.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.Office.Interop.Outlook;
using Microsoft.Office.Tools.Ribbon;

namespace OutlookAddIn
{
    public partial class Ribbon1
    {
        /// <summary>
        /// Runs after InitializeComponent, so its labels win. SprachModus is fixed to "English", so
        /// the branch always runs and replaces the label and both visible button texts.
        /// </summary>
        private void Ribbon1_Load(object sender, RibbonUIEventArgs e)
        { 
            //Vorbereitung für mehrsprachige Ribbons
            string SprachModus = "English";
            if (SprachModus == "English")
            {
                Label_Top_Txt.Label = "Voice mail";
                Btn_Mail_Neu.Label = "Mail: New";
                Btn_Mail_Antworten.Label = "Mail: Reply";
            }
        }

        private void Btn_BS_Click(object sender, RibbonControlEventArgs e)
        {
            MessageBox.Show("Hallo Backstage");
        }
        private void Btn_Mail_Neu_Click(object sender, RibbonControlEventArgs e)
        {
            Microsoft.Win32.RegistryKey SollaNixRegDaten1;
            // CreateSubKey opens the key, or creates it on first use, so SetValue cannot fail on a
            // missing key. The mode is written before the process starts, so it is already stored
            // when the program launches.
            SollaNixRegDaten1 = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht");
            SollaNixRegDaten1.SetValue("Mail_Type", "Neu");
            SollaNixRegDaten1.Close();

            // Install_Pfad is only read, never written here. If the value is missing, GetValue
            // returns null and the path becomes "\VelneVio.exe", so Process.Start
            // fails.
            string RegPfad = (string)Microsoft.Win32.Registry.GetValue(@"HKEY_CURRENT_USER\SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht\", "Install_Pfad", null);
            Process p = Process.Start(RegPfad + "\\VelneVio.exe");
            // The recorder runs on its own and calls back into the mail client, so the click
            // returns at once; Dispose releases only the process handle.
            p.Dispose();
        }
        private void Get_Mail_Adress_Btn_Click(object sender, RibbonControlEventArgs e)
        {
            Microsoft.Office.Interop.Outlook._Application oOutlook = new
            Microsoft.Office.Interop.Outlook.Application();
            // ActiveInspector is the open item window. This handler is wired only to
            // Get_Mail_Adress_Btn, which InitializeComponent creates hidden.
            var objItem = oOutlook.ActiveInspector().CurrentItem;
            string Mail_Empfaenger_Var = objItem.to;
            MessageBox.Show("Mail_Empfaenger_Var: " + Mail_Empfaenger_Var);
            string strMail = CreateByEmail_ID();
            MessageBox.Show("Get Mailadress: " + strMail);
        }
        public string CreateByEmail_ID()
        {
            Microsoft.Office.Interop.Outlook._NameSpace olns = null;
            Microsoft.Office.Interop.Outlook._Application oApp1 = new Microsoft.Office.Interop.Outlook.Application();
            // Outlook collections are 1-based, so index 1 is the first item selected in the main
            // window.
            var objItem = oApp1.ActiveExplorer().Selection[1]; //Abgerufene Mail
            Microsoft.Office.Interop.Outlook.Application Application = null;
            // A second application object is created from a COM class id. Its Session supplies the
            // current user's address entry used below.
            Application = (Microsoft.Office.Interop.Outlook.Application)Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(new Guid("0006F03A-0000-0000-C000-000000000046")));
            olns = Application.GetNamespace("MAPI");
            MailItem MI = objItem as MailItem;

            string strMail = MI.UserProperties.Session.CurrentUser.Address;
            // For an "EX" entry, Address holds a directory-style name rather than an SMTP address,
            // so the Exchange user's primary SMTP address is fetched instead. For any other type,
            // Address is returned as is. Whichever branch runs sets the returned value.
            if ((Application.Session.CurrentUser.AddressEntry.Type == "EX"))
            {
                // If your email address is an EX address, use the GetExchangeUser method to get the primary email address.
                strMail = Application.Session.CurrentUser.AddressEntry.GetExchangeUser().PrimarySmtpAddress;
            }
            else
            {
                strMail = Application.Session.CurrentUser.AddressEntry.Address;
            }

            return strMail;
        }

        private void Create_Mail_Btn_Click(object sender, RibbonControlEventArgs e)
        {
            CreateMailItem();
        }
        private void CreateMailItem()
        {
            Microsoft.Office.Interop.Outlook._Application oApp1 = new Microsoft.Office.Interop.Outlook.Application();
            // CreateItem returns a plain object, so the result is cast to MailItem to set its
            // fields.
            Microsoft.Office.Interop.Outlook.MailItem mailItem = (Microsoft.Office.Interop.Outlook.MailItem)oApp1.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem);
            mailItem.Subject = "This is the subject";
            mailItem.To = "someone@example.com";
            mailItem.Body = "This is the message.";
            mailItem.Importance = Microsoft.Office.Interop.Outlook.OlImportance.olImportanceLow;
            // Display(false) opens the mail window non-modally, so the click handler returns while
            // the window stays open.
            mailItem.Display(false);
        }

        private void Btn_Mail_Antworten_Click(object sender, RibbonControlEventArgs e)
        {
            Microsoft.Win32.RegistryKey SollaNixRegDaten1;
            // Same key and value name as Btn_Mail_Neu_Click. The two buttons differ only in
            // writing "Antworten" instead of "Neu".
            SollaNixRegDaten1 = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht");
            SollaNixRegDaten1.SetValue("Mail_Type", "Antworten");
            SollaNixRegDaten1.Close();

            string RegPfad = (string)Microsoft.Win32.Registry.GetValue(@"HKEY_CURRENT_USER\SOFTWARE\VB and VBA Program Settings\SollaNix\Sprachnachricht\", "Install_Pfad", null);
            Process p = Process.Start(RegPfad + "\\VelneVio.exe");
            p.Dispose();
        }
    }

    public partial class Ribbon1 : Microsoft.Office.Tools.Ribbon.RibbonBase
    {
        private System.ComponentModel.IContainer components = null;
        
        /// <summary>
        /// Globals.Factory is set in the ThisAddIn constructor, before CreateRibbonObjects builds
        /// this ribbon, so the factory is available here.
        /// </summary>
        public Ribbon1() : 
                base(Globals.Factory.GetRibbonFactory())
        {
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        #region Component Designer generated code
        /// <summary>
        /// Layout of the tab, the group and the ribbon is suspended while controls are added and
        /// resumed at the end. RibbonType is read from resources. The Load handler is attached
        /// last.
        /// </summary>
        private void InitializeComponent()
            {
                System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Ribbon1));
                this.Menue_Txt = this.Factory.CreateRibbonTab();
                this.group1 = this.Factory.CreateRibbonGroup();
                this.Label_Top_Txt = this.Factory.CreateRibbonLabel();
                this.Btn_Mail_Neu = this.Factory.CreateRibbonButton();
                this.Btn_Mail_Antworten = this.Factory.CreateRibbonButton();
                this.Get_Mail_Adress_Btn = this.Factory.CreateRibbonButton();
                this.Create_Mail_Btn = this.Factory.CreateRibbonButton();
                this.Menue_Txt.SuspendLayout();
                this.group1.SuspendLayout();
                this.SuspendLayout();
                // 
                // Menue_Txt
                // 
                this.Menue_Txt.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office;
                this.Menue_Txt.Groups.Add(this.group1);
                this.Menue_Txt.Label = "Voice Mail";
                this.Menue_Txt.Name = "Menue_Txt";
                // 
                // group1
                // 
                this.group1.Items.Add(this.Label_Top_Txt);
                this.group1.Items.Add(this.Btn_Mail_Neu);
                this.group1.Items.Add(this.Btn_Mail_Antworten);
                this.group1.Items.Add(this.Get_Mail_Adress_Btn);
                this.group1.Items.Add(this.Create_Mail_Btn);
                this.group1.Label = "SollaNix";
                this.group1.Name = "group1";
                // 
                // Label_Top_Txt
                // 
                this.Label_Top_Txt.Label = "Sprachnachricht";
                this.Label_Top_Txt.Name = "Label_Top_Txt";
                // 
                // Btn_Mail_Neu
                // 
                this.Btn_Mail_Neu.Image = global::OutlookAddIn.Properties.Resources.Mikrofon_3_256;
                this.Btn_Mail_Neu.Label = "Mail: Neu";
                this.Btn_Mail_Neu.Name = "Btn_Mail_Neu";
                this.Btn_Mail_Neu.ShowImage = true;
                this.Btn_Mail_Neu.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.Btn_Mail_Neu_Click);
                // 
                // Btn_Mail_Antworten
                // 
                this.Btn_Mail_Antworten.Image = global::OutlookAddIn.Properties.Resources.Mikrofon_3_256;
                this.Btn_Mail_Antworten.Label = "Mail: Antworten";
                this.Btn_Mail_Antworten.Name = "Btn_Mail_Antworten";
                this.Btn_Mail_Antworten.ShowImage = true;
                this.Btn_Mail_Antworten.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.Btn_Mail_Antworten_Click);
                // 
                // Get_Mail_Adress_Btn
                // 
                this.Get_Mail_Adress_Btn.Label = "Get Mailadresse";
                this.Get_Mail_Adress_Btn.Name = "Get_Mail_Adress_Btn";
                this.Get_Mail_Adress_Btn.Visible = false;
                this.Get_Mail_Adress_Btn.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.Get_Mail_Adress_Btn_Click);
                // 
                // Create_Mail_Btn
                // 
                this.Create_Mail_Btn.Label = "Create Mail";
                this.Create_Mail_Btn.Name = "Create_Mail_Btn";
                this.Create_Mail_Btn.Visible = false;
                this.Create_Mail_Btn.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.Create_Mail_Btn_Click);
                // 
                // Ribbon1
                // 
                this.Name = "Ribbon1";
                this.RibbonType = resources.GetString("$this.RibbonType");
                this.Tabs.Add(this.Menue_Txt);
                this.Load += new Microsoft.Office.Tools.Ribbon.RibbonUIEventHandler(this.Ribbon1_Load);
                this.Menue_Txt.ResumeLayout(false);
                this.Menue_Txt.PerformLayout();
                this.group1.ResumeLayout(false);
                this.group1.PerformLayout();
                this.ResumeLayout(false);
        }
        #endregion

        /// <summary>
        /// Created and configured in InitializeComponent. The Load handler and the click handlers
        /// then reach them through these fields.
        /// </summary>
        internal Microsoft.Office.Tools.Ribbon.RibbonTab Menue_Txt;
        internal Microsoft.Office.Tools.Ribbon.RibbonGroup group1;
        internal Microsoft.Office.Tools.Ribbon.RibbonButton Btn_Mail_Neu;
        internal Microsoft.Office.Tools.Ribbon.RibbonLabel Label_Top_Txt;
        internal Microsoft.Office.Tools.Ribbon.RibbonButton Btn_Mail_Antworten;
        internal Microsoft.Office.Tools.Ribbon.RibbonButton Get_Mail_Adress_Btn;
        internal Microsoft.Office.Tools.Ribbon.RibbonButton Create_Mail_Btn;
    }
}
