// Stand-in for Add-in Express (AddinExpress.MSO/XL/WD): the add-in module with its host events, ribbon
// components with their events, Excel task-pane manager/items that create pane instances, task panes as
// Forms, and Excel application events. The host stand-in (stubs/ExcelHost) raises the events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using AddinExpress.XL;

namespace AddinExpress.MSO
{
    [Flags] public enum ADXOfficeHostApp { ohaExcel = 1, ohaWord = 2 }
    public enum HostAppType { ohaExcel = 1, ohaWord = 2 }
    // Which Office ribbons a control is generated for (bit flags; the designer also stores raw numbers).
    [Flags] public enum ADXRibbons { msrExcelWorkbook = 1 << 19, msrPowerPointPresentation = 1 << 24 }
    public enum ADXRibbonXControlSize { Regular, Large }
    public enum ADXRibbonXItemSize { Regular, Large }
    public enum ADXRibbonXBoxStyle { Horizontal, Vertical }

    // The module Excel loads; the host sets HostApplication/HostType and raises the lifecycle events.
    public class ADXAddinModule : Component
    {
        IContainer own;
        public ADXAddinModule() { CurrentInstance = this; }
        public static ADXAddinModule CurrentInstance { get; private set; }
        public object HostApplication { get; set; }
        public HostAppType HostType { get; set; } = HostAppType.ohaExcel;
        public ADXOfficeHostApp SupportedApps { get; set; } = ADXOfficeHostApp.ohaExcel;
        public bool HandleShortcuts { get; set; }
        public virtual IContainer GetContainer() => own ?? (own = new Container());
        public virtual void UninstallControls() { }
        // COM registration writes the Office add-in keys; the stand-in host loads the module directly.
        public static void ADXRegister(Type t) { }
        public static void ADXUnregister(Type t) { }
        public event EventHandler AddinInitialize, AddinStartupComplete, AddinBeginShutdown;
        public void RaiseAddinInitialize() => AddinInitialize?.Invoke(this, EventArgs.Empty);
        public void RaiseAddinStartupComplete() => AddinStartupComplete?.Invoke(this, EventArgs.Empty);
        public void RaiseAddinBeginShutdown() => AddinBeginShutdown?.Invoke(this, EventArgs.Empty);
        // Components the designer put into the module's container (tabs, context menus, managers, app events).
        public IEnumerable<T> ComponentsOf<T>() => GetContainer()?.Components.OfType<T>() ?? Enumerable.Empty<T>();
    }

    public interface IRibbonControl { string Id { get; } }
    public delegate void ADXRibbonOnClick_EventHandler(object sender, IRibbonControl control, bool pressed);
    public delegate void ADXRibbonOnChange_EventHandler(object sender, IRibbonControl control, string text);
    public delegate void ADXRibbonOnAction_EventHandler(object sender, IRibbonControl control, string selectedId, int selectedIndex);

    // Base of every ribbon component: identity, caption, image, state, children, and the click event.
    public class ADXRibbonCustomControl : Component, IRibbonControl
    {
        public ADXRibbonCustomControl() { }
        public ADXRibbonCustomControl(IContainer container) { container?.Add(this); }
        public string Id { get; set; } = "";
        public string Caption { get; set; } = "";
        public string ScreenTip { get; set; } = "";
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public ADXRibbons Ribbons { get; set; }
        public List<ADXRibbonCustomControl> Controls { get; } = new List<ADXRibbonCustomControl>();
        public int Image { get; set; } = -1;
        public ImageList ImageList { get; set; }
        public Color ImageTransparentColor { get; set; } = Color.Transparent;
        public ADXRibbonXControlSize Size { get; set; }
        public bool ToggleButton { get; set; }
        public bool Pressed { get; set; }
        // The picture the control shows: ImageList entry Image, with ImageTransparentColor made transparent.
        public Bitmap GetImage()
        {
            if (ImageList == null || Image < 0 || Image >= ImageList.Images.Count) return null;
            var b = new Bitmap(ImageList.Images[Image]);
            if (ImageTransparentColor.A != 0) b.MakeTransparent(ImageTransparentColor);
            return b;
        }
        public ADXRibbonEditBox AsRibbonEditBox => this as ADXRibbonEditBox;
        public ADXRibbonDropDown AsRibbonDropDown => this as ADXRibbonDropDown;
        public ADXRibbonItem AsRibbonItem => this as ADXRibbonItem;
        public event ADXRibbonOnClick_EventHandler OnClick;
        // The user clicked the control: check boxes and toggle buttons flip Pressed first.
        public void PerformClick()
        {
            if (!Enabled) return;
            if (ToggleButton || this is ADXRibbonCheckBox) Pressed = !Pressed;
            OnClick?.Invoke(this, this, Pressed);
        }
        public override string ToString() => string.IsNullOrEmpty(Caption) ? Id : Caption;
    }

