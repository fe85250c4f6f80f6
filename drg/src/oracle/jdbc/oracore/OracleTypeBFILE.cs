/* IKVM Java implementation of Oracle JDBC specific classes */

namespace oracle.jdbc.oracore
{
	using System;

	using Serializable = java.io.Serializable;
	using NonSerialized = System.NonSerializedAttribute;
	using ByteArrayInputStream = java.io.ByteArrayInputStream;
	using ObjectOutputStream = java.io.ObjectOutputStream;
	using ObjectInputStream = java.io.ObjectInputStream;
	using Map = java.util.Map;
	using LineNumberTable = IKVM.Attributes.LineNumberTableAttribute;
	using HideFromJava = IKVM.Attributes.HideFromJavaAttribute;
	using Implements = IKVM.Attributes.ImplementsAttribute;
	using Throws = IKVM.Attributes.ThrowsAttribute;
	using Modifiers = IKVM.Attributes.Modifiers;

	using SQLException = java.sql.SQLException;
	using DatabaseError = oracle.jdbc.driver.DatabaseError;
	using OracleConnection = oracle.jdbc.@internal.OracleConnection;
	using DbAccess = oracle.jdbc.driver.DbAccess;
	using TIMESTAMP = oracle.sql.TIMESTAMP;
	using Datum = oracle.sql.Datum;
	using BFILE = oracle.sql.BFILE;
	using Assert = oracle.jdbc.driver.Assert;

	/// <summary>
	/// Type descriptor for BFILE values. Building a BFILE needs a connection, which is held here
	/// but not serialized.
	/// </summary>
	[System.Serializable]
	[Implements(new string[] { "java.io.Serializable" })]
	public class OracleTypeBFILE : OracleType, Serializable.__Interface
	{
		internal const long serialVersionUID = -707073491109554687L;

		// Not serialized, so after deserialization setConnection must be called before toObject
		// can build BFILE objects.
		[NonSerialized]
		internal OracleConnection connection;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		// Passed as the fixed data size when unpickling the LOB-style record.
		internal static int fixedDataSize = 530;

		[IKVM.Attributes.ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		[LineNumberTable(new byte[] {  159, 186, 200, 103 })]
		public OracleTypeBFILE(OracleConnection oc)
		  : base()
		{
			connection = oc;
		}

		[LineNumberTable(new byte[] {  159, 178, 198 })]
		public OracleTypeBFILE()
		  : base()
		{
		}

		[LineNumberTable(new byte[] {  13, 130, 131, 104, 137, 200 })]
		[Throws("java.sql.SQLException")]
		public override Datum toDatum(object obj, OracleConnection oc)
		{
			BFILE bfl = null;

			if (obj != null)
			{
				// Only an existing BFILE is accepted. Any other object raises error 59. A null
				// argument returns null.
				if (obj is BFILE)
				{
					bfl = (BFILE)obj;
				}
				// can't convert Strings to BFILEs without first creating bfile
				// locator ... left for Blob/Clob buffering impl.
				else
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return bfl;
		}

		public override int getTypeCode()
		{
			return OracleTypes_Fields.BFILE;
		}

		/* Unpickles something else in 8.0 that is not in 8.0 coll format - LOB,
     * REF/CURSOR. Some objects like the LOB are pickled along with an
     * LDS structure. By the time this routine is invoked, the 'lobs'
     * have already been read off the pickled stream - that is, the
     * LDSUnpickler would have already unpickled the LDS.
     *
     * @Param uc The object's UnpickleContext. Updates uc to point to the
     *           location immediately following the object.
     * @param i1  The pickle format of the context's buffer (pickle format of the
     *            object to be unpickled).
     * @param i2  The output type code. The output object can be either
     *            the default output or a sql type or an object type.
     * @param m   The type map associated with uc for object-relational
     *            outputs.
     */
		[LineNumberTable(104)]
		[Throws("java.sql.SQLException")]
		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			return OracleTypeBLOB.lobUnpickle80rec(this, nullOffset, ldsOffset, uc, i1, i2, fixedDataSize);
		}

		[LineNumberTable(new byte[] {  75, 103, 130, 104, 175, 100, 130, 168 })]
		[Throws("java.sql.SQLException")]
		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			if (barr == null || barr.Length == 0)
				return null;

			// Output types 1 and 2 both build a BFILE through the held connection, so that
			// connection must be set. Type 3 returns the raw bytes. Any other code raises error
			// 59.
			if (i == 1 || i == 2)
				return connection.createBfile(barr);
			else if (i == 3)
				return barr;

			DatabaseError.throwSqlException(59, barr);
			return null;
		}

		[Throws("java.io.IOException")]
		private void writeObject(ObjectOutputStream s)
		{
		}

		[Throws("java.io.IOException", "java.lang.ClassNotFoundException")]
		private void readObject(ObjectInputStream s)
		{
		}

		[Throws("java.sql.SQLException")]
		public override void setConnection(OracleConnection oc)
		{
			connection = oc;
		}
	}
}
