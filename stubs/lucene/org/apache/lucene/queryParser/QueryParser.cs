// Stands for org.apache.lucene.queryParser.QueryParser (Java Lucene 3.0), handing on to Lucene.Net 4.8's classic
// QueryParser.
using org.apache.lucene.analysis;
using org.apache.lucene.search;
using org.apache.lucene.util;

namespace org.apache.lucene.queryParser
{
	public class QueryParser
	{
		private readonly Lucene.Net.QueryParsers.Classic.QueryParser net;

		public QueryParser(Version matchVersion, string f, Analyzer a)
		{
			this.net = new Lucene.Net.QueryParsers.Classic.QueryParser(matchVersion.net, f, a.net);
		}

		public virtual Query parse(string query)
		{
			return new ParsedQuery(this.net.Parse(query));
		}
	}
}