    public class ADXRibbonTab : ADXRibbonCustomControl
    {
        public ADXRibbonTab(IContainer c) : base(c) { }
        // Selects the tab in the host's ribbon.
        public event EventHandler Activated;
        public void Activate() => Activated?.Invoke(this, EventArgs.Empty);
    }
    public class ADXRibbonGroup : ADXRibbonCustomControl
    {
        public ADXRibbonGroup(IContainer c) : base(c) { }
        public bool CenterVertically { get; set; }
        public bool AutoScale { get; set; }
    }
    public class ADXRibbonBox : ADXRibbonCustomControl
    {
        public ADXRibbonBox(IContainer c) : base(c) { }
        public ADXRibbonXBoxStyle BoxStyle { get; set; }
    }
    public class ADXRibbonButton : ADXRibbonCustomControl { public ADXRibbonButton(IContainer c) : base(c) { } }
    public class ADXRibbonSplitButton : ADXRibbonCustomControl { public ADXRibbonSplitButton(IContainer c) : base(c) { } }
    public class ADXRibbonCheckBox : ADXRibbonCustomControl { public ADXRibbonCheckBox(IContainer c) : base(c) { } }
    public class ADXRibbonLabel : ADXRibbonCustomControl { public ADXRibbonLabel(IContainer c) : base(c) { } }
    public class ADXRibbonMenuSeparator : ADXRibbonCustomControl { public ADXRibbonMenuSeparator(IContainer c) : base(c) { } }
    public class ADXRibbonMenu : ADXRibbonCustomControl
    {
        public ADXRibbonMenu(IContainer c) : base(c) { }
        public ADXRibbonXItemSize ItemSize { get; set; }
    }
    public class ADXRibbonContextMenu : ADXRibbonCustomControl
    {
        public ADXRibbonContextMenu(IContainer c) : base(c) { }
        public List<string> ContextMenuNames { get; } = new List<string>();
    }
    // An entry of a drop-down or combo box list.
    public class ADXRibbonItem : ADXRibbonCustomControl { }

    // Edit box and combo box: a text the user types; OnChange reports it.
    public class ADXRibbonCustomComboBox : ADXRibbonCustomControl
    {
        public ADXRibbonCustomComboBox(IContainer c) : base(c) { }
        public string Text { get; set; } = "";
        public bool ShowCaption { get; set; } = true;
        public event ADXRibbonOnChange_EventHandler OnChange;
        public void PerformChange(string text)
        {
            if (!Enabled) return;
            Text = text ?? "";
            OnChange?.Invoke(this, this, Text);
        }
    }
    public class ADXRibbonEditBox : ADXRibbonCustomComboBox { public ADXRibbonEditBox(IContainer c) : base(c) { } }
    public class ADXRibbonComboBox : ADXRibbonCustomComboBox
    {
        public ADXRibbonComboBox(IContainer c) : base(c) { }
        // The list the user can pick a text from.
        public List<ADXRibbonItem> Items { get; } = new List<ADXRibbonItem>();
    }
    public class ADXRibbonDropDown : ADXRibbonCustomControl
    {
        public ADXRibbonDropDown(IContainer c) : base(c) { }
        public List<ADXRibbonItem> Items { get; } = new List<ADXRibbonItem>();
        public int SelectedItemIndex { get; set; } = -1;
        public event ADXRibbonOnAction_EventHandler OnAction;
        // The user picked entry index of the list.
        public void PerformAction(int index)
        {
            if (!Enabled || index < 0 || index >= Items.Count) return;
            SelectedItemIndex = index;
            OnAction?.Invoke(this, this, Items[index].Id, index);
        }
    }

