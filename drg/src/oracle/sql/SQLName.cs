/*
 * Holds a name as a schema part, a simple part and the combined "schema.simple" string, and only
 * that combined string decides equals and hashCode. The static parse splits text at a dot and can
 * optionally honour double quotes. The string constructor relies on parse and takes the schema
 * from the connection when the text has none. The two-part constructor joins the given parts
 * without parsing. Java serialization writes and reads the five instance fields in one fixed
 * order.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.sql
{
	using IKVM.Attributes;
	using ikvm.@internal;
	using IKVM.Runtime;
	using java.io;
	using java.lang;
	using SQLException = java.sql.SQLException;
	
	[System.Serializable]
	public class SQLName : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
    {
        /// <summary>
        /// Hands .NET serialization to IKVM's Serialization helper. The protected SerializationInfo
        /// constructor at the end is its reading counterpart.
        /// </summary>
        [System.Security.SecurityCritical, HideFromJava]
        protected virtual void  GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {Serialization.writeObject(this, info);}

        void System.Runtime.Serialization.ISerializable.GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            this.GetObjectData(info, context);
        }
		
		internal const long serialVersionUID = 2266340348729491526;

		internal static bool DEBUG = false;
		internal System.String name;
		internal System.String schema;
		internal System.String simple;
		internal int version;
		internal bool synonym;
		internal static bool s_parseAllFormat = false;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";
		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_;

		public static bool parse(System.String str, System.String[] strarr1, System.String[] strarr2)
		{
			return SQLName.parse(str, strarr1, strarr2, SQLName.s_parseAllFormat);
		}

		/// <summary>
		/// Writes the schema to strarr1[0] and the simple name to strarr2[0], and returns true only
		/// when a schema was found; every false return leaves strarr1 untouched. A null str returns
		/// false before the arrays are checked, and null or empty arrays go to
		/// DatabaseError.throwSqlException. Without quote handling the text splits at the first
		/// dot, so APP.ADDR_T gives APP and ADDR_T.
		/// </summary>
		public static bool parse(System.String str, System.String[] strarr1, System.String[] strarr2, bool b)
		{
			int i = b?1:0;
			if (str == null)
			{
				return false;
			}
			if (strarr1 == null || strarr1.Length < 1 || strarr2 == null || strarr2.Length < 1)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			if (i == 0)
			{
				int i1 = java.lang.String.instancehelper_indexOf(str, ".");
				if (i1 < 0)
				{
					strarr2[0] = str;
					return false;
				}
				strarr1[0] = java.lang.String.instancehelper_substring(str, 0, i1);
				strarr2[0] = java.lang.String.instancehelper_substring(str, i1 + 1);
				return true;
			}
			else
			{
				// Quote-aware path. i4 and i5 are the positions of the first and second double
				// quotes; without quotes it falls back to the first-dot split.
				int i3 = java.lang.String.instancehelper_length(str);
				int i4 = java.lang.String.instancehelper_indexOf(str, "\"");
				int i5 = java.lang.String.instancehelper_indexOf(str, "\"", i4 + 1);
				int i1;
				if (i4 < 0)
				{
					i1 = java.lang.String.instancehelper_indexOf(str, ".");
					if (i1 < 0)
					{
						strarr2[0] = str;
						return false;
					}
					strarr1[0] = java.lang.String.instancehelper_substring(str, 0, i1);
					strarr2[0] = java.lang.String.instancehelper_substring(str, i1 + 1);
					return true;
				}
				else if (i4 == 0)
				{
					// The whole text is one quoted identifier, so dots inside it belong to the
					// simple name: "My.Type" yields My.Type and false.
					if (i5 == i3 - 1)
					{
						strarr2[0] = java.lang.String.instancehelper_substring(str, i4 + 1, i5);
						return false;
					}
					// The dot is searched for after the closing quote. "Sc"."Emp" yields Sc and
					// Emp, while "Sc".EMP yields Sc and EMP.
					i1 = java.lang.String.instancehelper_indexOf(str, ".", i5);
					strarr1[0] = java.lang.String.instancehelper_substring(str, i4 + 1, i5);
					i4 = java.lang.String.instancehelper_indexOf(str, "\"", i1);
					i5 = java.lang.String.instancehelper_indexOf(str, "\"", i4 + 1);
					if (i4 < 0)
					{
						strarr2[0] = java.lang.String.instancehelper_substring(str, i1 + 1);
						return true;
					}
					strarr2[0] = java.lang.String.instancehelper_substring(str, i4 + 1, i5);
					return true;
				}
				else
				{
					// When the quote is not at the start, the schema is the text before the first
					// dot and the simple name is the first quoted text, so SC."Emp" yields SC and
					// Emp.
					i1 = java.lang.String.instancehelper_indexOf(str, ".");
					strarr1[0] = java.lang.String.instancehelper_substring(str, 0, i1);
					strarr2[0] = java.lang.String.instancehelper_substring(str, i4 + 1, i5);
					return true;
				}
			}
		}

		public SQLName(System.String str, oracle.jdbc.OracleConnection oc)
		{
			this.init(str, oc);
			this.version = 2;
			this.synonym = false;
		}

		public virtual System.String getName()
		{
			return name;
		}

		public virtual System.String getSchema()
		{
			return schema;
		}

		public virtual System.String getSimpleName()
		{
			return simple;
		}

        public SQLName(System.String str1, System.String str2, oracle.jdbc.OracleConnection oc)
        {
            this.schema = str1;
            this.simple = str2;
            name = new java.lang.StringBuffer().append(schema).append(".").append(simple).toString();
            this.version = 2;
            this.synonym = false;
        }

		public override System.String toString()
		{
			return name;
		}

        /// <summary>
        /// Always parses with quote handling, whatever setHandleDoubleQuote chose. The connection
        /// is used only when the text has no schema, to supply the default schema for named types.
        /// </summary>
        private void  init(System.String str, oracle.jdbc.OracleConnection oc)
        {
            System.String[] schemaPart = new System.String[1];
            System.String[] simplePart = new System.String[1];
            if (parse(str, schemaPart, simplePart, true))
            {
                schema = schemaPart[0];
                simple = simplePart[0];
            }
            else
            {
                schema = oc.physicalConnectionWithin().getDefaultSchemaNameForNamedTypes();
                simple = simplePart[0];
            }
            name = new java.lang.StringBuffer().append(schema).append(".").append(simple).toString();
        }

		protected internal SQLName()
		{
		}

		public virtual int getVersion()
		{
			return version;
		}

		/// <summary>
		/// The flag is static, so this changes the default for every later three-argument parse
		/// call. The string constructor is unaffected.
		/// </summary>
		public static void  setHandleDoubleQuote(bool b)
		{
			int i = b?1:0;
			SQLName.s_parseAllFormat = i != 0;
		}

		public static bool getHandleDoubleQuote()
		{
			return SQLName.s_parseAllFormat;
		}

		/// <summary>
		/// version and synonym play no part here. hashCode uses the same name field, so the two
		/// stay consistent.
		/// </summary>
		public override bool equals(System.Object obj)
		{
			if (obj == this)
			{
				return true;
			}
			if (!(obj is SQLName))
			{
				return false;
			}
			return java.lang.String.instancehelper_equals(((SQLName) obj).name, name);
		}

		public override int hashCode()
		{
			return java.lang.String.instancehelper_hashCode(name);
		}

		/// <summary>
		/// readObject must consume the fields in exactly this order.
		/// </summary>
		private void  writeObject(ObjectOutputStream output)
		{
			output.writeUTF(name);
			output.writeUTF(schema);
			output.writeUTF(simple);
			output.writeInt(version);
			output.writeBoolean(synonym);
		}

		private void  readObject(ObjectInputStream input)
		{
			name = input.readUTF();
			schema = input.readUTF();
			simple = input.readUTF();
			version = input.readInt();
			synonym = input.readBoolean();
		}

        [HideFromJava]
        protected SQLName(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {Serialization.readObject(this, info);}
	}
}
