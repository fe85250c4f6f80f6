/*
 * Reads one system property, falling back to a default, inside a PrivilegedAction. Because run
 * itself returns null, the value comes back through the first slot of an array that the caller
 * supplies.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using InnerClass = IKVM.Attributes.InnerClassAttribute;
	using IKVM.Attributes;
	using java.lang;
	using java.security;

	[SourceFile("OracleDriver.java"), Modifiers(Modifiers.Synchronized), InnerClass(null, Modifiers.Static)]
	internal sealed class GetSystemPropertyAction : java.lang.Object, PrivilegedAction
	{
		/// <summary>
		/// This is the output holder. The caller must pass an array with at least one element and
		/// read element 0 after run completes.
		/// </summary>
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private string[] result;
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private string propertyName;
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private string defaultValue;
		
		[LineNumberTable((ushort) 1425), MethodImpl(MethodImplOptions.NoInlining)]
		internal GetSystemPropertyAction(string[] result, string propertyName, string defaultValue)
		{
			this.result = result;
			this.propertyName = propertyName;
			this.defaultValue = defaultValue;
		}

		[LineNumberTable(new byte[] { 165, 33, 121 }), MethodImpl(MethodImplOptions.NoInlining)]
		public object run()
		{
			result[0] = java.lang.System.getProperty(propertyName, defaultValue);
			return null;
		}
	}
}
