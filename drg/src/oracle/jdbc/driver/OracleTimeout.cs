/*
 * Declares the timeout contract for statements, where subclasses arm a timeout for a given
 * statement, cancel it, and close, each allowed to throw SQLException. A static factory hides
 * which concrete implementation callers receive, returning the per-VM thread variant built from a
 * caller-supplied name.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;


namespace oracle.jdbc.driver
{
	internal abstract class OracleTimeout : global::java.lang.Object
	{
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(26)]
		internal OracleTimeout()
		{
		}
		
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal abstract void close();
		
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal abstract void setTimeout(long timeout, OracleStatement statement);
		
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal abstract void cancelTimeout();
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 159, 180, 135 })]
		internal static OracleTimeout newTimeout(string name)
		{
			OracleTimeoutThreadPerVM oracleTimeoutThreadPerVM = new OracleTimeoutThreadPerVM(name);
			return oracleTimeoutThreadPerVM;
		}
	}
}
