// Stand-in for ComponentOne's C1.Win.C1Command (out bar, tool bars, command holder, commands and links),
// as the main window (CyneTra/frmMain) uses them, built on WinForms controls: the out bar shows one
// page at a time under a stack of page headers and switches page on a header click; a tool bar shows
// its command links (a command's own control, or a button with the command's text and image).
// Visual styles and button looks are kept as plain properties and not drawn.
namespace C1.Win.C1Command
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;

    public enum VisualStyle { Custom, Office2003 }
    public enum ButtonLayoutEnum { StackHorz }
    public enum ButtonLookFlags { TextAndImage }

    public class PageClickEventArgs : EventArgs
    {
        public PageClickEventArgs(C1OutPage page) { Page = page; }
        public C1OutPage Page { get; }
    }

    /// <summary>A bar of pages: the headers of all shown pages, with the selected page's body below its header.</summary>
    public class C1OutBar : Control, ISupportInitialize
    {
        readonly List<C1OutPage> pages = new List<C1OutPage>();
        C1OutPage selected;

        public C1OutBar()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public event EventHandler<PageClickEventArgs> PageClick;

        public ImageList ImageList { get; set; }
        public bool ShowScrollButtons { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }

        public C1OutPage SelectedPage
        {
            get { return selected; }
            set { selected = value; PerformLayout(); Invalidate(); }
        }

        public void BeginInit() { }
        public void EndInit() { }

        int HeaderHeight => Math.Max(Font.Height, ImageList?.ImageSize.Height ?? 0) + 8;

        List<C1OutPage> ShownPages => pages.FindAll(p => p.PageVisible);

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is C1OutPage page) pages.Add(page);
            PerformLayout();
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            if (e.Control is C1OutPage page) pages.Remove(page);
            if (selected == e.Control) selected = null;
            PerformLayout();
        }

        /// <summary>The header of each shown page: those up to the selected one at the top, the rest at the bottom.</summary>
        Dictionary<C1OutPage, Rectangle> Headers(out Rectangle body)
        {
            var shown = ShownPages;
            if (selected == null || !selected.PageVisible) selected = shown.Count > 0 ? shown[0] : null;
            int h = HeaderHeight, at = shown.IndexOf(selected);
            int top = (at + 1) * h, bottom = Math.Max(top, ClientSize.Height - (shown.Count - at - 1) * h);
            body = new Rectangle(0, top, ClientSize.Width, bottom - top);
            var headers = new Dictionary<C1OutPage, Rectangle>();
            for (int i = 0; i < shown.Count; i++)
                headers[shown[i]] = new Rectangle(0, i <= at ? i * h : bottom + (i - at - 1) * h, ClientSize.Width, h);
            return headers;
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            Headers(out Rectangle body);
            foreach (var page in pages)
            {
                if (page == selected) page.Bounds = body;
                page.Visible = page == selected;
            }
            base.OnLayout(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var header in Headers(out _))
            {
                Rectangle r = header.Value;
                ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal);
                int x = r.Left + 4;
                var images = ImageList;
                if (images != null && header.Key.ImageIndex >= 0 && header.Key.ImageIndex < images.Images.Count)
                {
                    images.Draw(e.Graphics, x, r.Top + (r.Height - images.ImageSize.Height) / 2, header.Key.ImageIndex);
                    x += images.ImageSize.Width + 4;
                }
                TextRenderer.DrawText(e.Graphics, header.Key.Text, Font, new Rectangle(x, r.Top, r.Right - x, r.Height), ForeColor,
                    TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            }
        }

        /// <summary>A click on a header opens its page, then raises the page's Click and the bar's PageClick.</summary>
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            foreach (var header in Headers(out _))
            {
                if (!header.Value.Contains(e.Location)) continue;
                SelectedPage = header.Key;
                header.Key.RaiseClick();
                PageClick?.Invoke(this, new PageClickEventArgs(header.Key));
                return;
            }
        }
    }

    /// <summary>One page of an out bar; its header shows Text and the bar's image at ImageIndex.</summary>
    public class C1OutPage : Panel
    {
        bool pageVisible = true;

        public int ImageIndex { get; set; } = -1;

        public bool PageVisible
        {
            get { return pageVisible; }
            set { pageVisible = value; Parent?.PerformLayout(); Parent?.Invalidate(); }
        }

        internal void RaiseClick() => OnClick(EventArgs.Empty);

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Parent?.Invalidate();
        }
    }

    /// <summary>Keeps the commands of a form.</summary>
    public class C1CommandHolder : Component, ISupportInitialize
    {
        public Collection<C1CommandControl> Commands { get; } = new Collection<C1CommandControl>();
        public ImageList ImageList { get; set; }
        public Form Owner { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A command: a control shown in its place on a tool bar, or without one a button with its text and image.</summary>
    public class C1CommandControl : Component
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public Image Image { get; set; }
        public Control Control { get; set; }

        public event EventHandler Click;

        internal void RaiseClick() => Click?.Invoke(this, EventArgs.Empty);
    }

    /// <summary>Puts a command on a tool bar.</summary>
    public class C1CommandLink : Component
    {
        C1CommandControl command;

        internal C1ToolBar ToolBar { get; set; }

        public C1CommandControl Command
        {
            get { return command; }
            set { command = value; ToolBar?.ShowLink(this); }
        }
    }

    public class C1CommandLinks : Collection<C1CommandLink>
    {
        readonly C1ToolBar toolBar;

        internal C1CommandLinks(C1ToolBar toolBar) { this.toolBar = toolBar; }

        public void AddRange(C1CommandLink[] links) { foreach (var link in links) Add(link); }

        protected override void InsertItem(int index, C1CommandLink item)
        {
            base.InsertItem(index, item);
            item.ToolBar = toolBar;
            toolBar.ShowLink(item);
        }
    }

    /// <summary>A bar showing its command links, stacked (Horizontal False) or in a row.</summary>
    public class C1ToolBar : Panel
    {
        public C1ToolBar() { CommandLinks = new C1CommandLinks(this); }

        public C1CommandLinks CommandLinks { get; }
        public C1CommandHolder CommandHolder { get; set; }
        public bool Horizontal { get; set; } = true;
        public bool Movable { get; set; }
        public Color BackHiColor { get; set; }
        public StringAlignment ButtonAlign { get; set; }
        public ButtonLayoutEnum ButtonLayoutVert { get; set; }
        public bool ButtonLookEnforceHorz { get; set; }
        public bool ButtonLookEnforceVert { get; set; }
        public ButtonLookFlags ButtonLookVert { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }

        /// <summary>Shows a link once it has its command: the command's control, or a button raising its Click.</summary>
        internal void ShowLink(C1CommandLink link)
        {
            var command = link.Command;
            if (command == null) return;
            if (command.Control != null)
            {
                if (command.Control.Parent != this) Controls.Add(command.Control);
                return;
            }
            var button = new Button
            {
                Text = command.Text, Image = command.Image, AutoSize = true,
                Dock = Horizontal ? DockStyle.Left : DockStyle.Top,
                ImageAlign = ContentAlignment.MiddleLeft, TextAlign = ContentAlignment.MiddleLeft,
                TextImageRelation = TextImageRelation.ImageBeforeText,
            };
            button.Click += (sender, e) => command.RaiseClick();
            Controls.Add(button);
        }
    }
}
