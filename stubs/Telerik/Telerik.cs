// Stand-in for Telerik UI for WinForms (Telerik.WinControls): the menu items, context menu, buttons,
// page view, waiting bar and desktop alert the add-in uses, built on plain WinForms controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls
{
    /// <summary>
    /// Imitates the Telerik WinForms controls with plain WinForms. A RadItem only holds text, an
    /// image and a Click event, and becomes a real control only when shown. RadContextMenu and
    /// RadDropDownButton build a new ContextMenuStrip from their Items on every show and dispose
    /// the previous one. Each entry they build calls PerformClick on its item. RadDesktopAlert
    /// likewise builds a new top-most Form on each Show and closes any earlier one. When an
    /// ImageList is given, an item without its own Image takes one from the list by ImageIndex,
    /// then by ImageKey. RadWaitingBar repaints from a timer that advances a step counter.
    /// </summary>
    public enum ElementVisibility { Visible, Hidden, Collapsed }
    public enum ClickMode { Release, Press, Hover }

    public class DisposableObject : Component { }

    // An element of a menu, button row or waiting bar: text, image and a Click event.
    public class RadItem : Component
    {
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
        public string ImageKey { get; set; } = "";
        public ElementVisibility Visibility { get; set; }
        public TextImageRelation TextImageRelation { get; set; }
        public bool StretchHorizontally { get; set; }
        public bool StretchVertically { get; set; }
        public event EventHandler Click;

        public void PerformClick() => OnClick(EventArgs.Empty);
        protected virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);

        internal virtual Image ShownImage(ImageList list)
        {
            if (Image != null || list == null) return Image;
            if (ImageIndex >= 0 && ImageIndex < list.Images.Count) return list.Images[ImageIndex];
            return ImageKey != "" && list.Images.ContainsKey(ImageKey) ? list.Images[ImageKey] : null;
        }
    }
}

namespace Telerik.WinControls.Enumerations
{
    public enum WaitingBarStyles { Indeterminate, FadingRing }
}

namespace Telerik.WinControls.UI
{
    public enum PageViewMode { Strip, Outlook }
    public enum PageViewItemSizeMode { Individual, EqualSize }
    public enum AlertScreenPosition { TopLeft, TopRight, BottomLeft, BottomRight }

    public class RadMenuItem : RadItem
    {
        public RadMenuItem() { }
        public RadMenuItem(string text) { Text = text; }
        public List<RadItem> Items { get; } = new List<RadItem>();
        public bool IsSharedImage { get; set; } = true;
    }

    public class RadMenuHeaderItem : RadItem
    {
        public RadMenuHeaderItem() { }
        public RadMenuHeaderItem(string text) { Text = text; }
        public ContentAlignment TextAlignment { get; set; } = ContentAlignment.MiddleLeft;
    }

    public class RadMenuSeparatorItem : RadItem { }

    public class FadingRingWaitingBarIndicatorElement : RadItem { }

    // The button of an alert or of a menu button item; bindable so a setting can drive ClickMode.
    public class RadButtonElement : RadItem, IBindableComponent
    {
        ControlBindingsCollection bindings;
        public ClickMode ClickMode { get; set; }
        public bool AutoToolTip { get; set; }
        public string AccessibleName { get; set; }
        public string AccessibleDescription { get; set; }
        public ContentAlignment Alignment { get; set; } = ContentAlignment.MiddleCenter;
        public float AngleTransform { get; set; }
        public bool FlipText { get; set; }
        public Padding Margin { get; set; }
        public Padding Padding { get; set; }
        public bool RightToLeft { get; set; }
        public Orientation TextOrientation { get; set; }
        public BindingContext BindingContext { get; set; } = new BindingContext();
        public ControlBindingsCollection DataBindings => bindings ?? (bindings = new ControlBindingsCollection(this));
    }

    // A menu entry drawn as a button; its click also clicks the inner button element.
    public class RadMenuButtonItem : RadItem
    {
        public RadButtonElement ButtonElement { get; } = new RadButtonElement();
        public RadItem GetChildAt(int index) => ButtonElement;
        public Size MinSize { get; set; }
        public bool AutoSize { get; set; }
        protected override void OnClick(EventArgs e) { base.OnClick(e); ButtonElement.PerformClick(); }
        internal override Image ShownImage(ImageList list) => base.ShownImage(list) ?? ButtonElement.Image;
    }

