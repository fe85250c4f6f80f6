/*
 * Implements JDBC ParameterMetaData where the only answer given is the parameter count passed to
 * the internal constructor. Each per-parameter query raises the driver's unsupported-feature
 * SQLException through DatabaseError. The Wrapper methods throw AbstractMethodError. The
 * nullability and mode fields hold fixed codes that the constructor sets and no method shown here
 * reads.
 */
using System;
namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.ImplementsAttribute(new string[] {
		"oracle.jdbc.OracleParameterMetaData"
	})]
	public class OracleParameterMetaData : global::java.lang.Object, global::java.sql.Wrapper, global::java.sql.ParameterMetaData,
		global::oracle.jdbc.OracleParameterMetaData
	{
		// Parameter count of the statement, returned as-is by getParameterCount.
		internal int parameterCount;

		// The three nullability codes are 0, 1 and 2, set in the constructor.
		internal int parameterNoNulls;

		internal int parameterNullable;

		internal int parameterNullableUnknown;

		// The mode codes are 0 (unknown), 1 (in), 2 (in/out) and 4 (out).
		internal int parameterModeUnknown;

		internal int parameterModeIn;

		internal int parameterModeInOut;

		internal int parameterModeOut;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			159, 171, 232, 61, 231, 113, 231, 72, 231, 72, 231, 160, 117, 231, 71,
			231, 71, 231, 71, 231, 159, 57, 103
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		internal OracleParameterMetaData(int count)
		{
			// parameterCount is reset here and then replaced by the count argument at the end of
			// the constructor.
			parameterCount = 0;
			parameterNoNulls = 0;
			parameterNullable = 1;
			parameterNullableUnknown = 2;
			parameterModeUnknown = 0;
			parameterModeIn = 1;
			parameterModeInOut = 2;
			parameterModeOut = 4;
			// The count is stored without a range check.
			parameterCount = count;
		}

		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getParameterCount()
		{
			return parameterCount;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			14, 133
		})]
		public virtual int isNullable(int param)
		{
			// The return below runs only if this call returns normally; 2 matches the
			// parameterNullableUnknown code.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return 2;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			55, 133
		})]
		public virtual bool isSigned(int param)
		{
			// No signedness is reported; false is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return false;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			72, 133
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getPrecision(int param)
		{
			// No precision is reported; -1 is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return -1;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			89, 133
		})]
		public virtual int getScale(int param)
		{
			// No scale is reported; -1 is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return -1;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			107, 133
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getParameterType(int param)
		{
			// No type code is reported; 9999 is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return 9999;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			125, 133
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual string getParameterTypeName(int param)
		{
			// No type name is reported; null is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 84, 133
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual string getParameterClassName(int param)
		{
			// No class name is reported; null is reached only if the call above returns normally.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 133, 133
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getParameterMode(int param)
		{
			// No mode is reported; -1 is reached only if the call above returns normally and
			// matches none of the mode codes.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return -1;
		}

		[global::IKVM.Attributes.HideFromJavaAttribute]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class iface)
		{
			// Explicit interface implementation, hidden from Java callers; any call ends in
			// AbstractMethodError instead of unwrapping.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleParameterMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;"
				);
		}

		[global::IKVM.Attributes.HideFromJavaAttribute]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class iface)
		{
			// Also hidden from Java callers; it throws rather than answering true or false, even
			// for this class's own interfaces.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleParameterMetaData.isWrapperFor(Ljava.lang.Class;)Z"
				);
		}
	}
}
