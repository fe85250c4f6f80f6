/* IKVM Java implementation of Oracle JDBC specific classes */

namespace oracle.jdbc.oracore
{
	using System;
	using Serializable = java.io.Serializable;
	using ByteArrayInputStream = java.io.ByteArrayInputStream;
	using ObjectOutputStream = java.io.ObjectOutputStream;
	using ObjectInputStream = java.io.ObjectInputStream;
	using Map = java.util.Map;
	using BigDecimal = java.math.BigDecimal;
	using LineNumberTable = IKVM.Attributes.LineNumberTableAttribute;
	using HideFromJava = IKVM.Attributes.HideFromJavaAttribute;
	using Throws = IKVM.Attributes.ThrowsAttribute;
	using Modifiers = IKVM.Attributes.Modifiers;

	using DATE = oracle.sql.DATE;
	using NUMBER = oracle.sql.NUMBER;
	using INTERVALYM = oracle.sql.INTERVALYM;
	using INTERVALDS = oracle.sql.INTERVALDS;
	using Datum = oracle.sql.Datum;
	using SQLException = java.sql.SQLException;
	using DatabaseError = oracle.jdbc.driver.DatabaseError;
	using OracleConnection = oracle.jdbc.@internal.OracleConnection;
	using DbAccess = oracle.jdbc.driver.DbAccess;
	using Implements = IKVM.Attributes.ImplementsAttribute;
	using Assert = oracle.jdbc.driver.Assert;

	/// <summary>
	/// Handles a signed 32-bit integer attribute as an Oracle NUMBER. Each conversion and
	/// unpickling method shown hands its work to a static helper on OracleTypeNUMBER, and the
	/// reported type code is NUMERIC.
	/// </summary>
	[System.Serializable]
	[Implements(new string[] { "java.io.Serializable" })]
	public class OracleTypeSINT32 : OracleType, Serializable.__Interface
	{
		internal const long serialVersionUID = -5465988397261455848L;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
		[IKVM.Attributes.ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		// Protected internal, so only subclasses or code in the same assembly can create
		// instances.
		[LineNumberTable(new byte[] {  159, 181, 102 })]
		protected internal OracleTypeSINT32()
		  : base()
		{
		}

		[LineNumberTable(51)]
		[Throws("java.sql.SQLException")]
		public override Datum toDatum(object obj, OracleConnection oc)
		{
			// Conversion goes through the shared NUMBER routine, so the result is a NUMBER-based
			// datum rather than a separate integer type.
			return OracleTypeNUMBER.toNUMBER(obj, oc);
		}

		[LineNumberTable(63)]
		[Throws("java.sql.SQLException")]
		public override Datum[] toDatumArray(object obj, OracleConnection oc, long l, int i)
		{
			// The start index l and count i are passed through unchanged, and the whole array
			// conversion is left to the NUMBER helper.
			return OracleTypeNUMBER.toNUMBERArray(obj, oc, l, i);
		}

		public override int getTypeCode()
		{
			// The integer is exposed under the NUMERIC type code, which matches the NUMBER-based
			// conversions it delegates to.
			return OracleTypes_Fields.NUMERIC;
		}

		[LineNumberTable(90)]
		[Throws("java.sql.SQLException")]
		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// The helper is given this attribute's LDS and null offsets so it can find the value
			// and its null state in the unpickle context.
			return OracleTypeNUMBER.numericUnpickle80rec(this.ldsOffset, this.nullOffset, uc, i1, i2, m);
		}

		[LineNumberTable(110)]
		[Throws("java.sql.SQLException")]
		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			// Choosing the output form for the raw bytes is left entirely to the NUMBER helper.
			return OracleTypeNUMBER.toNumericObject(barr, i, m);
		}

		[Throws("java.io.IOException")]
		private void writeObject(ObjectOutputStream s)
		{
		}

		[Throws("java.io.IOException", "java.lang.ClassNotFoundException")]
		private void readObject(ObjectInputStream s)
		{
		}

	}
}
