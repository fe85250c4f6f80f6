// Stands for org.apache.lucene.store.FSDirectory (Java Lucene 3.0): an index kept in a folder of the file system,
// handing on to Lucene.Net 4.8's FSDirectory.
namespace org.apache.lucene.store
{
	public class FSDirectory : Directory
	{
		private FSDirectory(Lucene.Net.Store.FSDirectory net) : base(net)
		{
		}

		public static FSDirectory open(java.io.File path)
		{
			string name = path.getPath();
			// Where the file system has no drive letters, a Windows path "c:\ICDdat\data\rules" is read from the
			// root of this file system: "/ICDdat/data/rules".
			if (System.IO.Path.DirectorySeparatorChar == '/' && name.Length > 1 && name[1] == ':' && char.IsLetter(name[0]))
			{
				name = name.Substring(2).Replace('\\', '/');
			}
			return new FSDirectory(Lucene.Net.Store.FSDirectory.Open(name));
		}
	}
}
