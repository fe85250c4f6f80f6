/*
 * Holds two string values, Sdx and SdxAx, each behind a get/set pair that stores whatever it is
 * given, null included. The constructor sets neither, so both getters return null until their
 * setters run. .NET and Java serialization both route the whole object through the IKVM helpers:
 * GetObjectData writes it and the protected constructor reads it back.
 */
using System;
using System.Runtime.CompilerServices;
using System.Security;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model
{
	[Implements(new string[] { "java.io.Serializable" })]
	[Serializable]
	public class SdxMDC : object, global::System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
	{
		
		// Java serialization version stamp; streams carrying another value are rejected on read.
		private const long serialVersionUID = 1L;


		private string Sdx;


		private string SdxAx;

		[LineNumberTable(5)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public SdxMDC()
		{
		}

		public virtual string getSdxAx()
		{
			return this.SdxAx;
		}

		public virtual void setSdxAx(string sdxAx)
		{
			this.SdxAx = sdxAx;
		}

		public virtual string getSdx()
		{
			return this.Sdx;
		}

		public virtual void setSdx(string sdx)
		{
			this.Sdx = sdx;
		}

		[HideFromJava]
		[SecurityCritical]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			ikvm.@internal.Serialization.writeObject(this, a);
		}

		void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1)
		{
			GetObjectData(p0, p1);
		}

		[HideFromJava]
		protected SdxMDC(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			ikvm.@internal.Serialization.readObject(this, a);
		}
	}
}