    // Holds menu items and shows them as a WinForms ContextMenuStrip.
    public class RadContextMenu : Component
    {
        ContextMenuStrip strip;
        public RadContextMenu() { }
        public RadContextMenu(IContainer container) { container?.Add(this); }
        public List<RadItem> Items { get; } = new List<RadItem>();
        public ImageList ImageList { get; set; }

        public void Show(int x, int y) => Show(new Point(x, y));
        public void Show(Control control, int x, int y) => Show(control.PointToScreen(new Point(x, y)));
        public void Show(Point screen)
        {
            strip?.Dispose();
            strip = new ContextMenuStrip();
            strip.Items.AddRange(Build(Items, ImageList));
            strip.Show(screen);
        }

        internal static ToolStripItem[] Build(List<RadItem> items, ImageList list)
        {
            var result = new List<ToolStripItem>();
            foreach (RadItem item in items)
            {
                // Hidden and Collapsed items are both left out of the menu here. In Telerik, a
                // Hidden element is not drawn but still takes up its space in the layout.
                if (item.Visibility != ElementVisibility.Visible) continue;
                if (item is RadMenuSeparatorItem) { result.Add(new ToolStripSeparator()); continue; }
                if (item is RadMenuHeaderItem)
                {
                    var label = new ToolStripLabel(item.Text, item.ShownImage(list));
                    label.Font = new Font(label.Font, FontStyle.Bold);
                    result.Add(label);
                    continue;
                }
                var entry = new ToolStripMenuItem(item.Text, item.ShownImage(list));
                if (item is RadMenuItem menu && menu.Items.Count > 0)
                    entry.DropDownItems.AddRange(Build(menu.Items, list));
                RadItem clicked = item;
                entry.Click += (s, e) => clicked.PerformClick();
                result.Add(entry);
            }
            return result.ToArray();
        }
    }

    public class RadContextMenuManager : Component { }

