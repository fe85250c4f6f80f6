// Stand-in for IKVM.Runtime.ByteCodeHelper: Java's double-to-long conversion and the mapping of a
// caught .NET exception to the Java exception type a catch clause names.
using SysException = global::System.Exception;

namespace IKVM.Runtime
{
	public static class ByteCodeHelper
	{
		public enum MapFlags
		{
			None = 0,
			NoRemapping = 1,
			Unused = 2
		}

		// Java's conversion: NaN gives 0, out-of-range values saturate.
		public static long d2l(double d)
		{
			if (double.IsNaN(d)) return 0;
			if (d >= 9.2233720368547758E18) return long.MaxValue;
			if (d <= -9.2233720368547758E18) return long.MinValue;
			return (long)d;
		}

		// Returns the exception as T when a Java catch of T would take it, else null (the caller
		// then rethrows). .NET runtime exceptions map to their Java counterparts as IKVM maps them.
		public static T MapException<T>(SysException x, MapFlags mode) where T : SysException
		{
			SysException mapped = x;
			if (!(x is java.lang.Throwable) && (mode & MapFlags.NoRemapping) == 0)
			{
				mapped = map(x);
			}
			return mapped as T;
		}

		private static SysException map(SysException x)
		{
			if (x is global::System.NullReferenceException) return new java.lang.NullPointerException();
			if (x is global::System.IndexOutOfRangeException) return new java.lang.ArrayIndexOutOfBoundsException();
			if (x is global::System.ArgumentOutOfRangeException) return new java.lang.IndexOutOfBoundsException(x.Message);
			if (x is global::System.InvalidCastException) return new java.lang.ClassCastException(x.Message);
			if (x is global::System.FormatException) return new java.lang.NumberFormatException(x.Message);
			if (x is global::System.DivideByZeroException) return new java.lang.ArithmeticException("/ by zero");
			if (x is global::System.ArgumentException) return new java.lang.IllegalArgumentException(x.Message);
			if (x is global::System.NotSupportedException) return new java.lang.UnsupportedOperationException(x.Message);
			return x;
		}
	}
}
