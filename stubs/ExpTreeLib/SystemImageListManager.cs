// Stand-in for ExpTreeLib.SystemImageListManager (hands out the Windows shell's icon lists in the
// ExpTreeLib library, not to be had as a package). Off Windows there is no shell image list: this
// keeps its own small and large lists of drawn icons (folder, open folder, drive, file) and gives
// each item the index of its kind.
using System.Drawing;
using System.Windows.Forms;

namespace ExpTreeLib
{
    public class SystemImageListManager
    {
        private const int FolderIcon = 0;
        private const int OpenFolderIcon = 1;
        private const int DiskIcon = 2;
        private const int FileIcon = 3;

        private static ImageList m_Small;
        private static ImageList m_Large;
        private static readonly object m_Lock = new object();

        internal static ImageList SmallImageList
        {
            get
            {
                lock (m_Lock)
                {
                    if (m_Small == null) m_Small = MakeList(16);
                    return m_Small;
                }
            }
        }

        internal static ImageList LargeImageList
        {
            get
            {
                lock (m_Lock)
                {
                    if (m_Large == null) m_Large = MakeList(32);
                    return m_Large;
                }
            }
        }

        /// <summary>Gives a list view the small or the large icon list.</summary>
        public static void SetListViewImageList(ListView listView, bool forLargeIcons, bool forceLoad)
        {
            if (forLargeIcons)
                listView.LargeImageList = LargeImageList;
            else
                listView.SmallImageList = SmallImageList;
        }

        /// <summary>The index of an item's icon; the same in the small and the large list.</summary>
        public static int GetIconIndex(CShItem item, bool getOpenIcon, bool getSelectedIcon)
        {
            if (item.IsDisk) return DiskIcon;
            if (item.IsFolder) return getOpenIcon || getSelectedIcon ? OpenFolderIcon : FolderIcon;
            return FileIcon;
        }

        private static ImageList MakeList(int size)
        {
            ImageList list = new ImageList();
            list.ColorDepth = ColorDepth.Depth32Bit;
            list.ImageSize = new Size(size, size);
            list.Images.Add(Draw(size, FolderIcon));
            list.Images.Add(Draw(size, OpenFolderIcon));
            list.Images.Add(Draw(size, DiskIcon));
            list.Images.Add(Draw(size, FileIcon));
            return list;
        }

        private static Bitmap Draw(int size, int kind)
        {
            Bitmap bmp = new Bitmap(size, size);
            float u = size / 16f;
            using (Graphics g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.Transparent);
                switch (kind)
                {
                    case FolderIcon:
                    case OpenFolderIcon:
                        Color c = kind == FolderIcon ? Color.Goldenrod : Color.Gold;
                        using (Brush b = new SolidBrush(c))
                        {
                            g.FillRectangle(b, 1 * u, 3 * u, 6 * u, 2 * u);
                            g.FillRectangle(b, 1 * u, 5 * u, 14 * u, 9 * u);
                        }
                        break;
                    case DiskIcon:
                        g.FillRectangle(Brushes.Gray, 1 * u, 5 * u, 14 * u, 7 * u);
                        g.FillRectangle(Brushes.LimeGreen, 11 * u, 9 * u, 2 * u, 1 * u);
                        break;
                    default:
                        g.FillRectangle(Brushes.White, 3 * u, 1 * u, 10 * u, 14 * u);
                        g.DrawRectangle(Pens.Gray, 3 * u, 1 * u, 10 * u, 14 * u);
                        break;
                }
            }
            return bmp;
        }
    }
}
