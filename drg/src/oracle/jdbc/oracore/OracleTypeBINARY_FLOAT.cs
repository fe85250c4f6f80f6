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
	using Implements = IKVM.Attributes.ImplementsAttribute;
	using Throws = IKVM.Attributes.ThrowsAttribute;
	using Modifiers = IKVM.Attributes.Modifiers;

	using SQLException = java.sql.SQLException;
	using DatabaseError = oracle.jdbc.driver.DatabaseError;
	using OracleConnection = oracle.jdbc.@internal.OracleConnection;
	using DbAccess = oracle.jdbc.driver.DbAccess;
	using DATE = oracle.sql.DATE;
	using NUMBER = oracle.sql.NUMBER;
	using INTERVALYM = oracle.sql.INTERVALYM;
	using INTERVALDS = oracle.sql.INTERVALDS;
	using BINARY_FLOAT = oracle.sql.BINARY_FLOAT;
	using Datum = oracle.sql.Datum;
	using Assert = oracle.jdbc.driver.Assert;

	/// <summary>
	/// Type descriptor for BINARY_FLOAT values. There is no 8.0 pickle format for this type, so
	/// unpickle80rec always fails.
	/// </summary>
	[System.Serializable]
	[Implements(new string[] { "java.io.Serializable" })]
	public class OracleTypeBINARY_FLOAT : OracleType, Serializable.__Interface
	{
		/* protected - only REF is allowed to instantiate me. */

		[LineNumberTable(new byte[] {  159, 174, 102 })]
		protected internal OracleTypeBINARY_FLOAT()
		  : base()
		{
		}

		/** Converts an object to it corresponding Datum.
     *  @param obj The object to convert.
     *  @param oc The connection to use for the Datum if necessary.
     *  @return The converted Datum, null if the ARGUMENT is null 
     **/
		[LineNumberTable(new byte[] {  159, 189, 130, 131, 104, 105, 104, 110, 104, 
                142, 200 })]
		[Throws("java.sql.SQLException")]
		public override Datum toDatum(object obj, OracleConnection oc)
		{
			// A BINARY_FLOAT passes through, and a Float or a byte image is wrapped. Any other
			// type raises error 59. A null argument returns null.
			BINARY_FLOAT datum = null;

			if (obj != null)
			{
				if (obj is BINARY_FLOAT)
				{
					datum = (BINARY_FLOAT)obj;
				}
				else if (obj is java.lang.Float)
				{
					datum = new BINARY_FLOAT((java.lang.Float)obj);
				}
				else if (obj is byte[])
				{
					datum = new BINARY_FLOAT((byte[])obj);
				}
				else
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return datum;
		}

		// Converts an Object[] to its corresponding Datum[].
		// Generally, OracleType does this by sending individual objects to toDatum.
		// I'm implementing this like it is done for scalar objects in COREJDBC2
		// (specifically in OracleTypeUINT8.toDatumArray()) so that case exceptions
		// caught by the OracleJDBC driver work properly.
		[LineNumberTable(new byte[] {  27, 130, 134, 139, 135, 188, 135, 137, 138, 
                132, 105, 150, 105, 140, 169, 231, 49, 233, 86 })]
		[Throws("java.sql.SQLException")]
		public override Datum[] toDatumArray(object obj, OracleConnection oc, long l, int i)
		{
			// Elements are taken from the 1-based start l, for i elements or for all when i is -1.
			// For example, 4 items with l=3 give 2 datums. A null element or one of any other type
			// raises error 68. An argument that is not an Object[] returns null.
			Datum[] ad = null;
			if (obj != null)
			{
				if (obj is Object[])
				{
					Object[] ao = (Object[])obj;
					int j = (i == -1) ? (int)((ao.Length - l) + 1) : (int)java.lang.Math.min((ao.Length - l) + 1, i);
					ad = new Datum[j];
					for (int k = 0; k < j; k++)
					{
						Object obj1 = ao[(int)l + k - 1];
						if (obj1 != null)
						{
							if (obj1 is java.lang.Float)
							{
								ad[k] = new BINARY_FLOAT(((java.lang.Float)obj1).floatValue());
							}
							else if (obj1 is BINARY_FLOAT)
							{
								ad[k] = (BINARY_FLOAT)obj1;
							}
							else
							{
								DatabaseError.throwSqlException(68);
							}
						}
						else
						{
							DatabaseError.throwSqlException(68);
						}
					}
				}
			}
			return ad;
		}

		/** Returns the typecode corresponding to this object.
     **/
		public override int getTypeCode()
		{
			return OracleTypes_Fields.BINARY_FLOAT;
		}

		/* Unpickles an unknown object into its standard representation (without
     * touching the extra memory pointed to by the LDS. 
     *
     * Before the new 9.2 HR/IN pickle format, all REF objects were in
     * REF/CURSOR/LOB format (which is actually a subclass of pickle80rec).  
     * With 8i+ pickle formats, the corresponding type triggers this call to
     * unpickle80rec.  No 8.0 implementation of BINARY_FLOAT was possible.
     *
     * @return an oracle.sql.BINARY_FLOAT type object Datum.
     *
     * @param uc The object's UnpickleContext. Updates uc to point to the
     *           location immediately following the object.
     * @param i1  The pickle format of the context's buffer (pickle format of the
     *            object to be unpickled).
     * @param i2  The output type code. The output object can be either
     *            the default output or a sql type or an object type.
     * @param m   The type map associated with uc for object-relational
     *            outputs.
     *
     * @throws SQLException <ul>
	 *            <li> Exception unpickling prior to 9.2 implementations of BINARY_FLOAT
	 *            </ul>
     */
		[LineNumberTable(new byte[] {  93, 172 })]
		[Throws("java.sql.SQLException")]
		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// Always throws. The return only satisfies the compiler.
			DatabaseError.throwSqlException(23, "no 8.0 pickle format for BINARY_FLOAT");
			return null;
		}

		[LineNumberTable(new byte[] {  117, 103, 130, 100, 105, 100, 110, 100, 130, 
                168 })]
		[Throws("java.sql.SQLException")]
		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			// Output type 1 yields a BINARY_FLOAT, 2 its toJdbc value and 3 the raw bytes. Any
			// other code raises error 59. A null or empty image gives null.
			if (barr == null || barr.Length == 0)
				return null;

			if (i == 1)
				return new BINARY_FLOAT(barr);
			else if (i == 2)
				return (new BINARY_FLOAT(barr)).toJdbc();
			else if (i == 3)
				return barr;

			DatabaseError.throwSqlException(59, barr);
			return null;
		}
	}
}
