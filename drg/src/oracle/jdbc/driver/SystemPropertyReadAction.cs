/*
 * Reads one Java system property as a PrivilegedAction and hands the result back through a
 * caller-owned array rather than the return value. The constructor captures the holder, the
 * property name and the fallback. run stores the property, or the fallback when the property is
 * unset, in element zero and returns null, so the caller reads the value from its own array after
 * the action runs.
 */
using System;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Implements(new string[] {"java.security.PrivilegedAction"})]
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	[global::IKVM.Attributes.SourceFile("OracleLog.java")]
	[global::IKVM.Attributes.InnerClass((string) null, global::IKVM.Attributes.Modifiers.Static)]
	internal sealed class SystemPropertyReadAction : global::java.lang.Object, global::java.security.PrivilegedAction
	{
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Final)]
		private string[] result;
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Final)]
		private string propertyName;
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Final)]
		private string defaultValue;
		[global::IKVM.Attributes.LineNumberTable(988)]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal SystemPropertyReadAction(string[] resultHolder, string name, string fallback)
		{
			result = resultHolder;
			propertyName = name;
			defaultValue = fallback;
		}
		
		[global::IKVM.Attributes.LineNumberTable(new byte[] {163, 108, 121})]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public object run()
		{
			// The holder must have at least one element, or this store fails.
			result[0] = global::java.lang.System.getProperty(propertyName, defaultValue);
			return null;
		}
	}
}
