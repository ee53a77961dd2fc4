// Stand-in for sevSoft.OutBar: an Outlook-style bar of group headers; the open group lists its items
// as clickable rows. Group numbers (Group, GroupClickEventArgs.Index) count from 1.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace sevSoft
{
    public class OutBar : UserControl
    {
        // What groups and items share: key, caption, image, visibility, tooltip.
        public abstract class ItemBase
        {
            internal object owner;
            string text = "";
            Image image;
            bool visible = true;
            public string Key { get; set; } = "";
            public string Text { get => text; set { text = value ?? ""; Changed(); } }
            public Image Image { get => image; set { image = value; Changed(); } }
            public bool Visible { get => visible; set { visible = value; Changed(); } }
            public Color ForeColor { get; set; } = Color.Empty;
            public bool FontBold { get; set; }
            public string ToolTipText { get; set; } = "";
            public ToolTipIcon ToolTipIcon { get; set; }
            internal void Changed() => Notify(owner);
            internal static void Notify(object owner)
            {
                if (owner is ItemBase parent) parent.Changed();
                else (owner as OutBar)?.Invalidate();
            }
        }

        public class MenuItem : ItemBase
        {
            bool isChecked;
            public MenuItem() { }
            public MenuItem(string key, string text, Image image) { Key = key; Text = text; Image = image; }
            public string ToolTipTitle { get; set; } = "";
            public bool Checked { get => isChecked; set { isChecked = value; Changed(); } }
            public void SetChecked(bool value) => Checked = value;
        }

        public class GroupItem : ItemBase
        {
            public enum TextAlignment { Left, Near, Locked }
            public enum DisplayStyle { Icon, SmallHeadings, LargeHeadings }
            public GroupItem() { MenuItems = new MenuItemCollection(this); }
            public MenuItemCollection MenuItems { get; }
            public Color BackColorFrom { get; set; } = Color.Empty;
            public Color BackColorTo { get; set; } = Color.Empty;
            public DisplayStyle ItemDisplayStyle { get; set; } = DisplayStyle.SmallHeadings;
            // The item last clicked (OutBar.ItemCur) while this group is open.
            public MenuItem SelectedItem =>
                owner is OutBar bar && bar.SelectedGroup == this && bar.ItemCur >= 1 && bar.ItemCur <= MenuItems.Count
                    ? MenuItems[bar.ItemCur - 1] : null;
        }

        public class EntryCollection<T> : Collection<T> where T : ItemBase
        {
            readonly object owner;
            internal EntryCollection(object owner) { this.owner = owner; }
            protected override void InsertItem(int index, T item) { item.owner = owner; base.InsertItem(index, item); ItemBase.Notify(owner); }
            protected override void SetItem(int index, T item) { item.owner = owner; base.SetItem(index, item); ItemBase.Notify(owner); }
            protected override void RemoveItem(int index) { base.RemoveItem(index); ItemBase.Notify(owner); }
            protected override void ClearItems() { base.ClearItems(); ItemBase.Notify(owner); }
        }

        public class MenuItemCollection : EntryCollection<MenuItem>
        {
            internal MenuItemCollection(GroupItem owner) : base(owner) { }
            public MenuItem Add(string key, string text, Image image)
            {
                var item = new MenuItem(key, text, image);
                Add(item);
                return item;
            }
        }

        public class GroupItemCollection : EntryCollection<GroupItem>
        {
            internal GroupItemCollection(OutBar owner) : base(owner) { }
            public GroupItem Add(string text) => Add("", text, null);
            public GroupItem Add(string key, string text, Image image)
            {
                var group = new GroupItem { Key = key, Text = text, Image = image };
                Add(group);
                return group;
            }
        }

        public class GroupClickEventArgs : EventArgs
        {
            public GroupClickEventArgs(int index, string key, MouseButtons button) { Index = index; Key = key; Button = button; }
            public int Index { get; }
            public string Key { get; }
            public MouseButtons Button { get; }
        }

        public class ItemClickEventArgs : EventArgs
        {
            public ItemClickEventArgs(string key, MouseButtons button) { Key = key; Button = button; }
            public string Key { get; }
            public MouseButtons Button { get; }
        }

        public event EventHandler<GroupClickEventArgs> GroupClick;
        public event EventHandler<ItemClickEventArgs> ItemClick;
        public event EventHandler<ItemClickEventArgs> ItemDoubleClick;

        readonly ToolTip tip = new ToolTip();
        int group, groupStartUp, itemCur, scroll;
        bool groupUnraised;
        // Hit codes: group header g -> -g, item i (1-based) -> i, nothing -> 0.
        int hover, pressed;
        string tipShown;

        public OutBar()
        {
            GroupItems = new GroupItemCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
        }

        public GroupItemCollection GroupItems { get; }
        public int Group { get => group; set { if (value != group) SetGroup(value); } }
        public int GroupStartUp { get => groupStartUp; set { groupStartUp = value; group = value; Invalidate(); } }
        public int ItemCur { get => itemCur; set { itemCur = value; Invalidate(); } }
        public GroupItem SelectedGroup => OpenGroup(out _);

        // Opens group `index` (1-based) and raises GroupClick once the bar is on screen.
        public void SetGroup(int index) => SetGroup(index, MouseButtons.None);

        void SetGroup(int index, MouseButtons button)
        {
            group = index;
            itemCur = 0;
            scroll = 0;
            Invalidate();
            groupUnraised = !IsHandleCreated;
            if (IsHandleCreated && index >= 1 && index <= GroupItems.Count)
                GroupClick?.Invoke(this, new GroupClickEventArgs(index, GroupItems[index - 1].Key, button));
        }

        // A group opened before the bar was on screen raises its GroupClick once the bar is there and its form
        // has finished loading (scaled and laid out).
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (groupUnraised) BeginInvoke((Action)(() => { if (groupUnraised) SetGroup(group); }));
        }

        // The area below the open group's header where its items are drawn, in bar coordinates.
        public Rectangle ItemClientRect
        {
            get
            {
                int above = 0, all = 0;
                OpenGroup(out int open);
                for (int i = 0; i < GroupItems.Count; i++)
                    if (GroupItems[i].Visible) { all++; if (open < 0 || i <= open) above++; }
                return new Rectangle(0, above * GroupHeight, Width, Math.Max(0, Height - all * GroupHeight));
            }
        }

        GroupItem OpenGroup(out int index)
        {
            index = group - 1;
            if (index >= 0 && index < GroupItems.Count && GroupItems[index].Visible) return GroupItems[index];
            index = -1;
            return null;
        }

        public bool LoadDefaults { get; set; }
        public bool ToolTipIsBalloon { get; set; }
        public Size ItemSize { get; set; } = new Size(32, 32);
        public int GroupHeight { get; set; } = 28;
        public Font GroupFont { get; set; }
        public GroupItem.TextAlignment GroupTextAlignment { get; set; }
        public Color BackColorFrom { get; set; } = Color.White;
        public Color BackColorTo { get; set; } = Color.Gainsboro;
        public Color BorderColor { get; set; } = Color.DimGray;
        public Color GroupBackColorFrom { get; set; } = Color.WhiteSmoke;
        public Color GroupBackColorTo { get; set; } = Color.Silver;
        public Color GroupBackColorDisabledFrom { get; set; } = Color.WhiteSmoke;
        public Color GroupBackColorDisabledTo { get; set; } = Color.Gainsboro;
        public Color GroupBorderColor { get; set; } = Color.Gray;
        public Color GroupDownColorFrom { get; set; } = Color.Orange;
        public Color GroupDownColorTo { get; set; } = Color.DarkOrange;
        public Color GroupHoverColorFrom { get; set; } = Color.LightYellow;
        public Color GroupHoverColorTo { get; set; } = Color.Gold;
        public Color GroupSelectedColorFrom { get; set; } = Color.Moccasin;
        public Color GroupSelectedColorTo { get; set; } = Color.Orange;
        public Color GroupForeColor { get; set; } = Color.Black;
        public Color GroupForeColorDisabled { get; set; } = Color.Gray;
        public Color GroupForeColorDown { get; set; } = Color.Black;
        public Color GroupForeColorHover { get; set; } = Color.Black;
        public Color GroupForeColorSelected { get; set; } = Color.Black;
        public Color ItemBackColorCheckedFrom { get; set; } = Color.Moccasin;
        public Color ItemBackColorCheckedTo { get; set; } = Color.Orange;
        public Color ItemBackColorDownFrom { get; set; } = Color.Moccasin;
        public Color ItemBackColorDownTo { get; set; } = Color.DarkOrange;
        public Color ItemBackColorHoverFrom { get; set; } = Color.OldLace;
        public Color ItemBackColorHoverTo { get; set; } = Color.Orange;
        public Color ItemBorderColor { get; set; } = Color.DarkGray;
        public Color ItemForeColor { get; set; } = Color.Black;
        public Color ItemForeColorChecked { get; set; } = Color.Black;
        public Color ItemForeColorDisabled { get; set; } = Color.Gray;
        public Color ItemForeColorDown { get; set; } = Color.Black;
        public Color ItemForeColorHover { get; set; } = Color.Black;

        int RowHeight(GroupItem g) =>
            g.ItemDisplayStyle == GroupItem.DisplayStyle.Icon ? ItemSize.Height + Font.Height + 8
            : g.ItemDisplayStyle == GroupItem.DisplayStyle.LargeHeadings ? Math.Max(36, Font.Height + 8)
            : Math.Max(22, Font.Height + 6);

        int ImageSide(GroupItem g) =>
            g.ItemDisplayStyle == GroupItem.DisplayStyle.Icon ? Math.Min(ItemSize.Width, ItemSize.Height)
            : g.ItemDisplayStyle == GroupItem.DisplayStyle.LargeHeadings ? 32 : 16;

        // Header rectangles of the visible groups, top block then bottom block around the item area.
        Rectangle HeaderRect(int index)
        {
            Rectangle area = ItemClientRect;
            OpenGroup(out int open);
            int y = 0, below = 0;
            for (int i = 0; i < index; i++)
                if (GroupItems[i].Visible) { if (open < 0 || i <= open) y++; else below++; }
            bool top = open < 0 || index <= open;
            return new Rectangle(0, top ? y * GroupHeight : area.Bottom + below * GroupHeight, Width, GroupHeight);
        }

        int HitTest(Point p)
        {
            for (int i = 0; i < GroupItems.Count; i++)
                if (GroupItems[i].Visible && HeaderRect(i).Contains(p)) return -(i + 1);
            GroupItem g = SelectedGroup;
            Rectangle area = ItemClientRect;
            if (g == null || !area.Contains(p)) return 0;
            int y = area.Y - scroll, h = RowHeight(g);
            for (int i = 0; i < g.MenuItems.Count; i++)
            {
                if (!g.MenuItems[i].Visible) continue;
                if (p.Y >= y && p.Y < y + h) return i + 1;
                y += h;
            }
            return 0;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            int hit = HitTest(e.Location);
            if (hit == hover) return;
            hover = hit;
            Invalidate();
            ItemBase entry = hit < 0 ? GroupItems[-hit - 1] : hit > 0 ? (ItemBase)SelectedGroup.MenuItems[hit - 1] : null;
            string text = entry?.ToolTipText ?? "";
            if (text == tipShown) return;
            tipShown = text;
            tip.IsBalloon = ToolTipIsBalloon;
            tip.ToolTipIcon = entry?.ToolTipIcon ?? ToolTipIcon.None;
            tip.ToolTipTitle = (entry as MenuItem)?.ToolTipTitle ?? "";
            tip.SetToolTip(this, text);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            hover = pressed = 0;
            Invalidate();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            pressed = HitTest(e.Location);
            Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            int hit = HitTest(e.Location), was = pressed;
            pressed = 0;
            Invalidate();
            if (hit == 0 || hit != was) return;
            if (hit < 0) { SetGroup(-hit, e.Button); return; }
            itemCur = hit;
            ItemClick?.Invoke(this, new ItemClickEventArgs(SelectedGroup.MenuItems[hit - 1].Key, e.Button));
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            int hit = HitTest(e.Location);
            if (hit > 0)
            {
                itemCur = hit;
                ItemDoubleClick?.Invoke(this, new ItemClickEventArgs(SelectedGroup.MenuItems[hit - 1].Key, e.Button));
            }
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            GroupItem g = SelectedGroup;
            if (g == null) return;
            int rows = 0;
            foreach (MenuItem m in g.MenuItems) if (m.Visible) rows++;
            int max = Math.Max(0, rows * RowHeight(g) - ItemClientRect.Height);
            scroll = Math.Max(0, Math.Min(max, scroll - Math.Sign(e.Delta) * RowHeight(g)));
            Invalidate();
        }

        static void Fill(Graphics gr, Rectangle r, Color from, Color to)
        {
            if (r.Width <= 0 || r.Height <= 0) return;
            if (to.IsEmpty) to = from;
            using (var b = new LinearGradientBrush(r, from, to, LinearGradientMode.Vertical)) gr.FillRectangle(b, r);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics gr = e.Graphics;
            Rectangle area = ItemClientRect;
            GroupItem open = SelectedGroup;
            Fill(gr, area, open != null && !open.BackColorFrom.IsEmpty ? open.BackColorFrom : BackColorFrom,
                open != null && !open.BackColorFrom.IsEmpty ? open.BackColorTo : BackColorTo);
            if (open != null) PaintItems(gr, open, area);

            Font groupFont = GroupFont ?? Font;
            for (int i = 0; i < GroupItems.Count; i++)
            {
                GroupItem g = GroupItems[i];
                if (!g.Visible) continue;
                Rectangle r = HeaderRect(i);
                int hit = -(i + 1);
                Color from = GroupBackColorFrom, to = GroupBackColorTo, fore = g.ForeColor.IsEmpty ? GroupForeColor : g.ForeColor;
                if (!Enabled) { from = GroupBackColorDisabledFrom; to = GroupBackColorDisabledTo; fore = GroupForeColorDisabled; }
                else if (pressed == hit) { from = GroupDownColorFrom; to = GroupDownColorTo; fore = GroupForeColorDown; }
                else if (hover == hit) { from = GroupHoverColorFrom; to = GroupHoverColorTo; fore = GroupForeColorHover; }
                else if (g == open) { from = GroupSelectedColorFrom; to = GroupSelectedColorTo; fore = GroupForeColorSelected; }
                Fill(gr, r, from, to);
                using (var p = new Pen(GroupBorderColor)) gr.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
                int x = r.X + 6;
                if (g.Image != null)
                {
                    int s = Math.Min(20, r.Height - 4);
                    gr.DrawImage(g.Image, x, r.Y + (r.Height - s) / 2, s, s);
                    x += s + 6;
                }
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis |
                    (GroupTextAlignment == GroupItem.TextAlignment.Locked ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left);
                using (var f = new Font(groupFont, g.FontBold ? FontStyle.Bold : FontStyle.Regular))
                    TextRenderer.DrawText(gr, g.Text, f, new Rectangle(x, r.Y, r.Right - x - 4, r.Height), fore, flags);
            }
            using (var p = new Pen(BorderColor)) gr.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
        }

        void PaintItems(Graphics gr, GroupItem g, Rectangle area)
        {
            gr.SetClip(area);
            int y = area.Y - scroll, h = RowHeight(g), side = ImageSide(g);
            bool icon = g.ItemDisplayStyle == GroupItem.DisplayStyle.Icon;
            for (int i = 0; i < g.MenuItems.Count; i++)
            {
                MenuItem m = g.MenuItems[i];
                if (!m.Visible) continue;
                var r = new Rectangle(area.X + 2, y, area.Width - 4, h - 2);
                y += h;
                int hit = i + 1;
                Color fore = m.ForeColor.IsEmpty ? ItemForeColor : m.ForeColor;
                Color from = Color.Empty, to = Color.Empty;
                if (!Enabled) fore = ItemForeColorDisabled;
                else if (pressed == hit) { from = ItemBackColorDownFrom; to = ItemBackColorDownTo; fore = ItemForeColorDown; }
                else if (hover == hit) { from = ItemBackColorHoverFrom; to = ItemBackColorHoverTo; fore = ItemForeColorHover; }
                else if (m.Checked || itemCur == hit) { from = ItemBackColorCheckedFrom; to = ItemBackColorCheckedTo; fore = ItemForeColorChecked; }
                if (!from.IsEmpty)
                {
                    Fill(gr, r, from, to);
                    using (var p = new Pen(ItemBorderColor)) gr.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
                }
                Rectangle text;
                if (icon)
                {
                    if (m.Image != null) gr.DrawImage(m.Image, r.X + (r.Width - side) / 2, r.Y + 3, side, side);
                    text = new Rectangle(r.X, r.Y + side + 4, r.Width, r.Height - side - 4);
                }
                else
                {
                    if (m.Image != null) gr.DrawImage(m.Image, r.X + 4, r.Y + (r.Height - side) / 2, side, side);
                    text = new Rectangle(r.X + side + 10, r.Y, r.Width - side - 12, r.Height);
                }
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | (icon ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left);
                using (var f = new Font(Font, m.FontBold ? FontStyle.Bold : FontStyle.Regular))
                    TextRenderer.DrawText(gr, m.Text, f, text, fore, flags);
            }
            gr.ResetClip();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) tip.Dispose();
            base.Dispose(disposing);
        }
    }
}
