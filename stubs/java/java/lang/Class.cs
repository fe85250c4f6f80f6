// Stand-in for java.lang.Class over System.Type. forName maps the JDBC driver class names the code
// loads (the driver registration idiom) to the classes of this stand-in's java.sql layer.
using SysType = global::System.Type;

namespace java.lang
{
	public sealed class Class : Object
	{
		private static readonly global::System.Collections.Generic.Dictionary<SysType, Class> classes = new global::System.Collections.Generic.Dictionary<SysType, Class>();
		private readonly SysType type;
		private readonly string javaName;

		private Class(SysType type, string javaName)
		{
			this.type = type;
			this.javaName = javaName;
		}

		internal SysType Type
		{
			get { return this.type; }
		}

		public static Class of(SysType type)
		{
			lock (classes)
			{
				Class c;
				if (!classes.TryGetValue(type, out c))
				{
					c = new Class(type, type == typeof(string) ? "java.lang.String" : type.FullName);
					classes[type] = c;
				}
				return c;
			}
		}

		public string getName()
		{
			return this.javaName;
		}

		public static Class forName(string className)
		{
			return forName(className, null);
		}

		public static Class forName(string className, ikvm.@internal.CallerID callerID)
		{
			// This stub looks the name up in its own driver table, then as a .NET type name in
			// loaded assemblies; Java's forName loads and initializes the class through a class
			// loader.
			SysType t = java.sql.DriverManager.driverClass(className);
			if (t == null)
			{
				foreach (global::System.Reflection.Assembly a in global::System.AppDomain.CurrentDomain.GetAssemblies())
				{
					t = a.GetType(className, false);
					if (t != null) break;
				}
			}
			if (t == null) throw new ClassNotFoundException(className);
			return of(t);
		}

		public object newInstance()
		{
			return this.newInstance(null);
		}

		public object newInstance(ikvm.@internal.CallerID callerID)
		{
			try
			{
				return global::System.Activator.CreateInstance(this.type);
			}
			catch (global::System.MissingMethodException)
			{
				throw new InstantiationException(this.javaName);
			}
		}

		public bool isInstance(object obj)
		{
			return obj != null && this.type.IsInstanceOfType(obj);
		}

		public override string toString()
		{
			return (this.type.IsInterface ? "interface " : "class ") + this.javaName;
		}
	}
}
