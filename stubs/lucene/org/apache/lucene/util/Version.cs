// Stands for org.apache.lucene.util.Version (Java Lucene 3.0): the compatibility version the analyzer and the query
// parser follow, handing on to Lucene.Net 4.8's LuceneVersion.
namespace org.apache.lucene.util
{
	public sealed class Version
	{
		public static readonly Version LUCENE_30 = new Version(Lucene.Net.Util.LuceneVersion.LUCENE_30);

		internal readonly Lucene.Net.Util.LuceneVersion net;

		private Version(Lucene.Net.Util.LuceneVersion net)
		{
			this.net = net;
		}
	}
}
