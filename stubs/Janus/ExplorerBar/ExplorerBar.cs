// Stand-in for Janus.Windows.ExplorerBar (commercial Janus WinForms navigation bar, not to be had).
// Only what the program uses: groups of keyed items (Groups(i).Items(j).Enabled, Groups.Count),
// SelectedItem.Key and the ItemClick event. Each group shows its text as a header and its items
// as links; clicking an enabled item selects it and raises ItemClick.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

[assembly: AssemblyProduct("Janus ExplorerBar")]

namespace Janus.Windows.ExplorerBar
{
    public delegate void ItemEventHandler(object sender, ItemEventArgs e);

    public class ItemEventArgs : EventArgs
    {
        public ItemEventArgs(ExplorerBarItem item)
        {
            this.Item = item;
        }

        public ExplorerBarItem Item { get; private set; }
    }

    public class ExplorerBarItem
    {
        private bool m_Enabled = true;
        internal LinkLabel Link;

        public ExplorerBarItem(string key, string text)
        {
            this.Key = key;
            this.Text = text;
        }

        public string Key { get; set; }

        public string Text { get; set; }

        public bool Enabled
        {
            get { return this.m_Enabled; }
            set
            {
                this.m_Enabled = value;
                if (this.Link != null) this.Link.Enabled = value;
            }
        }
    }

    public class ExplorerBarItemCollection : Collection<ExplorerBarItem>
    {
        internal ExplorerBar Owner;

        protected override void InsertItem(int index, ExplorerBarItem item)
        {
            base.InsertItem(index, item);
            if (this.Owner != null) this.Owner.Relayout();
        }
    }

    public class ExplorerBarGroup
    {
        private readonly ExplorerBarItemCollection m_Items = new ExplorerBarItemCollection();

        public ExplorerBarGroup(string key, string text)
        {
            this.Key = key;
            this.Text = text;
        }

        public string Key { get; set; }

        public string Text { get; set; }

        public ExplorerBarItemCollection Items
        {
            get { return this.m_Items; }
        }
    }

    public class ExplorerBarGroupCollection : Collection<ExplorerBarGroup>
    {
        private readonly ExplorerBar m_Owner;

        internal ExplorerBarGroupCollection(ExplorerBar owner)
        {
            this.m_Owner = owner;
        }

        protected override void InsertItem(int index, ExplorerBarGroup group)
        {
            base.InsertItem(index, group);
            group.Items.Owner = this.m_Owner;
            this.m_Owner.Relayout();
        }
    }

    public class ExplorerBar : Panel
    {
        private readonly ExplorerBarGroupCollection m_Groups;

        public event ItemEventHandler ItemClick;

        public ExplorerBar()
        {
            this.m_Groups = new ExplorerBarGroupCollection(this);
            this.AutoScroll = true;
        }

        public ExplorerBarGroupCollection Groups
        {
            get { return this.m_Groups; }
        }

        public ExplorerBarItem SelectedItem { get; private set; }

        protected virtual void OnItemClick(ItemEventArgs e)
        {
            if (this.ItemClick != null) this.ItemClick(this, e);
        }

        internal void Relayout()
        {
            this.SuspendLayout();
            this.Controls.Clear();
            int top = 4;
            foreach (ExplorerBarGroup group in this.m_Groups)
            {
                Label header = new Label();
                header.Text = group.Text;
                header.Font = new Font(this.Font, FontStyle.Bold);
                header.Location = new Point(4, top);
                header.AutoSize = true;
                this.Controls.Add(header);
                top += header.PreferredHeight + 4;
                foreach (ExplorerBarItem item in group.Items)
                {
                    LinkLabel link = new LinkLabel();
                    link.Text = item.Text;
                    link.Location = new Point(14, top);
                    link.AutoSize = true;
                    link.Enabled = item.Enabled;
                    link.Tag = item;
                    link.LinkClicked += new LinkLabelLinkClickedEventHandler(this.Link_LinkClicked);
                    item.Link = link;
                    this.Controls.Add(link);
                    top += link.PreferredHeight + 2;
                }
                top += 6;
            }
            this.ResumeLayout();
        }

        private void Link_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            ExplorerBarItem item = (ExplorerBarItem)((Control)sender).Tag;
            this.SelectedItem = item;
            this.OnItemClick(new ItemEventArgs(item));
        }
    }
}
