// Stand-in for the java.io stream and writer types the code names: InputStream, FileInputStream
// (over a .NET file stream), Reader, PrintWriter, IOException and FileNotFoundException.
namespace java.io
{
	public class IOException : java.lang.Exception
	{
		public IOException() { }
		public IOException(string message) : base(message) { }
		public IOException(string message, global::System.Exception cause) : base(message, cause) { }
	}

	public class FileNotFoundException : IOException
	{
		public FileNotFoundException() { }
		public FileNotFoundException(string message) : base(message) { }
	}

	public abstract class InputStream : java.lang.Object
	{
		public abstract int read();

		public virtual void close()
		{
		}
	}

	public class FileInputStream : InputStream
	{
		private readonly global::System.IO.Stream stream;

		public FileInputStream(string name)
		{
			try
			{
				this.stream = global::System.IO.File.OpenRead(name);
			}
			catch (global::System.IO.IOException e)
			{
				throw new FileNotFoundException(name + " (" + e.Message + ")");
			}
			catch (global::System.UnauthorizedAccessException e)
			{
				throw new FileNotFoundException(name + " (" + e.Message + ")");
			}
		}

		public FileInputStream(File file) : this(file.getPath())
		{
		}

		public override int read()
		{
			return this.stream.ReadByte();
		}

		public override void close()
		{
			this.stream.Dispose();
		}
	}

	public abstract class Reader : java.lang.Object
	{
		public abstract int read();

		/// <summary>
		/// The close method does nothing here, while Java's Reader declares close abstract so each
		/// reader supplies its own.
		/// </summary>
		public virtual void close()
		{
		}
	}

	public class PrintWriter : java.lang.Object
	{
		private readonly global::System.IO.TextWriter writer;

		public PrintWriter(global::System.IO.TextWriter writer)
		{
			this.writer = writer;
		}

		public virtual void println(string s)
		{
			this.writer.WriteLine(s ?? "null");
		}

		public virtual void flush()
		{
			this.writer.Flush();
		}
	}
}

namespace java.net
{
	public class UnknownHostException : java.io.IOException
	{
		public UnknownHostException(string message) : base(message) { }
	}

	// Stand-in for java.net.InetAddress: the local host's name.
	public class InetAddress : java.lang.Object
	{
		private readonly string hostName;

		private InetAddress(string hostName)
		{
			this.hostName = hostName;
		}

		public static InetAddress getLocalHost()
		{
			try
			{
				// Only the host name is read; Java's getLocalHost also resolves it to an address.
				return new InetAddress(global::System.Net.Dns.GetHostName());
			}
			catch (global::System.Net.Sockets.SocketException e)
			{
				throw new UnknownHostException(e.Message);
			}
		}

		public virtual string getHostName()
		{
			return this.hostName;
		}
	}
}

namespace java.util.logging
{
	// Stand-in for java.util.logging.Logger, a type the code names only as a return type.
	public class Logger : java.lang.Object
	{
	}
}
