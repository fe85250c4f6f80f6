/*
 * Wraps a checked Java exception in an unchecked RuntimeException so it can travel through code
 * that declares no exceptions, and hands the wrapped exception back through rootException.
 */
using IKVM.Attributes;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

using gov.brivavik.tools;

namespace gov.brivavik.tools
{
	[Serializable]
	public class ExceptionWrapper : java.lang.RuntimeException
	{
		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159, 162, 103
		})]
		public ExceptionWrapper(java.lang.Exception cause) : base(cause)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(29)]
		public virtual java.lang.Exception rootException()
		{
			// The cast holds for wrappers built by the public constructor, which accepts only a
			// java.lang.Exception as the cause.
			return (java.lang.Exception)base.getCause();
		}


		/// <summary>
		/// Deserialization constructor that leaves restoring the cause to the base class.
		/// </summary>
		[HideFromJava]
		protected ExceptionWrapper(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
