// Stand-in for IKVM's ikvm.internal helpers: CallerID (the caller's identity passed to
// caller-sensitive methods), ClassLiteral<T> (the T.class value) and Serialization (field-wise
// .NET serialization of Java objects).
using SysType = global::System.Type;
using BindingFlags = global::System.Reflection.BindingFlags;
using FieldInfo = global::System.Reflection.FieldInfo;
using SerializationInfo = global::System.Runtime.Serialization.SerializationInfo;

namespace ikvm.@internal
{
	public class CallerID
	{
		/// <summary>
		/// A CallerID carries no caller data in this stub, while IKVM's gives the calling class and
		/// assembly.
		/// </summary>
		protected CallerID()
		{
		}

	}

	public sealed class ClassLiteral<T>
	{
		public static java.lang.Class Value
		{
			get { return java.lang.Class.of(typeof(T) == typeof(java.lang.String) ? typeof(string) : typeof(T)); }
		}
	}

	public static class Serialization
	{
		private static global::System.Collections.Generic.IEnumerable<FieldInfo> fields(object obj)
		{
			for (SysType t = obj.GetType(); t != null && t != typeof(object) && t != typeof(java.lang.Object); t = t.BaseType)
			{
				foreach (FieldInfo f in t.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly))
				{
					if (!f.IsNotSerialized) yield return f;
				}
			}
		}

		public static void writeObject(object obj, SerializationInfo info)
		{
			foreach (FieldInfo f in fields(obj))
			{
				info.AddValue(f.DeclaringType.FullName + "." + f.Name, f.GetValue(obj), f.FieldType);
			}
		}

		public static void readObject(object obj, SerializationInfo info)
		{
			foreach (FieldInfo f in fields(obj))
			{
				f.SetValue(obj, info.GetValue(f.DeclaringType.FullName + "." + f.Name, f.FieldType));
			}
		}
	}
}
