// Stand-in for ExpTreeLib.CShItem (a Windows shell item of the ExpTreeLib folder tree library, not
// to be had as a package). Only the members the program uses, over the file system: the Desktop
// (the desktop directory, with My Computer in it), My Computer (the mounted drives), drives,
// folders and files.
using System;
using System.Collections;
using System.IO;
using System.Text.RegularExpressions;

namespace ExpTreeLib
{
    public class CShItem : IComparable
    {
        /// <summary>Display name of the My Computer item.</summary>
        public static string strMyComputer = "My Computer";

        private enum Kind
        {
            Desktop,
            MyComputer,
            Disk,
            Folder,
            File
        }

        private readonly Kind m_Kind;
        private readonly string m_Path;
        private readonly string m_DisplayName;

        private CShItem(Kind kind, string path, string displayName)
        {
            this.m_Kind = kind;
            this.m_Path = path;
            this.m_DisplayName = displayName;
        }

        /// <summary>The file system folder shown as the Desktop.</summary>
        public static string DesktopDirectoryPath
        {
            get
            {
                string path = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
                if (string.IsNullOrEmpty(path))
                    path = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile);
                return path;
            }
        }

        internal static CShItem GetDeskTop()
        {
            return new CShItem(Kind.Desktop, DesktopDirectoryPath, "Desktop");
        }

        internal static CShItem GetMyComputer()
        {
            return new CShItem(Kind.MyComputer, strMyComputer, strMyComputer);
        }

        internal static CShItem FromPath(string path)
        {
            if (Directory.Exists(path))
                return new CShItem(Kind.Folder, path, System.IO.Path.GetFileName(path.TrimEnd(System.IO.Path.DirectorySeparatorChar)));
            return new CShItem(Kind.File, path, System.IO.Path.GetFileName(path));
        }

        public string Path
        {
            get { return this.m_Path; }
        }

        public string DisplayName
        {
            get { return this.m_DisplayName; }
        }

        public bool IsFolder
        {
            get { return this.m_Kind != Kind.File; }
        }

        public bool IsDisk
        {
            get { return this.m_Kind == Kind.Disk; }
        }

        public bool IsFileSystem
        {
            get { return this.m_Kind != Kind.MyComputer; }
        }

        public bool IsNetworkDrive
        {
            get { return this.m_Kind == Kind.Disk && new DriveInfo(this.m_Path).DriveType == DriveType.Network; }
        }

        /// <summary>A symbolic link or a Windows shortcut file.</summary>
        public bool IsLink
        {
            get
            {
                if (!this.IsFileSystem || this.m_Kind == Kind.Disk) return false;
                if (this.m_Kind == Kind.File && string.Equals(System.IO.Path.GetExtension(this.m_Path), ".lnk", StringComparison.OrdinalIgnoreCase))
                    return true;
                try
                {
                    return (File.GetAttributes(this.m_Path) & FileAttributes.ReparsePoint) != 0;
                }
                catch (Exception)
                {
                    return false;
                }
            }
        }

        public string TypeName
        {
            get
            {
                // The names are fixed English text, and every drive is a Local Disk, even a
                // network or CD drive, where the Windows shell gives each item its own type name.
                switch (this.m_Kind)
                {
                    case Kind.Desktop:
                    case Kind.MyComputer:
                        return "System Folder";
                    case Kind.Disk:
                        return "Local Disk";
                    case Kind.Folder:
                        return "File Folder";
                    default:
                        string ext = System.IO.Path.GetExtension(this.m_Path);
                        return ext.Length > 1 ? ext.Substring(1).ToUpperInvariant() + " File" : "File";
                }
            }
        }

        /// <summary>Size in bytes of a file; 0 for anything else.</summary>
        public long Length
        {
            get { return this.m_Kind == Kind.File ? new FileInfo(this.m_Path).Length : 0; }
        }

        /// <summary>Last write time of a file or folder; DateTime's zero value for the others.</summary>
        public DateTime LastWriteTime
        {
            get
            {
                if (this.m_Kind == Kind.File) return File.GetLastWriteTime(this.m_Path);
                if (this.m_Kind == Kind.Folder) return Directory.GetLastWriteTime(this.m_Path);
                return new DateTime(1, 1, 1, 0, 0, 0);
            }
        }

        public string GetFileName()
        {
            if (this.m_Kind == Kind.File || this.m_Kind == Kind.Folder) return System.IO.Path.GetFileName(this.m_Path.TrimEnd(System.IO.Path.DirectorySeparatorChar));
            return this.m_DisplayName;
        }

        /// <summary>The folders in this one (the Desktop also holds My Computer; My Computer holds the drives).</summary>
        public ArrayList GetDirectories(bool doRefresh)
        {
            // Every call reads the folder or the drive list afresh, so doRefresh changes nothing
            // here.
            ArrayList list = new ArrayList();
            if (this.m_Kind == Kind.File) return list;
            if (this.m_Kind == Kind.Desktop) list.Add(GetMyComputer());
            if (this.m_Kind == Kind.MyComputer)
            {
                foreach (DriveInfo drive in DriveInfo.GetDrives())
                {
                    switch (drive.DriveType)
                    {
                        case DriveType.Fixed:
                        case DriveType.Removable:
                        case DriveType.Network:
                        case DriveType.CDRom:
                            if (drive.IsReady) list.Add(new CShItem(Kind.Disk, drive.RootDirectory.FullName, drive.Name));
                            break;
                    }
                }
                return list;
            }

            if (!Directory.Exists(this.m_Path)) return list;
            string[] dirs;
            try
            {
                dirs = Directory.GetDirectories(this.m_Path);
            }
            catch (UnauthorizedAccessException)
            {
                return list;
            }
            Array.Sort(dirs, StringComparer.OrdinalIgnoreCase);
            foreach (string dir in dirs)
                list.Add(new CShItem(Kind.Folder, dir, System.IO.Path.GetFileName(dir)));
            return list;
        }

        public ArrayList GetFiles()
        {
            return this.GetFiles("*");
        }

        /// <summary>The files in this folder whose names match a pattern with * and ?, in any letter case.</summary>
        public ArrayList GetFiles(string pattern)
        {
            ArrayList list = new ArrayList();
            if (this.m_Kind == Kind.File || this.m_Kind == Kind.MyComputer || !Directory.Exists(this.m_Path)) return list;
            Regex match = new Regex("^" + Regex.Escape(pattern).Replace("\\*", ".*").Replace("\\?", ".") + "$", RegexOptions.IgnoreCase);
            string[] files;
            try
            {
                files = Directory.GetFiles(this.m_Path);
            }
            catch (UnauthorizedAccessException)
            {
                return list;
            }
            Array.Sort(files, StringComparer.OrdinalIgnoreCase);
            foreach (string file in files)
            {
                if (match.IsMatch(System.IO.Path.GetFileName(file)))
                    list.Add(new CShItem(Kind.File, file, System.IO.Path.GetFileName(file)));
            }
            return list;
        }

        /// <summary>Folders before files, then by name.</summary>
        public int CompareTo(object obj)
        {
            CShItem other = (CShItem)obj;
            if (this.IsFolder != other.IsFolder) return this.IsFolder ? -1 : 1;
            return string.Compare(this.m_DisplayName, other.m_DisplayName, StringComparison.OrdinalIgnoreCase);
        }

        public override string ToString()
        {
            return this.m_DisplayName;
        }
    }
}
