// Stands for org.apache.lucene.search.ScoreDoc (Java Lucene 3.0): one hit, its document number and score.
namespace org.apache.lucene.search
{
	public class ScoreDoc
	{
		public float score;

		public int doc;

		public ScoreDoc(int doc, float score)
		{
			this.doc = doc;
			this.score = score;
		}
	}
}
