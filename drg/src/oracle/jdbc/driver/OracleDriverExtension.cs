/*
 * Abstract factory that driver code uses to create plain, prepared and callable statements, input
 * streams and connections for a physical connection. Each concrete subclass supplies all five
 * implementations.
 */
using System;

namespace oracle.jdbc.driver{
public abstract class OracleDriverExtension : java.lang.Object{
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	internal abstract OracleStatement allocateStatement(oracle.jdbc.driver.PhysicalConnection p0, int p1, int p2);


	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	internal abstract OraclePreparedStatement allocatePreparedStatement(oracle.jdbc.driver.PhysicalConnection p0, string p1, int p2, int p3);


	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	internal abstract OracleCallableStatement allocateCallableStatement(oracle.jdbc.driver.PhysicalConnection p0, string p1, int p2, int p3);


	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	internal abstract oracle.jdbc.driver.OracleInputStream createInputStream(OracleStatement p0, int p1, oracle.jdbc.driver.Accessor p2);


	/// <summary>
	/// Builds a connection from four strings and a property set; what each string means is left to
	/// the subclass.
	/// </summary>
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	internal abstract java.sql.Connection getConnection(string p0, string p1, string p2, string p3, java.util.Properties p4);


	/// <summary>
	/// The constructor is internal, so only types in this assembly can subclass this factory.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute((ushort)17)]internal OracleDriverExtension(){}

}
}
