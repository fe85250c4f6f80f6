/*
 * Holds the name, connection and position of a named database type, and resolves its
 * schema-qualified name when first needed. The name comes from a string given at construction,
 * from two names given to setNames, or from the parent ADT's attribute type at position idx.
 * createTypesTreeMap and initNamesRecursively use that name and the connection to fetch the type's
 * descendant types, first from the user's own types and then from all types. Java serialization
 * keeps only the full name, so a deserialized instance has no connection or parent until one is
 * attached again.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.oracore
{
	[Implements(new string[]
	{
		"java.io.Serializable"
	})]
	[Serializable]
	public abstract partial class OracleNamedType : OracleType, java.io.Serializable.__Interface
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		[NonSerialized]
		internal oracle.jdbc.@internal.OracleConnection connection;

		// Stays null until a name is given or resolved; getSchemaName, getSimpleName and
		// getFullName fill it on demand from parent and idx.
		internal oracle.sql.SQLName sqlName;

		// The object type this one is an attribute of; together with idx it lets the name be
		// looked up later instead of at construction.
		[NonSerialized]
		internal OracleTypeADT parent;

		// Attribute position passed to parent.getAttributeType; readObject sets it to -1 because
		// the parent link is lost.
		[NonSerialized]
		internal int idx;

		[NonSerialized]
		internal oracle.sql.TypeDescriptor descriptor;

		internal static string getUserTypeTreeSql;

		internal static string getAllTypeTreeSql;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		[HideFromJava]
		public static implicit operator java.io.Serializable(OracleNamedType __obj)
		{
			java.io.Serializable result;
			result.__ref = __obj;
			return result;
		}

		[HideFromJava]
		protected OracleNamedType(SerializationInfo __info, StreamingContext __context)
			: base(__info, __context)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(68)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getFullName()
		{
			return getFullName(false);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			48,
			175
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getSchemaName()
		{
			// Resolves the name first so the schema can be read from it; fails the same way
			// getFullName does if nothing can be resolved.
			if (this.sqlName == null)
			{
				this.getFullName();
			}
			return this.sqlName.getSchema();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			56,
			175
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getSimpleName()
		{
			if (this.sqlName == null)
			{
				this.getFullName();
			}
			return this.sqlName.getSimpleName();
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual oracle.jdbc.@internal.OracleConnection getConnection()
		{
			return this.connection;
		}

		public virtual int getTypeVersion()
		{
			return 1;
		}

		public virtual void setConnectionInternal(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.connection = oc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			123,
			67,
			130,
			176,
			221,
			180,
			235,
			69
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getFullName(bool forceFlatName)
		{
			// With forceFlatName true, an existing name is thrown away and looked up again from
			// the parent, but only if a parent is set. Without a parent or an attribute type, it
			// reports error 1 through DatabaseError.
			if (forceFlatName || this.sqlName == null)
			{
				string attributeType = null;
				if (this.parent != null)
				{
					attributeType = this.parent.getAttributeType(this.idx);
				}
				if (attributeType != null)
				{
					this.sqlName = new oracle.sql.SQLName(attributeType, this.connection);
				}
				else
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Unable to resolve name");
				}
			}
			// For example, a name built from "SCOTT.ADDRESS" returns whatever SQLName.getName
			// gives for it; no caching beyond sqlName is done here.
			return this.sqlName.getName();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			97,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void setConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.setConnectionInternal(oc);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			178,
			98,
			108,
			115,
			135,
			99,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual java.util.Map createTypesTreeMap()
		{
			java.util.Map map = null;
			// sqlName is read directly here, so the name must already be set; unlike the getters,
			// this method does not resolve it from the parent.
			string text = this.connection.getDefaultSchemaNameForNamedTypes();
			// The per-user dictionary query is only tried when the type lives in the connection's
			// default schema. A null result from it, or a different schema, falls back to the
			// query over all visible types.
			if (java.lang.String.instancehelper_equals(this.sqlName.getSchema(), text))
			{
				map = this.getNodeMapFromUserTypes();
			}
			if (map == null)
			{
				map = this.getNodeMapFromAllTypes();
			}
			return map;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			183,
			232,
			59,
			103,
			135,
			135
		})]
		protected internal OracleNamedType()
		{
			this.sqlName = null;
			this.parent = null;
			this.descriptor = null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			187,
			232,
			55,
			103,
			135,
			231,
			73,
			103,
			109
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public OracleNamedType(string str, oracle.jdbc.@internal.OracleConnection oc)
		{
			this.sqlName = null;
			this.parent = null;
			this.descriptor = null;
			// The connection is set before SQLName is built because the name parse is given the
			// same connection.
			this.setConnectionInternal(oc);
			this.sqlName = new oracle.sql.SQLName(str, oc);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			5,
			232,
			45,
			103,
			135,
			231,
			83,
			103,
			103,
			103
		})]
		protected internal OracleNamedType(OracleTypeADT otadt, int i, oracle.jdbc.@internal.OracleConnection oc)
		{
			this.sqlName = null;
			this.parent = null;
			this.descriptor = null;
			// No name is resolved here; it is looked up later from otadt's attribute i on the
			// first call that needs it.
			this.setConnectionInternal(oc);
			this.parent = otadt;
			this.idx = i;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual bool hasName()
		{
			return this.sqlName != null;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual OracleTypeADT getParent()
		{
			return this.parent;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setParent(OracleTypeADT otadt)
		{
			this.parent = otadt;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual int getOrder()
		{
			return this.idx;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setOrder(int i)
		{
			this.idx = i;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			118,
			135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual oracle.sql.Datum unlinearize(byte[] barr, long l, oracle.sql.Datum d, int i, java.util.Map m)
		{
			// This version performs no conversion and reports error 23 through DatabaseError.
			oracle.jdbc.driver.DatabaseError.throwSqlException(23);
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			72,
			135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual oracle.sql.Datum unlinearize(byte[] barr, long l1, oracle.sql.Datum d, long l2, int i1, int i2, java.util.Map m)
		{
			oracle.jdbc.driver.DatabaseError.throwSqlException(23);
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			83,
			135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual byte[] linearize(oracle.sql.Datum d)
		{
			// Reports error 23 the same way as unlinearize; no bytes are produced here.
			oracle.jdbc.driver.DatabaseError.throwSqlException(23);
			return null;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual oracle.sql.TypeDescriptor getDescriptor()
		{
			return this.descriptor;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setDescriptor(oracle.sql.TypeDescriptor td)
		{
			this.descriptor = td;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			115,
			254,
			69,
			226,
			61,
			129,
			134
		})]
		private void writeObject(java.io.ObjectOutputStream s)
		{
			try
			{
				// Only the full name is written; getFullName may resolve it from the parent at
				// this point, and an SQL failure is rethrown as an IOException.
				s.writeUTF(this.getFullName());
			}
			catch (java.sql.SQLException serr)
			{
				oracle.jdbc.driver.DatabaseError.SQLToIOException(serr);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.lang.ClassNotFoundException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			129,
			103,
			123,
			103,
			103
		})]
		private void readObject(java.io.ObjectInputStream s)
		{
			string str = s.readUTF();
			try
			{
				// No connection is available during deserialization, so the name is parsed without
				// one. A parse failure is swallowed and leaves sqlName null.
				this.sqlName = new oracle.sql.SQLName(str, null);
			}
			catch (java.sql.SQLException)
			{
			}
			// parent and idx are not written, so they are reset; idx -1 marks that no attribute
			// position is known.
			this.parent = null;
			this.idx = -1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			138,
			111
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void fixupConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			// Attaches a connection only when none is set, so an existing connection is never
			// replaced.
			if (this.connection == null)
			{
				this.setConnection(oc);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			148,
			119,
			107
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void printXML(java.io.PrintWriter pw, int indent)
		{
			// Writes two spaces per indent level; indent 3 gives six spaces before the tag.
			for (int i = 0; i < indent; i++)
			{
				pw.print("  ");
			}
			pw.println("<OracleNamedType/>");
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			154,
			103,
			105,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void initNamesRecursively()
		{
			java.util.Map map = this.createTypesTreeMap();
			// Child names are only set up when the dictionary query returned at least one row.
			if (map.size() > 0)
			{
				this.initChildNamesRecursively(map);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			161,
			115
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void setNames(string str1, string str2)
		{
			// Builds the name from two separate parts and the current connection.
			this.sqlName = new oracle.sql.SQLName(str1, str2, this.connection);
		}

		public virtual void setSqlName(oracle.sql.SQLName sqln)
		{
			this.sqlName = sqln;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dwf()
		{
		}

		static OracleNamedType()
		{
			// Walks the current user's type hierarchy with CONNECT BY, starting from the one type
			// name bound to the parameter. Collection element types appear with ATTR_NO 0, and
			// object attributes with their own attribute number.
			OracleNamedType.getUserTypeTreeSql = "/*+ RULE */select level depth, parent_type, child_type, ATTR_NO, child_type_owner from  (select TYPE_NAME parent_type, ELEM_TYPE_NAME child_type, 0 ATTR_NO,       ELEM_TYPE_OWNER child_type_owner     from USER_COLL_TYPES  union   select TYPE_NAME parent_type, ATTR_TYPE_NAME child_type, ATTR_NO,       ATTR_TYPE_OWNER child_type_owner     from USER_TYPE_ATTRS  ) start with parent_type  = ?  connect by prior  child_type = parent_type";
			// Same walk over all visible types, binding both the type name and its owner. A child
			// is followed only when it has the parent's owner or no owner, and no depth column is
			// returned.
			OracleNamedType.getAllTypeTreeSql = "/*+ RULE */select parent_type, parent_type_owner, child_type, ATTR_NO, child_type_owner from ( select TYPE_NAME parent_type,  OWNER parent_type_owner,     ELEM_TYPE_NAME child_type, 0 ATTR_NO,     ELEM_TYPE_OWNER child_type_owner   from ALL_COLL_TYPES union   select TYPE_NAME parent_type, OWNER parent_type_owner,     ATTR_TYPE_NAME child_type, ATTR_NO,     ATTR_TYPE_OWNER child_type_owner   from ALL_TYPE_ATTRS ) start with parent_type  = ?  and parent_type_owner = ? connect by prior child_type = parent_type   and ( child_type_owner = parent_type_owner or child_type_owner is null )";
			OracleNamedType._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
