// Stands for org.apache.lucene.search.Query (Java Lucene 3.0): a parsed query; holds the Lucene.Net 4.8 query.
namespace org.apache.lucene.search
{
	public abstract class Query
	{
		internal readonly Lucene.Net.Search.Query net;

		internal Query(Lucene.Net.Search.Query net)
		{
			this.net = net;
		}
	}

	// What QueryParser.parse returns: any Lucene.Net query.
	internal sealed class ParsedQuery : Query
	{
		internal ParsedQuery(Lucene.Net.Search.Query net) : base(net)
		{
		}
	}
}
