/*
 * A plain checked exception with no message or fields of its own, marked serializable, with a
 * protected constructor so .NET serialization can rebuild it through the base class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using java.lang;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.oracore
{
	[Serializable]
	[SourceFile("OracleNamedType.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class NodeMapException : java.lang.Exception
	{
		[LineNumberTable(468)]
		internal NodeMapException()
		{
		}

		[HideFromJava]
		protected NodeMapException(SerializationInfo A_0, StreamingContext A_1) : base(A_0, A_1)
		{
		}
	}
}
