// Stand-in for java.io.File: a path name.
namespace java.io
{
	public class File : java.lang.Object
	{
		private readonly string path;

		public File(string pathname)
		{
			if (pathname == null) throw new java.lang.NullPointerException();
			// Kept as given; Java's File normalizes separators.
			this.path = pathname;
		}

		public virtual string getPath()
		{
			return this.path;
		}

		public override string toString()
		{
			return this.path;
		}
	}
}
