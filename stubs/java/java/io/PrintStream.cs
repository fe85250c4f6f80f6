// Stand-in for java.io.PrintStream over a .NET TextWriter.
namespace java.io
{
	public class PrintStream : java.lang.Object
	{
		private readonly global::System.IO.TextWriter writer;

		public PrintStream(global::System.IO.TextWriter writer)
		{
			this.writer = writer;
		}

		public virtual void println()
		{
			// Write errors propagate here, unlike Java's PrintStream, which swallows them and sets
			// checkError.
			this.writer.WriteLine();
		}

		public virtual void println(string s)
		{
			this.writer.WriteLine(s ?? "null");
		}

		public virtual void println(object o)
		{
			this.writer.WriteLine(java.lang.String.valueOf(o));
		}

	}
}
