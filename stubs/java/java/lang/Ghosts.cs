// Stand-in for the IKVM "ghost" interfaces java.lang.Comparable, java.lang.Cloneable and
// java.io.Serializable: each is a struct wrapping the object, with a nested __Interface that
// classes implement, and (Comparable) a __Helper that calls the method on any object. The field
// __ref stands for IKVM's ghost field __<ref>, which C# cannot spell.
namespace java.lang
{
	public struct Comparable
	{
		public object __ref;

		public interface __Interface
		{
			int compareTo(object o);
		}

		public static class __Helper
		{
			public static int compareTo(object self, object other)
			{
				if (self == null) throw new NullPointerException();
				string s = self as string;
				if (s != null) return String.instancehelper_compareTo(s, (string)other);
				__Interface c = self as __Interface;
				if (c != null) return c.compareTo(other);
				global::System.IComparable ic = self as global::System.IComparable;
				if (ic != null) return ic.CompareTo(other);
				throw new ClassCastException(self.GetType().FullName + " cannot be cast to java.lang.Comparable");
			}
		}
	}

	public struct Cloneable
	{
		public object __ref;

		public interface __Interface
		{
		}
	}
}

namespace java.io
{
	public struct Serializable
	{
		public object __ref;

		public interface __Interface
		{
		}
	}
}
