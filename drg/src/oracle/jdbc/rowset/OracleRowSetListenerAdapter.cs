/*
 * Gives row set listeners a base whose three event callbacks do nothing, so a subclass overrides
 * only the events it cares about. The other members let instances pass through .NET serialization
 * and convert to the Java Serializable wrapper.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;

namespace oracle.jdbc.rowset
{
	[Implements(new string[]
	{
		"javax.sql.RowSetListener", 
		"java.io.Serializable"
	})]
	[Serializable]
	public abstract class OracleRowSetListenerAdapter : global::java.lang.Object, global::System.Runtime.Serialization.ISerializable, global::java.io.Serializable.__Interface, global::java.util.EventListener, global::javax.sql.RowSetListener
	{
		[LineNumberTable(41)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleRowSetListenerAdapter()
		{
		}

		public virtual void cursorMoved(global::javax.sql.RowSetEvent rse)
		{
		}

		public virtual void rowChanged(global::javax.sql.RowSetEvent rse)
		{
		}

		public virtual void rowSetChanged(global::javax.sql.RowSetEvent rse)
		{
		}

		[HideFromJava]
		public static implicit operator global::java.io.Serializable(OracleRowSetListenerAdapter a)
		{
			global::java.io.Serializable result;
			// Stores this reference in the wrapper's __ref field, so a null adapter yields a
			// wrapper holding null.
			result.__ref = a;
			return result;
		}

		[HideFromJava]
		[System.Security.SecurityCritical]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context)
		{
			// Hands the whole object state to the runtime Serialization helper instead of adding
			// entries to info directly.
			Serialization.writeObject(this, info);
		}

		void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context)
		{
			// Forwards to the protected virtual method so that subclass overrides are used.
			this.GetObjectData(info, context);
		}

		[HideFromJava]
		protected OracleRowSetListenerAdapter(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context)
		{
			// Rebuilds state with readObject, the counterpart of the writeObject call in
			// GetObjectData.
			Serialization.readObject(this, info);
		}
	}
}
