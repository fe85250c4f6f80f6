using System;
using java.sql;
using SQLException = java.sql.SQLException;

namespace oracle.sql
{
	/// <summary> The ROWID mapping.
	/// </summary>
	[Serializable]
	public class ROWID:Datum
	{
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";

		public ROWID(byte[] barr):
			base(barr)
		{
		}

		public override System.String stringValue()
		{
			byte[] b = getBytes();
			// Each byte becomes one character, using the high-byte argument 0, so the row id bytes
			// are taken as single-byte text with no charset decoding.
			return java.lang.String.newhelper(b, 0, 0, b.Length);
		}
		
		/// <summary> Returns this ROWID as its JDBC object.
		/// </summary>
		/// <returns> The Java object.
		/// 
		/// </returns>
		/// <exception cref="java.sql.SQLException">
		/// </exception>
		public override System.Object toJdbc()
		{
			// The JDBC value of a ROWID is the object itself, not a copy.
			return this;
		}
		
				
		/// <summary> Tells whether this ROWID may be converted to the specified Java type.
		/// </summary>
		/// <param name="c"> The Java type.
		/// 
		/// </param>
		/// <returns> True or false
		/// 
		/// </returns>
		public override bool isConvertibleTo(java.lang.Class c)
		{
			System.String s = c.getName();
			// Only String is accepted, which matches the stringValue conversion; any other class
			// gives false.
			if (System.String.CompareOrdinal(s, "java.lang.String") == 0)
			{
				return true;
			}
			else
			{
				return false;
			}
		}

		public override System.Object makeJdbcArray(int i)
		{
            // Builds a jagged array with i null entries, one for each element's byte form.
            return new byte[i][];
		}

        public ROWID()
        {
        }

        private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

        protected ROWID(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
            : base(info, context)
        {
        }
    }
}
