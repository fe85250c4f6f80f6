/*
 * Gives the driver a character set for an Oracle id that has no usable converter. It converts only
 * to and from a set with the same id: isConvertibleFrom is true and isLossyFrom is false just
 * then, and the byte-to-byte convert passes the data through. Every other strict path goes through
 * failCharsetUnknown, which raises SQLException code 56 with this set as argument. The replacement
 * variants never raise: they return fixed placeholder results instead.
 */
namespace oracle.sql
{
	[global::IKVM.Attributes.Implements(new string[]
	{
		"oracle.sql.CharacterRepConstants"
	})]
	[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Super)]
	[global::IKVM.Attributes.SourceFile("CharacterSetFactoryThin.java")]
	internal sealed class CharacterSetUnknown : global::oracle.sql.CharacterSet, global::oracle.sql.CharacterRepConstants
	{
		// Empty; the static constructor at the end of the class runs the base class
		// initialization.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::System.Runtime.CompilerServices.SpecialName()]
		public static void ClassInitialize()
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			94,
			137,
			109
		})]
		internal CharacterSetUnknown(int oracleId) : base(oracleId)
		{
			// Offsets the Oracle id by 1024 into the base class rep value, so id 31 gives rep
			// 1055.
			this.rep = 1024 + oracleId;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			101,
			104
		})]
		internal static void failCharsetUnknown(global::oracle.sql.CharacterSet charset)
		{
			// Passes error code 56 and the charset to DatabaseError, which is declared to throw
			// SQLException. Callers follow this call with a return of null or 0 that is reached
			// only if it returns normally.
			global::oracle.jdbc.driver.DatabaseError.throwSqlException(56, (object)charset);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(151)]
		public override bool isLossyFrom(global::oracle.sql.CharacterSet other)
		{
			// Lossy from any set with a different Oracle id, and never from a set with the same
			// id, so it is always the negation of isConvertibleFrom.
			return other.getOracleId() != this.getOracleId();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(156)]
		public override bool isConvertibleFrom(global::oracle.sql.CharacterSet other)
		{
			// Only a set with the same Oracle id counts as convertible, so a converted value can
			// only keep its bytes unchanged.
			return other.getOracleId() == this.getOracleId();
		}

		public override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			// Ignores the bytes, offset and length and returns the literal "???", so callers that
			// ask for replacement get text rather than an exception.
			return "???";
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			117,
			134
		})]
		public override string toString(byte[] bytes, int offset, int length)
		{
			// The bytes cannot be decoded without a mapping, so the strict form always fails.
			global::oracle.sql.CharacterSetUnknown.failCharsetUnknown(this);
			return (string)null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			124,
			134
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override byte[] convert(string str)
		{
			// Encoding text has no mapping either, so the strict form fails for any string,
			// including an empty one.
			global::oracle.sql.CharacterSetUnknown.failCharsetUnknown(this);
			return (byte[])null;
		}

		[global::IKVM.Attributes.LineNumberTable(181)]
		public override byte[] convertWithReplacement(string str)
		{
			// Returns a zero-length array, not null, so callers can read its length without a null
			// check.
			return new byte[0];
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			73,
			142,
			204,
			166
		})]
		public override byte[] convert(global::oracle.sql.CharacterSet fromCharset, byte[] bytes, int offset, int length)
		{
			// Same id on both sides means no translation is needed, and useOrCopy is handed the
			// original bytes, offset and length.
			if (fromCharset.getOracleId() == this.getOracleId())
			{
				return global::oracle.sql.CharacterSet.useOrCopy(bytes, offset, length);
			}
			// Any other source id has no mapping into this set.
			global::oracle.sql.CharacterSetUnknown.failCharsetUnknown(this);
			return (byte[])null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			87,
			134
		})]
		internal override int decode(global::oracle.sql.CharacterWalker walker)
		{
			// Decoding one character through the walker has no table to use, so it always fails.
			global::oracle.sql.CharacterSetUnknown.failCharsetUnknown(this);
			return 0;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			94,
			134
		})]
		internal override void encode(global::oracle.sql.CharacterBuffer buffer, int codePoint)
		{
			// Encoding a code point into the buffer fails the same way as decoding.
			global::oracle.sql.CharacterSetUnknown.failCharsetUnknown(this);
		}

		[global::IKVM.Attributes.HideFromJava()]
		static CharacterSetUnknown()
		{
			// Runs the CharacterSet class initialization before this type is used.
			global::oracle.sql.CharacterSet.ClassInitialize();
		}
	}
}