    // Excel application events the host raises.
    public class ADXHostBeforeActionEventArgs : EventArgs
    {
        public ADXHostBeforeActionEventArgs(object hostObject) { HostObject = hostObject; }
        public object HostObject { get; }
        public bool Cancel { get; set; }
    }
    public delegate void ADXExcelSheetSelection_EventHandler(object sender, object sheet, object range);
    public delegate void ADXExcelWorkbookAfterSave_EventHandler(object sender, object workbook, bool success);
    public delegate void ADXHostBeforeAction_EventHandler(object sender, ADXHostBeforeActionEventArgs e);
    public class ADXExcelAppEvents : Component
    {
        public ADXExcelAppEvents(IContainer c) { c?.Add(this); }
        public event ADXExcelSheetSelection_EventHandler SheetSelectionChange;
        public event ADXExcelWorkbookAfterSave_EventHandler WorkbookAfterSave;
        public event ADXHostBeforeAction_EventHandler WorkbookBeforeClose;
        public void RaiseSheetSelectionChange(object sheet, object range) => SheetSelectionChange?.Invoke(this, sheet, range);
        public void RaiseWorkbookAfterSave(object workbook, bool success) => WorkbookAfterSave?.Invoke(this, workbook, success);
        // Returns False when a handler cancelled the close.
        public bool RaiseWorkbookBeforeClose(object workbook)
        {
            var e = new ADXHostBeforeActionEventArgs(workbook);
            WorkbookBeforeClose?.Invoke(this, e);
            return !e.Cancel;
        }
    }
    public class ADXExcelSheetModule : Component { }
    public class ADXAddinAdditionalModuleItem : Component { }

    // Common part of Excel and Word task panes: a Form the host docks (TopLevel = False) beside the document.
    public class ADXTaskPaneForm : Form
    {
        static ADXTaskPaneForm activePane;
        ADXRegionState state = ADXRegionState.Normal;
        bool shown;
        public ADXTaskPaneForm() { Enter += (s, e) => activePane = this; }
        public event EventHandler<ADXBeforeTaskPaneShowEventArgs> ADXBeforeTaskPaneShow;
        public event EventHandler<ADXAfterTaskPaneShowEventArgs> ADXAfterTaskPaneShow;
        // Raised for the host when RegionState changes or the pane is activated.
        public event EventHandler RegionStateChanged;
        public ADXRegionState RegionState
        {
            get => state;
            set
            {
                if (state == value) return;
                var wasHidden = state == ADXRegionState.Hidden;
                state = value;
                if (value == ADXRegionState.Hidden && activePane == this) activePane = null;
                RegionStateChanged?.Invoke(this, EventArgs.Empty);
                if (wasHidden && value != ADXRegionState.Hidden && Parent != null) ShowPane();
            }
        }
        public bool Active => activePane == this && state != ADXRegionState.Hidden && Visible;
        public new void Activate()
        {
            if (state == ADXRegionState.Hidden || state == ADXRegionState.Minimized) RegionState = ADXRegionState.Normal;
            // Brought forward: the host's tab that holds the pane is selected.
            if (Parent is TabPage page && page.Parent is TabControl tabs) tabs.SelectedTab = page;
            if (!Visible && Parent != null) ShowPane();
            activePane = this;
            RegionStateChanged?.Invoke(this, EventArgs.Empty);
        }
        // The host shows the pane: ADXBeforeTaskPaneShow, the pane becomes visible, ADXAfterTaskPaneShow.
        public void ShowPane()
        {
            ADXBeforeTaskPaneShow?.Invoke(this, new ADXBeforeTaskPaneShowEventArgs());
            if (!shown) { shown = true; Show(); } else Visible = true;
            ADXAfterTaskPaneShow?.Invoke(this, new ADXAfterTaskPaneShowEventArgs());
        }
    }
}

namespace AddinExpress.XL
{
    using AddinExpress.MSO;

    // Hidden: not shown; Minimized (= Collapsed): header only; Normal (= Docked): docked; Maximized: fills the area.
    public enum ADXRegionState
    {
        Hidden = 0, Minimized = 1, Maximized = 2, Normal = 3, Float = 4,
        rsMinimized = Minimized, rsNormal = Normal, Collapsed = Minimized, Docked = Normal, DisplayedOpen = Normal,
        xlTaskPaneDock = Normal, xlTaskPaneFloat = Float
    }
    // Numbers as the designer stores them.
    public enum ADXExcelTaskPanePosition { Top = 1, Bottom = 2, Left = 3, Right = 6 }
    [Flags] public enum ADXExcelAllowedDropPositions { Top = 1, Bottom = 2, Left = 4, Right = 8 }

    public class ADXBeforeTaskPaneShowEventArgs : EventArgs { }
    public class ADXAfterTaskPaneShowEventArgs : EventArgs { }
    public class ADXInitializeEventArgs : EventArgs { }
    public class ADXErrorEventArgs : EventArgs
    {
        public ADXErrorEventArgs(Exception error) { ADXError = error; }
        public Exception ADXError { get; }
    }

    public class ADXExcelTaskPane : ADXTaskPaneForm { }
    public class ADXPivotTableEventsSinkHelper { }

