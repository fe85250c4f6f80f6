// Stands for org.apache.lucene.analysis.standard.StandardAnalyzer (Java Lucene 3.0), handing on to Lucene.Net 4.8's
// StandardAnalyzer at the same version.
using org.apache.lucene.util;

namespace org.apache.lucene.analysis.standard
{
	public class StandardAnalyzer : Analyzer
	{
		public StandardAnalyzer(Version matchVersion) : base(new Lucene.Net.Analysis.Standard.StandardAnalyzer(matchVersion.net))
		{
		}
	}
}
