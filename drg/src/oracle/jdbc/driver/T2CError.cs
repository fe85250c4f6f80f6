/*
 * Holds one error's number, message bytes and SQL state bytes, with the constructor allocating
 * fixed 1024-byte and 6-byte buffers for the two byte fields.
 */
using System;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T2CError : global::java.lang.Object
	{
		internal int m_errorNumber;
		internal byte[] m_errorMessage;
		internal byte[] m_sqlState;
		[global::IKVM.Attributes.LineNumberTable(new byte[] {159, 187, 232, 61, 112, 140})]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal T2CError()
		{
			m_errorMessage = new byte[1024];
			m_sqlState = new byte[6];
		}
	}
}
