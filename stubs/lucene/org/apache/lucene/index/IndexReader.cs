// Stands for org.apache.lucene.index.IndexReader (Java Lucene 3.0): the reader an IndexSearcher opened on a Directory;
// holds the Lucene.Net 4.8 DirectoryReader and the Directory it reads.
using org.apache.lucene.store;

namespace org.apache.lucene.index
{
	public class IndexReader
	{
		internal readonly Lucene.Net.Index.DirectoryReader net;

		private readonly Directory dir;

		internal IndexReader(Directory dir)
		{
			this.dir = dir;
			this.net = Lucene.Net.Index.DirectoryReader.Open(dir.net);
		}

		public virtual Directory directory()
		{
			return this.dir;
		}
	}
}
