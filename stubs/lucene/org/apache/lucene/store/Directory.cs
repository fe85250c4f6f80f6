// Stands for org.apache.lucene.store.Directory (Java Lucene 3.0): the index storage an IndexSearcher opens;
// holds the Lucene.Net 4.8 directory it hands on to.
namespace org.apache.lucene.store
{
	public abstract class Directory
	{
		internal readonly Lucene.Net.Store.Directory net;

		internal Directory(Lucene.Net.Store.Directory net)
		{
			this.net = net;
		}

		public virtual void close()
		{
			this.net.Dispose();
		}
	}
}
