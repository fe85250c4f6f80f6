/*
 * Resolves named database types into descriptor objects and holds the state they share: a lazily
 * built SQL name, a pickler (the OracleNamedType the descriptor wraps) and a non-serialized
 * connection. The static getTypeDescriptor methods look a name up in the connection's descriptor
 * cache. On a miss they build an OracleTypeADT, initialise it, take the concrete named type from
 * cleanup, pick a StructDescriptor, ArrayDescriptor or OpaqueDescriptor by its type code, and
 * store the result back in the cache. Constructors set the connection through
 * physicalConnectionWithin and, when given a type, link the pickler back to the descriptor.
 * Serialization writes only the name and pickler, so fixupConnection must supply a connection
 * after reading.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Security;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;
using ikvm.runtime;

namespace oracle.sql
{
	/// <summary>
	/// Abstract base for the concrete descriptors built by the factories below; subclasses supply
	/// getTypeCode and may override the virtual members.
	/// </summary>
	[Implements(new[]
	{
		"java.io.Serializable"
	})]
	[Serializable]
	public abstract class TypeDescriptor : java.lang.Object, java.io.Serializable.__Interface, ISerializable
	{
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public abstract int getTypeCode();

		// Synchronized on the instance, as getSQLName is, so two first calls cannot both build
		// sqlName. When the name is null it is derived from the pickler's full name, which throws
		// if there is no pickler or connection.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			160, 84, 104, 134, 172
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getName()
		{
			if (sqlName == null)
			{
				initSQLName();
			}
			var b = sqlName.getName();
			return b;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160, 229, 226, 70, 104, 167, 141, 198, 104, 168, 136, 168, byte.MaxValue, 17, 70,
			175, 162, 207, 162, 175, 226, 70, 198, 168, byte.MaxValue, 2, 81, 226, 50, 226,
			69, 105, byte.MaxValue, 21, 69, byte.MaxValue, 12, 71
		})]
		public static TypeDescriptor getTypeDescriptor(string str, oracle.jdbc.OracleConnection oc)
		{
			var b = (TypeDescriptor)null;
			try
			{
				// The cache key is sqlname.getName(), not the raw str, so lookup and store below
				// use the same key.
				var sqlname = new SQLName(str, oc);
				var name = sqlname.getName();
				b = (TypeDescriptor)oc.getDescriptor(name);
				if (b == null)
				{
					// Builds and initialises the type over the internal connection; cleanup
					// returns the concrete named type whose code selects the descriptor class.
					var oracleTypeADT = new oracle.jdbc.oracore.OracleTypeADT(name, oc);
					var oracleConnection = (oracle.jdbc.@internal.OracleConnection)oc;
					oracleTypeADT.init(oracleConnection);
					var oracleNamedType = oracleTypeADT.cleanup();
					switch (oracleNamedType.getTypeCode())
					{
					// Codes 2002 and 2008 both yield a StructDescriptor; any code not listed
					// raises SQL error 1, which the catch below turns into error 60.
					case 2002:
					case 2008:
						b = new StructDescriptor(sqlname,
							(oracle.jdbc.oracore.OracleTypeADT)oracleNamedType, oc);
						break;
					case 2003:
						b = new ArrayDescriptor(sqlname,
							(oracle.jdbc.oracore.OracleTypeCOLLECTION)oracleNamedType,
							oc);
						break;
					case 2007:
						b = new OpaqueDescriptor(sqlname,
							(oracle.jdbc.oracore.OracleTypeOPAQUE)oracleNamedType, oc);
						break;
					default:
						oracle.jdbc.driver.DatabaseError.throwSqlException(1);
						break;
					}
					// Caches the new descriptor so the next call with the same name skips the
					// metadata fetch, then links the named type back to it.
					oc.putDescriptor(name, b);
					oracleNamedType.setDescriptor(b);
				}
			}
			catch (Exception ex)
			{
				// A .NET exception that maps to no java.lang.Exception is rethrown unchanged. Any
				// other failure becomes error 60 with a message naming the input, e.g. str "MY_T"
				// gives: Unable to resolve type "MY_T". An SQLException is passed along as the
				// cause.
				var ex2 = ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}

				var value = new java.lang.StringBuffer().append("Unable to resolve type \"")
					.append(str).append("\"").toString();
				if (ex2 is java.sql.SQLException)
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException((java.sql.SQLException)ex2, 60, value);
				}
				else
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(60, value);
				}
			}

			// Reached only without an exception, so b is either the cached or the newly built
			// descriptor.
			return b;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162, 2, 111, 116
		})]
		public virtual void fixupConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			// An existing connection is kept; only a null one is filled, as after deserialization
			// where the field is not restored. The pickler is told about oc in either case.
			if (connection == null)
			{
				connection = oc;
			}

			if (pickler != null)
			{
				pickler.fixupConnection(oc);
			}
		}

		public virtual oracle.jdbc.oracore.OracleNamedType getPickler()
		{
			return pickler;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 80, 98, 167, 137, 99, 194, 141, 230, 69, 168, 104, 168, 136, 168, byte.MaxValue,
			17, 70, 175, 162, 175, 162, 175, 226, 70, 198, 232, 69
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public static TypeDescriptor getTypeDescriptor(string str, oracle.jdbc.OracleConnection oc, byte[] barr, long l)
		{
			// getSubtypeName raises error 68 when barr is null or empty or oc is null; otherwise a
			// null subtype name falls back to str.
			var text = getSubtypeName(oc, barr, l);
			if (text == null)
			{
				text = str;
			}

			// Unlike the other overload, the cache key here is the name text as given, and
			// failures are not wrapped as error 60.
			var typeDescriptor = (TypeDescriptor)oc.getDescriptor(text);
			if (typeDescriptor == null)
			{
				var sqlname = new SQLName(text, oc);
				var oracleTypeADT = new oracle.jdbc.oracore.OracleTypeADT(text, oc);
				var oracleConnection = (oracle.jdbc.@internal.OracleConnection)oc;
				oracleTypeADT.init(oracleConnection);
				var oracleNamedType = oracleTypeADT.cleanup();
				switch (oracleNamedType.getTypeCode())
				{
				case 2002:
				case 2008:
					typeDescriptor = new StructDescriptor(sqlname,
						(oracle.jdbc.oracore.OracleTypeADT)oracleNamedType, oc);
					break;
				case 2003:
					typeDescriptor = new ArrayDescriptor(sqlname,
						(oracle.jdbc.oracore.OracleTypeCOLLECTION)oracleNamedType,
						oc);
					break;
				case 2007:
					typeDescriptor = new OpaqueDescriptor(sqlname,
						(oracle.jdbc.oracore.OracleTypeOPAQUE)oracleNamedType, oc);
					break;
				default:
					oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					break;
				}

				oc.putDescriptor(text, typeDescriptor);
			}

			return typeDescriptor;
		}

		// The base answer is false for any name.
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual bool isInHierarchyOf(string str)
		{
			return false;
		}

		public virtual oracle.jdbc.@internal.OracleConnection getInternalConnection()
		{
			return connection;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 213, 103, 209
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setConnection(java.sql.Connection c)
		{
			// Replaces the connection unconditionally, unlike fixupConnection, then hands the
			// pickler the value just stored, so this order matters.
			setPhysicalConnectionOf(c);
			pickler.setConnection(getInternalConnection());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 196, 145
		})]
		public virtual void setPhysicalConnectionOf(java.sql.Connection c)
		{
			// The cast fails for a Connection that is not an oracle.jdbc.OracleConnection; the
			// field holds whatever physicalConnectionWithin returns, not c itself.
			connection = ((oracle.jdbc.OracleConnection)c).physicalConnectionWithin();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 116, 240, 69, 166, 220
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void initSQLName()
		{
			// Both the pickler and a connection are required to derive the name; otherwise SQL
			// error 1 is raised.
			if (pickler == null || getInternalConnection() == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1);
			}

			sqlName = new SQLName(pickler.getFullName(),
				(oracle.jdbc.OracleConnection)getInternalConnection());
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			160, 102, 104, 230, 69
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual SQLName getSQLName()
		{
			if (sqlName == null)
			{
				initSQLName();
			}

			return sqlName;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161, 226, 234, 69, 167, 201
		})]
		public static string getSubtypeName(oracle.jdbc.OracleConnection oc, byte[] barr, long l)
		{
			// Input checks come before the lookup; a null, empty array or missing connection
			// raises SQL error 68.
			if (barr == null || barr.Length == 0 || oc == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}

			var subtypeName = oracle.jdbc.oracore.OracleTypeADT.getSubtypeName(oc, barr, l);
			return subtypeName;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162, 46, 139
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void printXMLHeader(java.io.PrintWriter printwriter)
		{
			// Written once by toXMLString and printXML(PrintStream) before the element tree.
			printwriter.println("<?xml version=\"1.0\" encoding=\"UTF-8\" standalone=\"yes\"?>");
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162, 37, 108, 103, 127, 27, 119, 127, 11
		})]
		internal virtual void printXML(java.io.PrintWriter printwriter, int i)
		{
			// The element is named after the runtime class and tagged with the identity hash code,
			// e.g. <oracle.sql.StructDescriptor hashCode="123" >. The pickler's output is nested
			// at depth i + 1.
			var name = java.lang.Object.instancehelper_getClass(this).getName();
			var num = java.lang.Object.instancehelper_hashCode(this);
			printwriter.println(new java.lang.StringBuffer().append("<").append(name).append(" hashCode=\"")
				.append(num).append("\" >").toString());
			if (pickler != null)
			{
				pickler.printXML(printwriter, i + 1);
			}

			printwriter.println(new java.lang.StringBuffer().append("</").append(name).append(">").toString());
		}

		public static bool DEBUG_SERIALIZATION;

		// Lets a descriptor be passed where the Java Serializable interface type is expected.
		[HideFromJava]
		public static implicit operator java.io.Serializable(TypeDescriptor o)
		{
			return java.io.Serializable.Cast(o);
		}

		[HideFromJava]
		[SecurityCritical]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Routes .NET serialization through the runtime's Java-style object serialization.
			Serialization.writeObject(this, info);
		}

		[HideFromJava]
		void ISerializable.GetObjectData(SerializationInfo info, StreamingContext context)
		{
			GetObjectData(info, context);
		}

		[HideFromJava]
		protected TypeDescriptor(SerializationInfo info, StreamingContext context)
		{
			// Used when deserializing through .NET; fields are filled by Serialization.readObject,
			// not by the checks in the other constructors.
			Serialization.readObject(this, info);
		}

		// Must stay unchanged for previously serialized streams to remain readable.
		internal const long serialVersionUID = 2022598722047823723L;

		internal SQLName sqlName;

		internal oracle.jdbc.oracore.OracleNamedType pickler;

		// Not serialized, so a deserialized descriptor has no connection until fixupConnection or
		// setConnection runs.
		[NonSerialized] internal oracle.jdbc.@internal.OracleConnection connection = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			35, 198
		})]
		protected internal TypeDescriptor()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			43, 200, 230, 69, 204, 135, 210
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		protected internal TypeDescriptor(string str, java.sql.Connection c)
		{
			// Both arguments are required; a null one raises error 60 with "Invalid arguments".
			if (str == null || c == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(60, "Invalid arguments");
			}

			// The connection must be set first because the SQLName is built from
			// getInternalConnection.
			setPhysicalConnectionOf(c);
			sqlName = new SQLName(str, (oracle.jdbc.OracleConnection)getInternalConnection());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			65, 200, 230, 69, 204, 135, 199
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		protected internal TypeDescriptor(SQLName sqln, java.sql.Connection c)
		{
			if (sqln == null || c == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(60, "Invalid arguments");
			}

			sqlName = sqln;
			setPhysicalConnectionOf(c);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			88, 232, 69, 233, 69, 204, 135, 135, 135, 204
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		protected internal TypeDescriptor(SQLName sqln, oracle.jdbc.oracore.OracleTypeADT otadt,
			java.sql.Connection c)
		{
			// All three arguments are required, and the pickler is linked back to this descriptor.
			if (sqln == null || otadt == null || c == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(60, "Invalid arguments");
			}

			sqlName = sqln;
			setPhysicalConnectionOf(c);
			pickler = otadt;
			pickler.setDescriptor(this);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			116, 200, 230, 69, 204, 135, 103, 135, 204
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		protected internal TypeDescriptor(oracle.jdbc.oracore.OracleTypeADT otadt, java.sql.Connection c)
		{
			if (otadt == null || c == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(60, "Invalid arguments");
			}

			setPhysicalConnectionOf(c);
			// The name stays null here and is built later by initSQLName from the pickler's full
			// name.
			sqlName = null;
			pickler = otadt;
			pickler.setDescriptor(this);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 139, 204
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getSchemaName()
		{
			// Going through getSQLName applies the lazy name initialisation and its failure cases.
			var schema = getSQLName().getSchema();
			return schema;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 155, 204
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getTypeName()
		{
			var simpleName = getSQLName().getSimpleName();
			return simpleName;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 177, 104, 248, 72, 226, 58, 225, 69, 166, 108, 204
		})]
		[ThrowsAttribute(new[]
		{
			"java.io.IOException"
		})]
		private void writeObject(java.io.ObjectOutputStream objectoutputstream)
		{
			try
			{
				// The name is built before writing, because a reader gets no connection to derive
				// it from; an SQLException during this is passed to SQLToIOException, inside the
				// IOException contract.
				if (sqlName == null)
				{
					initSQLName();
				}
			}
			catch (java.sql.SQLException ex)
			{
				var ex2 = ByteCodeHelper.MapException<java.sql.SQLException>(ex, ByteCodeHelper.MapFlags.NoRemapping);
				oracle.jdbc.driver.DatabaseError.SQLToIOException(ex2);
			}
			objectoutputstream.writeObject(sqlName);
			objectoutputstream.writeObject(pickler);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 201, 113, 209
		})]
		[ThrowsAttribute(new[]
		{
			"java.io.IOException",
			"java.lang.ClassNotFoundException"
		})]
		private void readObject(java.io.ObjectInputStream objectinputstream)
		{
			// Fields are read in the same order writeObject wrote them: name first, then pickler.
			sqlName = (SQLName)objectinputstream.readObject();
			pickler = (oracle.jdbc.oracore.OracleNamedType)objectinputstream.readObject();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 244, 104, 107
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual void initMetadataRecursively()
		{
			// With no pickler there is nothing to load, and the call does nothing.
			if (pickler != null)
			{
				pickler.initMetadataRecursively();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 251, 104, 107
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual void initNamesRecursively()
		{
			if (pickler != null)
			{
				pickler.initNamesRecursively();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162, 14, 102, 103, 103, 104
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual string toXMLString()
		{
			// Header and element tree go into an in-memory buffer, returned as one string starting
			// with the XML declaration.
			var stringwriter = new java.io.StringWriter();
			var printwriter = new java.io.PrintWriter(stringwriter);
			printXMLHeader(printwriter);
			printXML(printwriter, 0);
			return stringwriter.getBuffer().substring(0);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162, 30, 104, 103, 104
		})]
		[ThrowsAttribute(new[]
		{
			"java.sql.SQLException"
		})]
		public virtual void printXML(java.io.PrintStream printstream)
		{
			// The writer is created with autoflush, so each println line reaches the stream as it
			// is written.
			var printwriter = new java.io.PrintWriter(printstream, true);
			printXMLHeader(printwriter);
			printXML(printwriter, 0);
		}
	}
}
