// Stand-in for java.lang.Object (IKVM shape): the base class of the ported classes, with the
// static instancehelper_ forms IKVM uses to call Object methods on any .NET object.
namespace java.lang
{
	public class Object
	{
		public virtual string toString()
		{
			return global::System.String.Concat(this.GetType().FullName, "@", this.GetHashCode().ToString("x"));
		}

		public override string ToString()
		{
			return this.toString();
		}

		public override bool Equals(object obj)
		{
			return this.equals(obj);
		}

		public override int GetHashCode()
		{
			return this.hashCode();
		}

		public virtual bool equals(object obj)
		{
			return object.ReferenceEquals(this, obj);
		}

		public virtual int hashCode()
		{
			return global::System.Runtime.CompilerServices.RuntimeHelpers.GetHashCode(this);
		}

		public static string instancehelper_toString(object obj)
		{
			if (obj == null) throw new NullPointerException();
			Object o = obj as Object;
			if (o != null) return o.toString();
			return String.valueOf(obj);
		}

		public static bool instancehelper_equals(object obj, object other)
		{
			if (obj == null) throw new NullPointerException();
			Object o = obj as Object;
			if (o != null) return o.equals(other);
			return obj.Equals(other);
		}

	}
}
