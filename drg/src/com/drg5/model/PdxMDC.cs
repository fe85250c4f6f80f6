/*
 * Holds five string values (Pdx, PdxMdc, PdxPdc, PdxAx and PdxTrauma), each behind a get/set pair
 * that stores whatever it is given, null included. The constructor assigns nothing, so every
 * getter returns null until its setter has run. Both .NET and Java serialization hand the whole
 * object to the IKVM serialization helpers: GetObjectData writes it and the protected constructor
 * reads it back.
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
	public class PdxMDC : object, global::System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
	{
		
		// Java serialization version stamp; a stream carrying a different value is rejected when
		// it is read back.
		private const long serialVersionUID = 1L;


		private string Pdx;


		private string PdxMdc;


		private string PdxPdc;


		private string PdxAx;


		private string PdxTrauma;

		[LineNumberTable(5)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public PdxMDC()
		{
		}

		public virtual string getPdxMdc()
		{
			return this.PdxMdc;
		}

		public virtual void setPdxMdc(string pdxMdc)
		{
			this.PdxMdc = pdxMdc;
		}

		public virtual string getPdxPdc()
		{
			return this.PdxPdc;
		}

		public virtual void setPdxPdc(string pdxPdc)
		{
			this.PdxPdc = pdxPdc;
		}

		public virtual string getPdxAx()
		{
			return this.PdxAx;
		}

		public virtual void setPdxAx(string pdxAx)
		{
			this.PdxAx = pdxAx;
		}

		public virtual string getPdxTrauma()
		{
			return this.PdxTrauma;
		}

		public virtual void setPdxTrauma(string pdxTrauma)
		{
			this.PdxTrauma = pdxTrauma;
		}

		public virtual string getPdx()
		{
			return this.Pdx;
		}

		public virtual void setPdx(string pdx)
		{
			this.Pdx = pdx;
		}

		[HideFromJava]
		[SecurityCritical]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			// Writes every field through the IKVM helper; the explicit interface method below
			// forwards here so that a subclass can override this one.
			ikvm.@internal.Serialization.writeObject(this, a);
		}

		void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1)
		{
			GetObjectData(p0, p1);
		}

		[HideFromJava]
		protected PdxMDC(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			ikvm.@internal.Serialization.readObject(this, a);
		}
	}
}