    public class RadButton : Button, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    // A button that opens its Items as a drop-down menu.
    public class RadDropDownButton : RadButton
    {
        ContextMenuStrip strip;
        public List<RadItem> Items { get; } = new List<RadItem>();
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            strip?.Dispose();
            strip = new ContextMenuStrip();
            strip.Items.AddRange(RadContextMenu.Build(Items, null));
            strip.Show(this, new Point(0, Height));
        }
    }

    public class RadTextBoxControl : TextBox { }

    public class RootRadElement
    {
        public Rectangle ControlBounds { get; set; }
    }

    public class RadPageViewPage : TabPage
    {
        public SizeF ItemSize { get; set; }
    }

    // Pages are tabs; Pages(i) gives the i-th page.
    public class RadPageView : TabControl, ISupportInitialize
    {
        public RadPageView() { Pages = new PageCollection(this); }
        public PageCollection Pages { get; }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public PageViewMode ViewMode { get; set; }
        public PageViewItemSizeMode ItemSizeMode { get; set; }
        public RadPageViewPage SelectedPage
        {
            get => SelectedTab as RadPageViewPage;
            set => SelectedTab = value;
        }
        public event EventHandler SelectedPageChanged;
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            SelectedPageChanged?.Invoke(this, e);
        }
        public void BeginInit() { }
        public void EndInit() { }

        public class PageCollection
        {
            readonly RadPageView owner;
            internal PageCollection(RadPageView owner) { this.owner = owner; }
            public RadPageViewPage this[int index] => (RadPageViewPage)owner.TabPages[index];
            public int Count => owner.TabPages.Count;
        }
    }

    // Animated "busy" indicator: a ring of fading dots (or a sliding block) plus optional text.
    public class RadWaitingBar : Control, ISupportInitialize
    {
        readonly Timer timer = new Timer { Interval = 80 };
        int step;
        public RadWaitingBar()
        {
            DoubleBuffered = true;
            timer.Tick += (s, e) => { step++; Invalidate(); };
        }
        public WaitingBarStyles WaitingStyle { get; set; }
        public bool ShowText { get; set; }
        public List<RadItem> WaitingIndicators { get; } = new List<RadItem>();
        bool IsWaiting => timer.Enabled;
        public void StartWaiting() { timer.Start(); Invalidate(); }
        public void StopWaiting() { timer.Stop(); step = 0; Invalidate(); }
        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            if (WaitingStyle == WaitingBarStyles.FadingRing)
            {
                int h = Height - (ShowText ? Font.Height : 0);
                float r = Math.Max(4, Math.Min(Width, h) / 2f - 6), d = Math.Max(3, r / 4);
                PointF c = new PointF(Width / 2f, h / 2f);
                for (int i = 0; i < 8; i++)
                {
                    double a = i * Math.PI / 4;
                    int alpha = IsWaiting ? 255 - ((step - i) % 8 + 8) % 8 * 30 : 60;
                    using (var b = new SolidBrush(Color.FromArgb(alpha, ForeColor)))
                        g.FillEllipse(b, c.X + r * (float)Math.Cos(a) - d / 2, c.Y + r * (float)Math.Sin(a) - d / 2, d, d);
                }
            }
            else if (IsWaiting)
            {
                int w = Math.Max(10, Width / 5), x = step * 6 % (Width + w) - w;
                using (var b = new SolidBrush(SystemColors.Highlight)) g.FillRectangle(b, x, 2, w, Height - 4);
            }
            if (ShowText)
                TextRenderer.DrawText(g, Text, Font, ClientRectangle, ForeColor,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.Bottom);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) timer.Dispose();
            base.Dispose(disposing);
        }
    }

    // A small always-on-top notification window in a corner of the screen.
    public class RadDesktopAlert : DisposableObject
    {
        Form window;
        public RadDesktopAlert() { }
        public RadDesktopAlert(IContainer container) { container?.Add(this); }
        public string CaptionText { get; set; } = "";
        public string ContentText { get; set; } = "";
        public Image ContentImage { get; set; }
        public List<RadItem> ButtonItems { get; } = new List<RadItem>();
        public bool AutoClose { get; set; } = true;
        public float Opacity { get; set; } = 1f;
        public AlertScreenPosition ScreenPosition { get; set; } = AlertScreenPosition.BottomRight;
        /// <summary>
        /// ThemeName is stored but never applied in this stub. In Telerik, it picks the theme the
        /// alert is drawn with.
        /// </summary>
        public string ThemeName { get; set; }
        public event EventHandler Opened;

        public void Show()
        {
            Hide();
            var f = new Form
            {
                Text = CaptionText, FormBorderStyle = FormBorderStyle.FixedToolWindow, TopMost = true,
                ShowInTaskbar = false, StartPosition = FormStartPosition.Manual, ClientSize = new Size(320, 110),
                Opacity = Opacity <= 0 ? 1 : Opacity
            };
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 34, FlowDirection = FlowDirection.RightToLeft };
            foreach (RadItem item in ButtonItems)
            {
                var b = new Button { Text = item.Text, Image = item.Image, AutoSize = true, TextImageRelation = item.TextImageRelation };
                RadItem clicked = item;
                b.Click += (s, e) => { clicked.PerformClick(); f.Close(); };
                buttons.Controls.Add(b);
            }
            var text = new Label { Text = ContentText, Dock = DockStyle.Fill, Padding = new Padding(6) };
            f.Controls.Add(text);
            if (ContentImage != null)
                f.Controls.Add(new PictureBox { Image = ContentImage, Dock = DockStyle.Left, Width = 64, SizeMode = PictureBoxSizeMode.CenterImage });
            f.Controls.Add(buttons);
            Rectangle area = Screen.PrimaryScreen.WorkingArea;
            bool right = ScreenPosition == AlertScreenPosition.TopRight || ScreenPosition == AlertScreenPosition.BottomRight;
            bool bottom = ScreenPosition >= AlertScreenPosition.BottomLeft;
            f.Location = new Point(right ? area.Right - f.Width - 8 : area.Left + 8, bottom ? area.Bottom - f.Height - 8 : area.Top + 8);
            if (AutoClose)
            {
                // The alert closes after a fixed eight seconds here. In Telerik's RadDesktopAlert,
                // the delay comes from AutoCloseDelay.
                var t = new Timer { Interval = 8000 };
                t.Tick += (s, e) => { t.Dispose(); f.Close(); };
                t.Start();
            }
            window = f;
            f.Show();
            Opened?.Invoke(this, EventArgs.Empty);
        }

        void Hide()
        {
            if (window != null && !window.IsDisposed) window.Close();
            window = null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Hide();
            base.Dispose(disposing);
        }
    }

    public class ListViewDataItem
    {
        public string Text { get; set; }
        public object Key { get; set; }
        public Image Image { get; set; }
        public TextImageRelation TextImageRelation { get; set; }
    }
}
