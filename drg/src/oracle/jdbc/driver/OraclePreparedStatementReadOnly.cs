/*
 * Builds one shared Binder object for each named binding variant and keeps them in static fields,
 * so other code in the namespace can reuse the same instance instead of creating a new one for
 * each parameter. All 89 fields are filled by the static constructor, which the runtime runs once,
 * before any static field is first read or any static method is first called. The fields are
 * grouped by name into families. Most families have a plain binder, a Copying binder and a Null
 * binder. Some families have only one or two of these, and a few add a LittleEndian form. No
 * instance state exists.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// The class is sealed and declares no instance fields, so every instance is empty and all
	/// useful data sits in the static fields below.
	/// </summary>
	[SourceFile("OraclePreparedStatement.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class OraclePreparedStatementReadOnly : java.lang.Object
	{
		/// <summary>
		/// Has an empty body, but because the class has an explicit static constructor, a call to
		/// this method still makes the runtime run that constructor first, so every static binder
		/// field is filled once the call returns.
		/// </summary>
		[System.Runtime.CompilerServices.SpecialName]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void dwh()
		{
		}

		/// <summary>
		/// The constructor does nothing beyond the base java.lang.Object construction. An instance
		/// holds no state, and the binders are reached through the type, not through an object.
		/// </summary>
		[LineNumberTable(11580)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraclePreparedStatementReadOnly()
		{
		}

		/// <summary>
		/// Runs once per application domain, before the first use of any static member. If any
		/// binder constructor here throws, the type initializer fails and later uses of the class
		/// throw TypeInitializationException instead of reaching a partly filled field.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			208, 44, 204, 106, 106, 106, 106, 106, 106, 106,
			106, 106, 106, 106, 106, 106, 106, 106, 138, 106,
			106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
			106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
			106, 106, 106, 138, 106, 138, 106, 106, 138, 106,
			106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
			106, 106, 106, 106, 106, 138, 106, 106, 138, 106,
			106, 138, 106, 106, 138, 106, 138, 106, 106, 106,
			106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
			138, 106, 106
		})]
		static OraclePreparedStatementReadOnly()
		{
			// Each field is assigned exactly once, in the same order as the field declarations.
			// Each created object must be assignable to Binder for these lines to compile, because
			// every field is declared with that type.
			theStaticVarnumCopyingBinder = new VarnumCopyingBinder();
			theStaticVarnumNullBinder = new VarnumNullBinder();
			// Boolean through BigDecimal each get only a single plain binder. No Copying or Null
			// variant of these appears in this class.
			theStaticBooleanBinder = new BooleanBinder();
			theStaticByteBinder = new ByteBinder();
			theStaticShortBinder = new ShortBinder();
			theStaticIntBinder = new IntBinder();
			theStaticLongBinder = new LongBinder();
			theStaticFloatBinder = new FloatBinder();
			theStaticDoubleBinder = new DoubleBinder();
			theStaticBigDecimalBinder = new BigDecimalBinder();
			// Varchar has Copying and Null variants but no plain one. Varnum above is the same,
			// while String, two lines below, has only a plain binder.
			theStaticVarcharCopyingBinder = new VarcharCopyingBinder();
			theStaticVarcharNullBinder = new VarcharNullBinder();
			theStaticStringBinder = new StringBinder();
			// The SetCHAR family has four members, because besides the plain, Copying and Null
			// forms it adds a LittleEndian form. Rowid below follows the same pattern.
			theStaticSetCHARCopyingBinder = new SetCHARCopyingBinder();
			theStaticSetCHARBinder = new SetCHARBinder();
			theStaticLittleEndianSetCHARBinder = new LittleEndianSetCHARBinder();
			theStaticSetCHARNullBinder = new SetCHARNullBinder();
			theStaticFixedCHARCopyingBinder = new FixedCHARCopyingBinder();
			theStaticFixedCHARBinder = new FixedCHARBinder();
			theStaticFixedCHARNullBinder = new FixedCHARNullBinder();
			theStaticDateCopyingBinder = new DateCopyingBinder();
			theStaticDateBinder = new DateBinder();
			theStaticDateNullBinder = new DateNullBinder();
			theStaticTimeCopyingBinder = new TimeCopyingBinder();
			theStaticTimeBinder = new TimeBinder();
			theStaticTimestampCopyingBinder = new TimestampCopyingBinder();
			theStaticTimestampBinder = new TimestampBinder();
			theStaticTimestampNullBinder = new TimestampNullBinder();
			// These three Oracle-prefixed binders have no Copying or Null counterparts, unlike the
			// Date and Timestamp families just above them.
			theStaticOracleNumberBinder = new OracleNumberBinder();
			theStaticOracleDateBinder = new OracleDateBinder();
			theStaticOracleTimestampBinder = new OracleTimestampBinder();
			theStaticTSTZCopyingBinder = new TSTZCopyingBinder();
			theStaticTSTZBinder = new TSTZBinder();
			theStaticTSTZNullBinder = new TSTZNullBinder();
			theStaticTSLTZCopyingBinder = new TSLTZCopyingBinder();
			theStaticTSLTZBinder = new TSLTZBinder();
			theStaticTSLTZNullBinder = new TSLTZNullBinder();
			theStaticRowidCopyingBinder = new RowidCopyingBinder();
			theStaticRowidBinder = new RowidBinder();
			theStaticLittleEndianRowidBinder = new LittleEndianRowidBinder();
			theStaticRowidNullBinder = new RowidNullBinder();
			theStaticIntervalDSCopyingBinder = new IntervalDSCopyingBinder();
			theStaticIntervalDSBinder = new IntervalDSBinder();
			theStaticIntervalDSNullBinder = new IntervalDSNullBinder();
			theStaticIntervalYMCopyingBinder = new IntervalYMCopyingBinder();
			theStaticIntervalYMBinder = new IntervalYMBinder();
			theStaticIntervalYMNullBinder = new IntervalYMNullBinder();
			theStaticBfileCopyingBinder = new BfileCopyingBinder();
			theStaticBfileBinder = new BfileBinder();
			theStaticBfileNullBinder = new BfileNullBinder();
			theStaticBlobCopyingBinder = new BlobCopyingBinder();
			theStaticBlobBinder = new BlobBinder();
			theStaticBlobNullBinder = new BlobNullBinder();
			theStaticClobCopyingBinder = new ClobCopyingBinder();
			theStaticClobBinder = new ClobBinder();
			theStaticClobNullBinder = new ClobNullBinder();
			theStaticRawCopyingBinder = new RawCopyingBinder();
			theStaticRawBinder = new RawBinder();
			theStaticRawNullBinder = new RawNullBinder();
			// PlsqlRaw has Copying and plain forms but, unlike Raw just above, no Null form.
			theStaticPlsqlRawCopyingBinder = new PlsqlRawCopyingBinder();
			theStaticPlsqlRawBinder = new PlsqlRawBinder();
			// BinaryFloat/BinaryDouble and BINARY_FLOAT/BINARY_DOUBLE are separate types with
			// separate fields. Choosing one spelling over the other picks a different object.
			theStaticBinaryFloatCopyingBinder = new BinaryFloatCopyingBinder();
			theStaticBinaryFloatBinder = new BinaryFloatBinder();
			theStaticBinaryFloatNullBinder = new BinaryFloatNullBinder();
			theStaticBinaryDoubleCopyingBinder = new BinaryDoubleCopyingBinder();
			theStaticBinaryDoubleBinder = new BinaryDoubleBinder();
			theStaticBinaryDoubleNullBinder = new BinaryDoubleNullBinder();
			theStaticBINARY_FLOATCopyingBinder = new BINARY_FLOATCopyingBinder();
			theStaticBINARY_FLOATBinder = new BINARY_FLOATBinder();
			theStaticBINARY_FLOATNullBinder = new BINARY_FLOATNullBinder();
			theStaticBINARY_DOUBLECopyingBinder = new BINARY_DOUBLECopyingBinder();
			theStaticBINARY_DOUBLEBinder = new BINARY_DOUBLEBinder();
			theStaticBINARY_DOUBLENullBinder = new BINARY_DOUBLENullBinder();
			// The two stream binders exist in a single form each, with no Copying or Null
			// counterpart.
			theStaticLongStreamBinder = new LongStreamBinder();
			theStaticLongRawStreamBinder = new LongRawStreamBinder();
			theStaticNamedTypeCopyingBinder = new NamedTypeCopyingBinder();
			theStaticNamedTypeBinder = new NamedTypeBinder();
			theStaticNamedTypeNullBinder = new NamedTypeNullBinder();
			theStaticRefTypeCopyingBinder = new RefTypeCopyingBinder();
			theStaticRefTypeBinder = new RefTypeBinder();
			theStaticRefTypeNullBinder = new RefTypeNullBinder();
			theStaticPlsqlIbtCopyingBinder = new PlsqlIbtCopyingBinder();
			theStaticPlsqlIbtBinder = new PlsqlIbtBinder();
			theStaticPlsqlIbtNullBinder = new PlsqlIbtNullBinder();
			// Out and ReturnParam each have a single binder and belong to no family.
			theStaticOutBinder = new OutBinder();
			theStaticReturnParamBinder = new ReturnParamBinder();
			// The T4CRowid family is kept apart from the Rowid family above. The two are different
			// types, so choosing one over the other picks a different object.
			theStaticT4CRowidCopyingBinder = new T4CRowidCopyingBinder();
			theStaticT4CRowidBinder = new T4CRowidBinder();
			theStaticT4CRowidNullBinder = new T4CRowidNullBinder();
		}

		/// <summary>
		/// Fields are static and not readonly. One object is shared by every caller that reads the
		/// field, so any per-parameter data must not be stored in these shared binders.
		/// </summary>
		internal static Binder theStaticVarnumCopyingBinder;

		internal static Binder theStaticVarnumNullBinder;

		internal static Binder theStaticBooleanBinder;

		internal static Binder theStaticByteBinder;

		internal static Binder theStaticShortBinder;

		internal static Binder theStaticIntBinder;

		internal static Binder theStaticLongBinder;

		internal static Binder theStaticFloatBinder;

		internal static Binder theStaticDoubleBinder;

		internal static Binder theStaticBigDecimalBinder;

		internal static Binder theStaticVarcharCopyingBinder;

		internal static Binder theStaticVarcharNullBinder;

		/// <summary>
		/// Only the plain form of the String binder exists here.
		/// </summary>
		internal static Binder theStaticStringBinder;

		internal static Binder theStaticSetCHARCopyingBinder;

		internal static Binder theStaticSetCHARBinder;

		internal static Binder theStaticLittleEndianSetCHARBinder;

		internal static Binder theStaticSetCHARNullBinder;

		internal static Binder theStaticFixedCHARCopyingBinder;

		internal static Binder theStaticFixedCHARBinder;

		internal static Binder theStaticFixedCHARNullBinder;

		internal static Binder theStaticDateCopyingBinder;

		internal static Binder theStaticDateBinder;

		internal static Binder theStaticDateNullBinder;

		internal static Binder theStaticTimeCopyingBinder;

		internal static Binder theStaticTimeBinder;

		internal static Binder theStaticTimestampCopyingBinder;

		internal static Binder theStaticTimestampBinder;

		internal static Binder theStaticTimestampNullBinder;

		internal static Binder theStaticOracleNumberBinder;

		internal static Binder theStaticOracleDateBinder;

		internal static Binder theStaticOracleTimestampBinder;

		internal static Binder theStaticTSTZCopyingBinder;

		internal static Binder theStaticTSTZBinder;

		internal static Binder theStaticTSTZNullBinder;

		internal static Binder theStaticTSLTZCopyingBinder;

		internal static Binder theStaticTSLTZBinder;

		internal static Binder theStaticTSLTZNullBinder;

		internal static Binder theStaticRowidCopyingBinder;

		internal static Binder theStaticRowidBinder;

		/// <summary>
		/// Sits beside the plain Rowid binder in the same way that the LittleEndian SetCHAR binder
		/// sits beside the plain SetCHAR binder.
		/// </summary>
		internal static Binder theStaticLittleEndianRowidBinder;

		internal static Binder theStaticRowidNullBinder;

		internal static Binder theStaticIntervalDSCopyingBinder;

		internal static Binder theStaticIntervalDSBinder;

		internal static Binder theStaticIntervalDSNullBinder;

		internal static Binder theStaticIntervalYMCopyingBinder;

		internal static Binder theStaticIntervalYMBinder;

		internal static Binder theStaticIntervalYMNullBinder;

		internal static Binder theStaticBfileCopyingBinder;

		internal static Binder theStaticBfileBinder;

		internal static Binder theStaticBfileNullBinder;

		internal static Binder theStaticBlobCopyingBinder;

		internal static Binder theStaticBlobBinder;

		internal static Binder theStaticBlobNullBinder;

		internal static Binder theStaticClobCopyingBinder;

		internal static Binder theStaticClobBinder;

		internal static Binder theStaticClobNullBinder;

		internal static Binder theStaticRawCopyingBinder;

		internal static Binder theStaticRawBinder;

		internal static Binder theStaticRawNullBinder;

		internal static Binder theStaticPlsqlRawCopyingBinder;

		internal static Binder theStaticPlsqlRawBinder;

		internal static Binder theStaticBinaryFloatCopyingBinder;

		internal static Binder theStaticBinaryFloatBinder;

		internal static Binder theStaticBinaryFloatNullBinder;

		internal static Binder theStaticBinaryDoubleCopyingBinder;

		internal static Binder theStaticBinaryDoubleBinder;

		internal static Binder theStaticBinaryDoubleNullBinder;

		internal static Binder theStaticBINARY_FLOATCopyingBinder;

		internal static Binder theStaticBINARY_FLOATBinder;

		internal static Binder theStaticBINARY_FLOATNullBinder;

		internal static Binder theStaticBINARY_DOUBLECopyingBinder;

		internal static Binder theStaticBINARY_DOUBLEBinder;

		internal static Binder theStaticBINARY_DOUBLENullBinder;

		internal static Binder theStaticLongStreamBinder;

		internal static Binder theStaticLongRawStreamBinder;

		internal static Binder theStaticNamedTypeCopyingBinder;

		internal static Binder theStaticNamedTypeBinder;

		internal static Binder theStaticNamedTypeNullBinder;

		internal static Binder theStaticRefTypeCopyingBinder;

		internal static Binder theStaticRefTypeBinder;

		internal static Binder theStaticRefTypeNullBinder;

		internal static Binder theStaticPlsqlIbtCopyingBinder;

		internal static Binder theStaticPlsqlIbtBinder;

		internal static Binder theStaticPlsqlIbtNullBinder;

		/// <summary>
		/// A single binder that is not part of any type family.
		/// </summary>
		internal static Binder theStaticOutBinder;

		internal static Binder theStaticReturnParamBinder;

		internal static Binder theStaticT4CRowidCopyingBinder;

		internal static Binder theStaticT4CRowidBinder;

		/// <summary>
		/// The last field, and the last one assigned by the static constructor.
		/// </summary>
		internal static Binder theStaticT4CRowidNullBinder;
	}
}
