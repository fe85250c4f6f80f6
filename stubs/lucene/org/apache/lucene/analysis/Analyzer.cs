// Stands for org.apache.lucene.analysis.Analyzer (Java Lucene 3.0): turns text into terms; holds the Lucene.Net 4.8 analyzer.
namespace org.apache.lucene.analysis
{
	public abstract class Analyzer
	{
		internal readonly Lucene.Net.Analysis.Analyzer net;

		internal Analyzer(Lucene.Net.Analysis.Analyzer net)
		{
			this.net = net;
		}
	}
}
