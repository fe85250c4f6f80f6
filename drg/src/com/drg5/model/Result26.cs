/*
 * Keeps three values, curHierar, curDC and maxHierar. The two byte fields start at 0, and curDC
 * starts as an empty string rather than null. The byte setters take an int and narrow it, while
 * the getters return the stored byte. Serialization goes through the IKVM helpers like the other
 * model classes.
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
	public class Result26 : object, global::System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
	{
		
		private const long serialVersionUID = 1L;


		private byte curHierar;


		private string curDC;


		private byte maxHierar;

		[LineNumberTable(new byte[] { 159, 154, 104, 103, 107, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public Result26()
		{
			byte b = 0;
			curHierar = b;
			curDC = "";
			maxHierar = b;
		}

		public virtual byte getCurHierar()
		{
			return (byte)curHierar;
		}

		// The int is cut to its low 8 bits as an unsigned byte: 5 stays 5, 256 becomes 0, 300
		// becomes 44 and -1 becomes 255.
		public virtual void setCurHierar(int curHierar)
		{
			this.curHierar = (byte)curHierar;
		}

		public virtual string getCurDC()
		{
			return this.curDC;
		}

		public virtual void setCurDC(string curDC)
		{
			this.curDC = curDC;
		}

		public virtual byte getMaxHierar()
		{
			return (byte)maxHierar;
		}

		public virtual void setMaxHierar(int maxHierar)
		{
			// Narrows in the same way as setCurHierar, so values outside 0 to 255 wrap around
			// instead of failing.
			this.maxHierar = (byte)maxHierar;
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
		protected Result26(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b)
		{
			ikvm.@internal.Serialization.readObject(this, a);
		}
	}
}
