// Stand-in for java.lang.Throwable and the exception classes the ported code names. As in IKVM,
// Throwable derives from System.Exception, so the code may catch either and cast between them.
using SysException = global::System.Exception;
using SerializationInfo = global::System.Runtime.Serialization.SerializationInfo;
using StreamingContext = global::System.Runtime.Serialization.StreamingContext;

namespace java.lang
{
	public class Throwable : SysException
	{
		public Throwable() : base()
		{
		}

		public Throwable(string message) : base(message)
		{
		}

		public Throwable(string message, SysException cause) : base(message, cause)
		{
		}

		public Throwable(SysException cause) : base(cause == null ? null : cause.ToString(), cause)
		{
		}

		protected Throwable(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}

		/// <summary>
		/// When no message was given, .NET's Message supplies its own default text instead of null,
		/// so getMessage and toString show that text where Java would give null and the bare class
		/// name.
		/// </summary>
		public virtual string getMessage()
		{
			return base.Message;
		}

		public virtual string getLocalizedMessage()
		{
			return this.getMessage();
		}

		public virtual SysException getCause()
		{
			return base.InnerException;
		}

		/// <summary>
		/// Java records the stack when the throwable is built and prints each frame plus any cause
		/// chain; here the .NET stack trace exists only once the exception has been thrown, and
		/// causes are not printed.
		/// </summary>
		public virtual void printStackTrace()
		{
			global::System.Console.Error.WriteLine(this.toString());
			if (base.StackTrace != null) global::System.Console.Error.WriteLine(base.StackTrace);
		}

		public virtual string toString()
		{
			string message = this.getLocalizedMessage();
			string name = this.GetType().FullName;
			return message != null ? name + ": " + message : name;
		}

		public override string ToString()
		{
			return this.toString();
		}

		public static string instancehelper_getMessage(SysException e)
		{
			Throwable t = e as Throwable;
			return t != null ? t.getMessage() : e.Message;
		}

		public static void instancehelper_printStackTrace(SysException e)
		{
			Throwable t = e as Throwable;
			if (t != null) t.printStackTrace(); else global::System.Console.Error.WriteLine(e.ToString());
		}

	}

	public class Exception : Throwable
	{
		public Exception() { }
		public Exception(string message) : base(message) { }
		public Exception(string message, SysException cause) : base(message, cause) { }
		public Exception(SysException cause) : base(cause) { }
		protected Exception(SerializationInfo info, StreamingContext context) : base(info, context) { }
	}

	public class RuntimeException : Exception
	{
		public RuntimeException() { }
		public RuntimeException(string message) : base(message) { }
		public RuntimeException(string message, SysException cause) : base(message, cause) { }
		public RuntimeException(SysException cause) : base(cause) { }
		protected RuntimeException(SerializationInfo info, StreamingContext context) : base(info, context) { }
	}

	public class Error : Throwable
	{
		public Error() { }
		public Error(string message) : base(message) { }
	}

	public class AbstractMethodError : Error
	{
		public AbstractMethodError() { }
		public AbstractMethodError(string message) : base(message) { }
	}

	public class NullPointerException : RuntimeException
	{
		public NullPointerException() { }
		public NullPointerException(string message) : base(message) { }
	}

	public class IllegalArgumentException : RuntimeException
	{
		public IllegalArgumentException() { }
		public IllegalArgumentException(string message) : base(message) { }
	}

	public class NumberFormatException : IllegalArgumentException
	{
		public NumberFormatException() { }
		public NumberFormatException(string message) : base(message) { }

		internal static NumberFormatException forInputString(string s)
		{
			return new NumberFormatException("For input string: \"" + s + "\"");
		}
	}

	public class IndexOutOfBoundsException : RuntimeException
	{
		public IndexOutOfBoundsException() { }
		public IndexOutOfBoundsException(string message) : base(message) { }
	}

	public class ArrayIndexOutOfBoundsException : IndexOutOfBoundsException
	{
		public ArrayIndexOutOfBoundsException() { }
		public ArrayIndexOutOfBoundsException(int index) : base("Array index out of range: " + index) { }
		public ArrayIndexOutOfBoundsException(string message) : base(message) { }
	}

	public class StringIndexOutOfBoundsException : IndexOutOfBoundsException
	{
		public StringIndexOutOfBoundsException() { }
		public StringIndexOutOfBoundsException(int index) : base("String index out of range: " + index) { }
		public StringIndexOutOfBoundsException(string message) : base(message) { }
	}

	public class ClassCastException : RuntimeException
	{
		public ClassCastException() { }
		public ClassCastException(string message) : base(message) { }
	}

	public class UnsupportedOperationException : RuntimeException
	{
		public UnsupportedOperationException() { }
		public UnsupportedOperationException(string message) : base(message) { }
	}

	public class ClassNotFoundException : Exception
	{
		public ClassNotFoundException() { }
		public ClassNotFoundException(string message) : base(message) { }
	}

	public class InstantiationException : Exception
	{
		public InstantiationException() { }
		public InstantiationException(string message) : base(message) { }
	}

	public class IllegalAccessException : Exception
	{
		public IllegalAccessException() { }
		public IllegalAccessException(string message) : base(message) { }
	}
}

namespace java.lang
{
	public class ArithmeticException : RuntimeException
	{
		public ArithmeticException() { }
		public ArithmeticException(string message) : base(message) { }
	}
}
