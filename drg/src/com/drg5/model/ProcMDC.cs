/*
 * Holds four string values (Proc, ProcMdc, ProcPdc, ProcAx), an int ProcLevel and a char ProcORP,
 * each behind a get/set pair that stores whatever it is given. The constructor sets nothing, so
 * unset strings read as null, ProcLevel as 0 and ProcORP as the '\0' character. Serialization for
 * .NET and Java goes through the IKVM helpers in the same way as the other model classes here.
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
	public class ProcMDC : object, global::System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
	{
		
		private const long serialVersionUID = 1L;


		private string Proc;


		private string ProcMdc;


		private string ProcPdc;


		private string ProcAx;


		// Starts at 0, so a record whose setProcLevel was never called reads the same as one set
		// to 0.
		private int ProcLevel;


		// Reads as '\0' until setProcORP is called, so code comparing it against a letter should
		// allow for that value.
		private char ProcORP;

		[LineNumberTable(5)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ProcMDC()
		{
		}

		public virtual string getProcMdc()
		{
			return this.ProcMdc;
		}

		public virtual void setProcMdc(string procMdc)
		{
			this.ProcMdc = procMdc;
		}

		public virtual string getProcPdc()
		{
			return this.ProcPdc;
		}

		public virtual void setProcPdc(string procPdc)
		{
			this.ProcPdc = procPdc;
		}

		public virtual string getProcAx()
		{
			return this.ProcAx;
		}

		public virtual void setProcAx(string procAx)
		{
			this.ProcAx = procAx;
		}

		public virtual int getProcLevel()
		{
			return ProcLevel;
		}

		public virtual void setProcLevel(int procLevel)
		{
			ProcLevel = procLevel;
		}

		public virtual char getProcORP()
		{
			return ProcORP;
		}

		public virtual void setProcORP(char procORP)
		{
			ProcORP = procORP;
		}

		public virtual string getProc()
		{
			return this.Proc;
		}

		public virtual void setProc(string proc)
		{
			this.Proc = proc;
		}

		[HideFromJava]
		[SecurityCritical]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			// Field values are gathered by the IKVM helper, not by code in this class.
			ikvm.@internal.Serialization.writeObject(this, a);
		}

		void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1)
		{
			GetObjectData(p0, p1);
		}

		[HideFromJava]
		protected ProcMDC(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			ikvm.@internal.Serialization.readObject(this, a);
		}
	}
}
