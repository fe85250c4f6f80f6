// Stands for org.apache.lucene.document.Document (Java Lucene 3.0): a stored index document, read from Lucene.Net 4.8's Document.
namespace org.apache.lucene.document
{
	public class Document
	{
		private readonly Lucene.Net.Documents.Document net;

		internal Document(Lucene.Net.Documents.Document net)
		{
			this.net = net;
		}

		public virtual string get(string name)
		{
			return this.net.Get(name);
		}
	}
}
