/*
 * Carries nine values as a Java-serializable bean: the strings PdxMdc, PdxPdc and PdxAx, and the
 * string arrays SdxMdc, SdxPdc, SdxAx, ProcMdc, ProcPdc and ProcAx. Each getter or setter reads or
 * writes one field with no check. .NET serialization goes through the IKVM Java serialization
 * helpers in both directions: GetObjectData writes the object and the protected constructor reads
 * it back.
 */
using System;
using System.Runtime.Serialization;
using System.Security;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model
{
	[Serializable]
	[Implements(new string[] { "java.io.Serializable" })]
	public class MDC : java.lang.Object, ISerializable, java.io.Serializable.__Interface
	{
		// This is the Java serialization version stamp, and changing it makes data written under
		// the other value fail to read back.
		private const long serialVersionUID = 1L;

		private string PdxMdc;

		private string PdxPdc;

		private string PdxAx;

		private string[] SdxMdc;

		private string[] SdxPdc;

		private string[] SdxAx;

		private string[] ProcMdc;

		private string[] ProcPdc;

		private string[] ProcAx;

		public virtual string getPdxMdc()
		{
			return PdxMdc;
		}

		public virtual void setPdxMdc(string pdxMdc)
		{
			PdxMdc = pdxMdc;
		}

		public virtual string getPdxPdc()
		{
			return PdxPdc;
		}

		public virtual void setPdxPdc(string pdxPdc)
		{
			PdxPdc = pdxPdc;
		}

		public virtual string getPdxAx()
		{
			return PdxAx;
		}

		public virtual void setPdxAx(string pdxAx)
		{
			PdxAx = pdxAx;
		}

		public virtual string[] getSdxMdc()
		{
			return SdxMdc;
		}

		// Stores the caller's array itself, so later edits to that array show through getSdxMdc;
		// the other array setters behave the same way.
		public virtual void setSdxMdc(string[] sdxMdc)
		{
			SdxMdc = sdxMdc;
		}

		public virtual string[] getSdxPdc()
		{
			return SdxPdc;
		}

		public virtual void setSdxPdc(string[] sdxPdc)
		{
			SdxPdc = sdxPdc;
		}

		public virtual string[] getSdxAx()
		{
			return SdxAx;
		}

		public virtual void setSdxAx(string[] sdxAx)
		{
			SdxAx = sdxAx;
		}

		public virtual string[] getProcMdc()
		{
			return ProcMdc;
		}

		public virtual void setProcMdc(string[] procMdc)
		{
			ProcMdc = procMdc;
		}

		public virtual string[] getProcPdc()
		{
			return ProcPdc;
		}

		public virtual void setProcPdc(string[] procPdc)
		{
			ProcPdc = procPdc;
		}

		public virtual string[] getProcAx()
		{
			return ProcAx;
		}

		public virtual void setProcAx(string[] procAx)
		{
			ProcAx = procAx;
		}

		// Wraps this instance as java.io.Serializable so it can be handed to code typed against
		// that Java interface.
		[HideFromJava]
		public static implicit operator java.io.Serializable(MDC value)
		{
			java.io.Serializable __unboxed = default(java.io.Serializable);
			__unboxed.__ref = value;
			return __unboxed;
		}

		[HideFromJava]
		[SecurityCritical]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.writeObject(this, info);
		}

		[HideFromJava]
		protected MDC(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.readObject(this, info);
		}

		public MDC()
		{
		}

		// This explicit interface entry forwards to the protected virtual GetObjectData, so a
		// subclass that overrides that method also changes .NET serialization.
		[HideFromJava]
		void ISerializable.GetObjectData(SerializationInfo info, StreamingContext context)
		{
			this.GetObjectData(info, context);
		}
	}
}
