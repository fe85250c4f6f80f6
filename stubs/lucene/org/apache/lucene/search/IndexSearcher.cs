// Stands for org.apache.lucene.search.IndexSearcher (Java Lucene 3.0): searches an index opened from a Directory,
// handing on to Lucene.Net 4.8's IndexSearcher over a DirectoryReader.
using org.apache.lucene.document;
using org.apache.lucene.index;
using org.apache.lucene.store;

namespace org.apache.lucene.search
{
	public class IndexSearcher
	{
		private readonly Lucene.Net.Search.IndexSearcher net;

		private readonly IndexReader reader;

		public IndexSearcher(Directory path)
		{
			this.reader = new IndexReader(path);
			this.net = new Lucene.Net.Search.IndexSearcher(this.reader.net);
		}

		public virtual IndexReader getIndexReader()
		{
			return this.reader;
		}

		// As in Java Lucene 3.0, a searcher opened on a Directory closes the reader it opened; the Directory stays open.
		public virtual void close()
		{
			this.reader.net.Dispose();
		}

		public virtual TopDocs search(Query query, int n)
		{
			return new TopDocs(this.net.Search(query.net, n));
		}

		public virtual Document doc(int i)
		{
			return new Document(this.net.Doc(i));
		}
	}
}
