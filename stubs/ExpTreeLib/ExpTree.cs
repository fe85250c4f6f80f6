// Stand-in for ExpTreeLib.ExpTree (the folder tree control of the ExpTreeLib library, not to be had
// as a package). Only the members the program uses: a tree of folders rooted at the Desktop or My
// Computer, loaded as nodes are expanded; selecting a node raises ExpTreeNodeSelected with the
// folder's path and item; ExpandANode opens the tree down to a folder and selects it.
using System;
using System.IO;
using System.Windows.Forms;

namespace ExpTreeLib
{
    public class ExpTree : TreeView
    {
        public enum StartDir
        {
            Desktop,
            MyComputer
        }

        public delegate void ExpTreeNodeSelectedEventHandler(string SelPath, CShItem Item);

        public event ExpTreeNodeSelectedEventHandler ExpTreeNodeSelected;

        private StartDir m_StartUpDirectory = StartDir.Desktop;

        public ExpTree()
        {
            this.HideSelection = false;
            this.ImageList = SystemImageListManager.SmallImageList;
            this.LoadRoot();
        }

        public StartDir StartUpDirectory
        {
            get { return this.m_StartUpDirectory; }
            set
            {
                this.m_StartUpDirectory = value;
                this.LoadRoot();
            }
        }

        /// <summary>The item of the selected folder.</summary>
        public CShItem SelectedItem
        {
            get { return this.SelectedNode == null ? null : (CShItem)this.SelectedNode.Tag; }
        }

        /// <summary>Opens the tree down to the folder at a path and selects it.</summary>
        public bool ExpandANode(string newPath)
        {
            if (string.IsNullOrEmpty(newPath) || !Directory.Exists(newPath)) return false;
            return this.ExpandANode(CShItem.FromPath(newPath));
        }

        /// <summary>Opens the tree down to a folder and selects it.</summary>
        public bool ExpandANode(CShItem newItem)
        {
            if (newItem == null || !newItem.IsFolder || this.Nodes.Count == 0) return false;
            TreeNode node = this.FindNode(this.Nodes[0], Path.GetFullPath(newItem.Path));
            if (node == null) return false;
            this.SelectedNode = node;
            node.Expand();
            node.EnsureVisible();
            return true;
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (this.SelectedNode == null && this.Nodes.Count > 0) this.SelectedNode = this.Nodes[0];
        }

        protected override void OnBeforeExpand(TreeViewCancelEventArgs e)
        {
            this.FillNode(e.Node);
            base.OnBeforeExpand(e);
        }

        protected override void OnAfterSelect(TreeViewEventArgs e)
        {
            base.OnAfterSelect(e);
            CShItem item = (CShItem)e.Node.Tag;
            if (this.ExpTreeNodeSelected != null) this.ExpTreeNodeSelected(item.Path, item);
        }

        private void LoadRoot()
        {
            this.BeginUpdate();
            this.Nodes.Clear();
            CShItem root = this.m_StartUpDirectory == StartDir.MyComputer ? CShItem.GetMyComputer() : CShItem.GetDeskTop();
            TreeNode node = MakeNode(root);
            this.Nodes.Add(node);
            node.Expand();
            this.EndUpdate();
        }

        private static TreeNode MakeNode(CShItem item)
        {
            TreeNode node = new TreeNode(item.DisplayName);
            node.Tag = item;
            node.ImageIndex = SystemImageListManager.GetIconIndex(item, false, false);
            node.SelectedImageIndex = SystemImageListManager.GetIconIndex(item, false, true);
            // A placeholder child shows the expand box until the node is opened and filled.
            node.Nodes.Add(new TreeNode());
            return node;
        }

        private void FillNode(TreeNode node)
        {
            if (node.Nodes.Count != 1 || node.Nodes[0].Tag != null) return;
            node.Nodes.Clear();
            foreach (CShItem dir in ((CShItem)node.Tag).GetDirectories(true))
                node.Nodes.Add(MakeNode(dir));
        }

        /// <summary>Walks from a node down through the folders that contain the path.</summary>
        private TreeNode FindNode(TreeNode node, string fullPath)
        {
            CShItem item = (CShItem)node.Tag;
            if (item.IsFileSystem && SamePath(item.Path, fullPath)) return node;
            this.FillNode(node);
            // Folders that hold the path come first; My Computer (not a folder on disk) after them.
            foreach (bool onDisk in new bool[] { true, false })
            {
                foreach (TreeNode child in node.Nodes)
                {
                    CShItem childItem = (CShItem)child.Tag;
                    if (childItem.IsFileSystem != onDisk || (onDisk && !IsUnder(fullPath, childItem.Path))) continue;
                    TreeNode found = this.FindNode(child, fullPath);
                    if (found != null)
                    {
                        node.Expand();
                        return found;
                    }
                }
            }
            return null;
        }

        private static bool SamePath(string a, string b)
        {
            char sep = Path.DirectorySeparatorChar;
            return string.Equals(Path.GetFullPath(a).TrimEnd(sep), b.TrimEnd(sep), StringComparison.OrdinalIgnoreCase);
        }

        private static bool IsUnder(string fullPath, string folder)
        {
            char sep = Path.DirectorySeparatorChar;
            string dir = Path.GetFullPath(folder).TrimEnd(sep) + sep;
            return (fullPath.TrimEnd(sep) + sep).StartsWith(dir, StringComparison.OrdinalIgnoreCase);
        }
    }
}
