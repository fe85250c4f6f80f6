// Stands for org.apache.lucene.search.TopDocs (Java Lucene 3.0): the hit count and the best hits of a search,
// read from Lucene.Net 4.8's TopDocs.
namespace org.apache.lucene.search
{
	public class TopDocs
	{
		public int totalHits;

		public ScoreDoc[] scoreDocs;

		internal TopDocs(Lucene.Net.Search.TopDocs net)
		{
			this.totalHits = net.TotalHits;
			this.scoreDocs = new ScoreDoc[net.ScoreDocs.Length];
			for (int i = 0; i < this.scoreDocs.Length; i++)
			{
				this.scoreDocs[i] = new ScoreDoc(net.ScoreDocs[i].Doc, net.ScoreDocs[i].Score);
			}
		}
	}
}
