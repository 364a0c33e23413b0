// Stand-in for the Office add-in runtime, which cannot be had here: the ribbon classes and the
// add-in base class, as far as the add-in calls them. As the runtime does, OutlookAddInBase.Startup
// creates the add-in's ribbons and raises their Load; a host clicks a button with PerformClick.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using Microsoft.Office.Tools.Ribbon;

namespace Microsoft.Office.Tools.Ribbon
{
    /// <summary>
    /// Only Office is defined here, whereas the runtime's enumeration also has Custom.
    /// </summary>
    public enum RibbonControlIdType { Office }

    public class RibbonControlId
    {
        public RibbonControlIdType ControlIdType { get; set; }
    }

    public class RibbonComponent
    {
        public string Name { get; set; }
        public string Label { get; set; }
        public bool Visible { get; set; } = true;
        /// <summary>
        /// The layout calls do nothing in this stub, whereas the runtime's components use them to
        /// suspend and resume layout while the designer code sets many properties.
        /// </summary>
        public void SuspendLayout() { }
        public void ResumeLayout(bool performLayout) { }
        public void PerformLayout() { }
    }

    public class RibbonTab : RibbonComponent
    {
        public RibbonControlId ControlId { get; } = new RibbonControlId();
        public IList<RibbonGroup> Groups { get; } = new List<RibbonGroup>();
    }

    public class RibbonGroup : RibbonComponent
    {
        public IList<RibbonComponent> Items { get; } = new List<RibbonComponent>();
    }

    public class RibbonLabel : RibbonComponent { }

    public class RibbonButton : RibbonComponent
    {
        public Image Image { get; set; }
        public bool ShowImage { get; set; }
        public event RibbonControlEventHandler Click;

        public void PerformClick()
        {
            if (Click != null) Click(this, new RibbonControlEventArgs());
        }
    }

    public class RibbonControlEventArgs : EventArgs { }

    public class RibbonUIEventArgs : EventArgs { }

    public delegate void RibbonControlEventHandler(object sender, RibbonControlEventArgs e);

    public delegate void RibbonUIEventHandler(object sender, RibbonUIEventArgs e);

    public class RibbonFactory
    {
        public RibbonTab CreateRibbonTab() { return new RibbonTab(); }
        public RibbonGroup CreateRibbonGroup() { return new RibbonGroup(); }
        public RibbonLabel CreateRibbonLabel() { return new RibbonLabel(); }
        public RibbonButton CreateRibbonButton() { return new RibbonButton(); }
    }

    public class RibbonBase : Component
    {
        public RibbonBase(RibbonFactory factory) { Factory = factory; }
        public RibbonFactory Factory { get; }
        public string Name { get; set; }
        public string RibbonType { get; set; }
        public IList<RibbonTab> Tabs { get; } = new List<RibbonTab>();
        public event RibbonUIEventHandler Load;
        public void SuspendLayout() { }
        public void ResumeLayout(bool performLayout) { }

        internal void OnLoad()
        {
            if (Load != null) Load(this, new RibbonUIEventArgs());
        }
    }

    public abstract class RibbonCollectionBase
    {
        protected RibbonCollectionBase(RibbonFactory factory) { }
    }
}

namespace Microsoft.Office.Tools.Outlook
{
    public interface IFormRegion { }

    public class FormRegionCollectionBase : List<IFormRegion>
    {
        public FormRegionCollectionBase(IList<IFormRegion> list) : base(list) { }
    }

    public class Factory
    {
        private readonly RibbonFactory ribbonFactory = new RibbonFactory();
        public RibbonFactory GetRibbonFactory() { return ribbonFactory; }
    }

    public class OutlookAddInBase
    {
        protected OutlookAddInBase(Factory factory) { }

        public RibbonBase[] Ribbons { get; private set; }

        protected virtual RibbonBase[] CreateRibbonObjects() { return new RibbonBase[0]; }

        // The host loads the add-in: its ribbons are created and their Load raised.
        public void Startup()
        {
            Ribbons = CreateRibbonObjects();
            foreach (RibbonBase ribbon in Ribbons) ribbon.OnLoad();
        }

        // No form regions are shown here.
        public IList<IFormRegion> GetFormRegions() { return new List<IFormRegion>(); }

        public FormRegionCollectionBase GetFormRegions(object windowOrInspector, Type formRegionCollectionType)
        {
            return (FormRegionCollectionBase)Activator.CreateInstance(formRegionCollectionType, GetFormRegions());
        }
    }
}