    public class ADXExcelTaskPanesManager : Component
    {
        public ADXExcelTaskPanesManager(IContainer c) { Items = new ADXExcelTaskPanesCollection(this); c?.Add(this); }
        public ADXExcelTaskPanesCollection Items { get; }
        public ADXAddinModule Owner { get; private set; }
        public void SetOwner(ADXAddinModule owner) { Owner = owner; }
        public event EventHandler<ADXInitializeEventArgs> ADXInitialize;
        public event EventHandler<ADXErrorEventArgs> ADXError;
        public void RaiseADXInitialize() => ADXInitialize?.Invoke(this, new ADXInitializeEventArgs());
        internal void RaiseError(Exception ex) => ADXError?.Invoke(this, new ADXErrorEventArgs(ex));
    }
    public class ADXExcelTaskPanesCollection : List<ADXExcelTaskPanesCollectionItem>
    {
        readonly ADXExcelTaskPanesManager manager;
        internal ADXExcelTaskPanesCollection(ADXExcelTaskPanesManager m) { manager = m; }
        public new void Add(ADXExcelTaskPanesCollectionItem item) { item.Manager = manager; base.Add(item); }
    }

    // One task pane of the manager: which class, where, and the instance once it is created.
    public class ADXExcelTaskPanesCollectionItem : Component
    {
        ADXExcelTaskPane instance;
        public ADXExcelTaskPanesCollectionItem(IContainer c) { c?.Add(this); }
        public ADXExcelTaskPanesManager Manager { get; internal set; }
        public string TaskPaneClassName { get; set; } = "";
        public ADXExcelTaskPanePosition Position { get; set; } = ADXExcelTaskPanePosition.Right;
        public ADXExcelAllowedDropPositions AllowedDropPositions { get; set; }
        public ADXRegionState DefaultRegionState { get; set; } = ADXRegionState.Normal;
        public bool AlwaysShowHeader { get; set; }
        public bool IsDragDropAllowed { get; set; }
        public bool Enabled { get; set; } = true;
        // The pane of an enabled item, created when first asked and reused; Nothing for a disabled item.
        public ADXExcelTaskPane TaskPaneInstance
        {
            get
            {
                if (instance != null && !instance.IsDisposed) return instance;
                return Enabled ? CreateTaskPaneInstance() : null;
            }
        }
        public ADXExcelTaskPane CreateTaskPaneInstance()
        {
            if (instance != null && !instance.IsDisposed) return instance;
            try
            {
                var t = FindType(TaskPaneClassName) ?? throw new TypeLoadException("Task pane class not found: " + TaskPaneClassName);
                instance = (ADXExcelTaskPane)Activator.CreateInstance(t);
                instance.RegionState = DefaultRegionState;
                return instance;
            }
            catch (Exception ex)
            {
                Manager?.RaiseError(ex is System.Reflection.TargetInvocationException && ex.InnerException != null ? ex.InnerException : ex);
                return null;
            }
        }
        Type FindType(string name)
        {
            var first = Manager?.Owner?.GetType().Assembly.GetType(name);
            return first ?? AppDomain.CurrentDomain.GetAssemblies().Select(a => a.GetType(name)).FirstOrDefault(t => t != null);
        }
    }
}

namespace AddinExpress.WD
{
    using AddinExpress.MSO;

    public class ADXWordTaskPane : ADXTaskPaneForm { }

    // Word's task-pane manager: like the Excel one, its items create the pane of TaskPaneClassName.
    public class ADXWordTaskPanesManager : Component
    {
        public ADXWordTaskPanesManager(IContainer c) { c?.Add(this); }
        public List<ADXWordTaskPanesCollectionItem> Items { get; } = new List<ADXWordTaskPanesCollectionItem>();
        public ADXAddinModule Owner { get; private set; }
        public void SetOwner(ADXAddinModule owner) { Owner = owner; }
    }
    public class ADXWordTaskPanesCollectionItem : Component
    {
        ADXWordTaskPane instance;
        public ADXWordTaskPanesCollectionItem(IContainer c) { c?.Add(this); }
        public string TaskPaneClassName { get; set; } = "";
        public AddinExpress.XL.ADXExcelTaskPanePosition Position { get; set; } = AddinExpress.XL.ADXExcelTaskPanePosition.Right;
        public bool Enabled { get; set; } = true;
        public ADXWordTaskPane TaskPaneInstance
        {
            get
            {
                if ((instance == null || instance.IsDisposed) && Enabled)
                    instance = (ADXWordTaskPane)Activator.CreateInstance(AppDomain.CurrentDomain.GetAssemblies()
                        .Select(a => a.GetType(TaskPaneClassName)).First(t => t != null));
                return instance;
            }
        }
    }
}
