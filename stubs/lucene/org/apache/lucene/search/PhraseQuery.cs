// Stands for org.apache.lucene.search.PhraseQuery (Java Lucene 3.0): a query for terms in sequence,
// handing on to Lucene.Net 4.8's PhraseQuery.
namespace org.apache.lucene.search
{
	public class PhraseQuery : Query
	{
		public PhraseQuery() : base(new Lucene.Net.Search.PhraseQuery())
		{
		}
	}
}
