/*
 * Holds a database value as a raw byte array and gives default behaviour for reading it back in
 * other forms. Each typed accessor here throws SQLException until a subclass overrides it, and the
 * abstract members leave the JDBC mapping to subclasses. The byte array is the only state:
 * shareBytes and setShareBytes pass the live array in and out, while getBytes and setBytes copy
 * it. equals and compareBytes look only at these bytes, and serialization goes through the IKVM
 * serialization helpers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Security;
using System.Security.Permissions;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;

namespace oracle.sql
{
	[Implements(new string[]
	{
		"java.io.Serializable"
	})]
	[Serializable]
	public abstract class Datum : java.lang.Object, ISerializable, java.io.Serializable.__Interface
	{
		// Raw value bytes used by every member. They are null after the no-argument constructor
		// until a setter runs. getLength treats null as length 0, but getBytes reads the array
		// directly.
		private byte[] data;

		// A fixed stream identifier, so Java serialization does not reject stored instances
		// because of a computed identifier.
		internal const long serialVersionUID = 4645732484621936751L;

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public abstract object toJdbc();

		public abstract bool isConvertibleTo(java.lang.Class c);

		public abstract object makeJdbcArray(int i);

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(181), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual string stringValue()
		{
			// This is the default for every typed accessor below. The base class knows no
			// conversion, so it throws SQLException with a message naming the target type.
			// Subclasses override only the conversions they support.
			string text = "Conversion to String failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(192), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool booleanValue()
		{
			string text = "Conversion to boolean failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(247), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte byteValue()
		{
			string text = "Conversion to byte failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(203), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int intValue()
		{
			string text = "Conversion to integer failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(214), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual long longValue()
		{
			string text = "Conversion to long failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(225), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual float floatValue()
		{
			string text = "Conversion to float failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(236), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual double doubleValue()
		{
			string text = "Conversion to double failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(258), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.math.BigDecimal bigDecimalValue()
		{
			string text = "Conversion to BigDecimal failed";
			throw new java.sql.SQLException(text);
		}

		public virtual byte[] shareBytes()
		{
			// Returns the live array, not a copy, so writes by the caller change this datum's
			// value and its equals result.
			return this.data;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(269), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Date dateValue()
		{
			string text = "Conversion to Date failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(280), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Time timeValue()
		{
			string text = "Conversion to Time failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(291), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Timestamp timestampValue()
		{
			string text = "Conversion to Timestamp failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(302), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.Reader characterStreamValue()
		{
			string text = "Conversion to character stream failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(313), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.InputStream asciiStreamValue()
		{
			string text = "Conversion to ascii stream failed";
			throw new java.sql.SQLException(text);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(324), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.InputStream binaryStreamValue()
		{
			string text = "Conversion to binary stream failed";
			throw new java.sql.SQLException(text);
		}

		[LineNumberTable(new byte[]
		{
			106,
			109,
			117
		})]
		public virtual byte[] getBytes()
		{
			// Returns a copy of the whole array, which callers may change freely. data must be
			// non-null here, unlike in getLength.
			byte[] array = new byte[this.data.Length];
			ByteCodeHelper.arraycopy_primitive_1(this.data, 0, array, 0, this.data.Length);
			return array;
		}

		[LineNumberTable(new byte[]
		{
			58,
			105,
			131
		})]
		public virtual long getLength()
		{
			// A datum with no bytes reports length 0 instead of failing.
			if (null != this.data)
			{
				return (long)this.data.Length;
			}
			return 0L;
		}

		public virtual void setShareBytes(byte[] barr)
		{
			// Adopts the caller's array without copying, so later changes by the caller show
			// through. setBytes copies instead.
			this.data = barr;
		}

		[LineNumberTable(33), MethodImpl(MethodImplOptions.NoInlining)]
		public Datum()
		{
		}

		[LineNumberTable(new byte[]
		{
			159,
			184,
			104,
			103
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public Datum(byte[] barr)
		{
			// Stores the reference as given, as setShareBytes does.
			this.data = barr;
		}

		[LineNumberTable(new byte[]
		{
			7,
			100,
			98,
			107,
			98,
			145,
			199,
			112,
			98,
			159,
			1,
			130,
			112,
			130,
			140,
			114,
			226,
			61,
			230,
			70,
			162
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override bool equals(object obj)
		{
			if (this == obj)
			{
				return true;
			}
			if (obj == null || !(obj is Datum))
			{
				return false;
			}
			// The exact runtime type must match, so two different subclasses holding identical
			// bytes are still unequal.
			if (this.GetType() == obj.GetType())
			{
				Datum datum = (Datum)obj;
				// Two null arrays count as equal. One null and one non-null array do not.
				if (this.data == null && datum.data == null)
				{
					return true;
				}
				if (this.data == null && datum.data != null)
				{
					return false;
				}
				if (this.data != null && datum.data == null)
				{
					return false;
				}
				// Checking the lengths first lets the loop index both arrays safely. For example,
				// {1,2} and {1,2,0} differ here before any content is compared.
				if (this.data.Length != datum.data.Length)
				{
					return false;
				}
				for (int i = 0; i < this.data.Length; i++)
				{
					if ((int)this.data[i] != (int)datum.data[i])
					{
						return false;
					}
				}
				return true;
			}
			return false;
		}

		[LineNumberTable(new byte[]
		{
			71,
			99,
			108,
			111
		})]
		public virtual void setBytes(byte[] barr)
		{
			int length = barr.Length;
			// Copies barr into a fresh array, so later changes to barr leave this datum unchanged.
			// A null barr throws at barr.Length before data is replaced.
			this.data = new byte[length];
			ByteCodeHelper.arraycopy_primitive_1(barr, 0, this.data, 0, length);
		}

		[LineNumberTable(170), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.InputStream getStream()
		{
			// The stream reads the live array rather than a snapshot, so changes made through
			// shareBytes before reading show up in it.
			return new java.io.ByteArrayInputStream(this.data);
		}

		[LineNumberTable(new byte[]
		{
			160,
			248,
			99,
			99,
			98,
			104,
			98,
			130,
			164,
			101,
			133,
			134,
			102,
			130,
			162,
			230,
			69,
			100,
			98,
			100,
			130
		}), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal static int compareBytes(byte[] barr1, byte[] barr2)
		{
			// Lexicographic order on unsigned bytes: 0x01 sorts before 0x80. Example: {1,2}
			// vs {1,2,3} returns -1, the shorter prefix first.
			int length1 = barr1.Length;
			// Walks only the common prefix, and the first differing byte decides. If no byte
			// differs, the longer array is greater, and equal lengths give 0. For example, {5,9}
			// against {5,3} stops at index 1 and returns 1.
			int length2 = barr2.Length;
			int index = 0;
			int minLength = java.lang.Math.min(length1, length2);
			while (index < minLength)
			{
				int value1 = (int)barr1[index];
				int value2 = (int)barr2[index];
				if (value1 != value2)
				{
					if (value1 < value2)
					{
						return -1;
					}
					return 1;
				}
				else
				{
					index++;
				}
			}
			if (length1 == length2)
			{
				return 0;
			}
			if (length1 > length2)
			{
				return 1;
			}
			return -1;
		}

		[HideFromJava]
		public static implicit operator java.io.Serializable(Datum datum)
		{
			// Lets a Datum be passed in C# where the Java Serializable interface type is expected.
			return java.io.Serializable.Cast(datum);
		}

		[HideFromJava, SecurityCritical]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Delegates field writing to the IKVM helper. The explicit interface method below
			// forwards here, so subclasses can override this virtual.
			global::ikvm.@internal.Serialization.writeObject(this, info);
		}

		void ISerializable.GetObjectData(SerializationInfo info, StreamingContext context)
		{
			this.GetObjectData(info, context);
		}

		[HideFromJava]
		protected Datum(SerializationInfo info, StreamingContext context)
		{
			// The counterpart of GetObjectData: the runtime calls this constructor when
			// deserializing, and the helper restores the fields.
			global::ikvm.@internal.Serialization.readObject(this, info);
		}
	}
}
