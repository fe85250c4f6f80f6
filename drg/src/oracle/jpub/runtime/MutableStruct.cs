/*
 * Holds the attribute values of a database structured object in two lazily filled, parallel
 * per-index caches: Java-side objects in attributes and Datum values in datums, with pickled
 * holding a whole STRUCT built from or unpacked into them. A read fills whichever cache is empty
 * at an index by converting from the other through Util, and a write clears the opposite entry so
 * the two cannot disagree. pickledCorrect records whether pickled still matches the caches, and
 * toDatum rebuilds it only when that flag is false. Conversion uses either ORADataFactory or
 * CustomDatumFactory arrays, chosen by constructor, and old_factories is checked first wherever
 * both could apply.
 */
using java.lang;
using java.math;
using java.sql;
using java.util;
using IKVM.Attributes;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jpub.runtime;
using oracle.sql;

namespace oracle.jpub.runtime
{
	public class MutableStruct : Object
	{
		/// <summary>
		/// Attribute count, taken from the factory array length in every constructor; it bounds
		/// every loop and sizes the lazily created arrays.
		/// </summary>
		internal int length;

		internal STRUCT pickled;

		/// <summary>
		/// Per-index Datum cache; a null entry means not yet converted or cleared by a write, and
		/// getDatumAttribute rebuilds it on demand.
		/// </summary>
		internal Datum[] datums;

		/// <summary>
		/// Per-index Java object cache; a null entry is filled by getAttribute from the datum at
		/// the same index.
		/// </summary>
		internal object[] attributes;

		internal CustomDatumFactory[] old_factories;

		internal ORADataFactory[] factories;

		internal int[] sqlTypes;

		/// <summary>
		/// True only while pickled reflects every current value; writes, and handing out a value
		/// the caller could change, set it false.
		/// </summary>
		internal bool pickledCorrect;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		/// <summary>
		/// Forces every index through getDatumAttribute so no datum entry stays unconverted, then
		/// returns a shallow copy of the array so callers cannot replace entries in the cache.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 225, 139, 9, 230, 69 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual Datum[] getDatumAttributes(Connection c)
		{
			for (int i = 0; i < length; i++)
			{
				getDatumAttribute(i, c);
			}
			return (Datum[])datums.Clone();
		}

		/// <summary>
		/// Rebuilds the STRUCT from the named type and all converted datums only when the cached
		/// one is stale; otherwise the existing pickled instance is returned and str is not used.
		/// </summary>
		[LineNumberTable(new byte[] { 61, 200, 154, 167 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Datum toDatum(Connection c, string str)
		{
			if (!pickledCorrect)
			{
				this.pickled = new STRUCT(StructDescriptor.createDescriptor(str, c), c, getDatumAttributes(c));
				pickledCorrect = true;
			}
			return this.pickled;
		}

		[LineNumberTable(new byte[] { 161, 5, 136, 177 })]
		internal virtual object[] getLazyAttributes()
		{
			if (attributes == null)
			{
				attributes = new object[length];
			}
			return attributes;
		}

		/// <summary>
		/// On first use, unpacks the datums from pickled; any index that already has a Java object
		/// is blanked so that object wins, and the struct is marked stale. Example: length 3 with
		/// attributes {null, x, null} leaves datums[1] null and pickledCorrect false. With no
		/// pickled struct, an empty array of length entries is made.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 19, 203, 200, 113, 231, 70, 136, 139, 138,
			105, 231, 59, 230, 76, 241, 70
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual Datum[] getLazyDatums()
		{
			if (datums == null)
			{
				if (pickled != null)
				{
					datums = pickled.getOracleAttributes();
					pickledCorrect = true;
					if (attributes != null)
					{
						for (int i = 0; i < length; i++)
						{
							if (attributes[i] != null)
							{
								datums[i] = null;
								pickledCorrect = false;
							}
						}
					}
				}
				else
				{
					datums = new Datum[length];
				}
			}
			return datums;
		}

		/// <summary>
		/// Clears one datum so the next getDatumAttribute reconverts it from the Java object, and
		/// marks pickled stale even when no datum array exists yet.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 246, 136, 233, 72, 103 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void resetDatum(int i)
		{
			if (datums != null)
			{
				datums[i] = null;
			}
			pickledCorrect = false;
		}

		/// <summary>
		/// Returns the cached datum or converts the Java object at i and stores the result; datums
		/// is non-null here because getLazyDatums has just set it. A null object converts to null,
		/// so the entry stays empty.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 200, 137, 131, 137, 104, 233, 69 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual Datum getDatumAttribute(int i, Connection c)
		{
			Datum result = getLazyDatums()[i];
			if (result == null)
			{
				object obj = getLazyAttributes()[i];
				result = Util.convertToOracle(obj, c);
				datums[i] = result;
			}
			return result;
		}

		/// <summary>
		/// Fills the object cache from the datum at i through the active factory set. When
		/// Util.isMutable says the caller could change the returned object, the datum is dropped
		/// and pickled marked stale, so the next toDatum reconverts from the object.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			95, 137, 134, 137, 136, 119, 137, 112, 201, 119,
			137, 112, 231, 70
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual object getAttribute(int i)
		{
			object obj = getLazyAttributes()[i];
			if (obj == null)
			{
				Datum d = getLazyDatums()[i];
				if (old_factories == null)
				{
					obj = Util.convertToObject(d, sqlTypes[i], factories[i]);
					attributes[i] = obj;
					if (Util.isMutable(d, factories[i]))
					{
						resetDatum(i);
					}
				}
				else
				{
					obj = Util.convertToObject(d, sqlTypes[i], old_factories[i]);
					attributes[i] = obj;
					if (Util.isMutable(d, old_factories[i]))
					{
						resetDatum(i);
					}
				}
			}
			return obj;
		}

		/// <summary>
		/// Indices without a factory return the raw Datum, converted with a null connection if
		/// needed; indices with a factory return the factory object through getAttribute. With a
		/// null factory only BFILE, BLOB and CLOB count as mutable and mark pickled stale.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 67, 136, 138, 137, 137, 112, 169, 202, 138,
			137, 137, 112, 169, 232, 69
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual object getOracleAttribute(int i)
		{
			object obj;
			if (old_factories == null)
			{
				if (factories[i] == null)
				{
					obj = getDatumAttribute(i, null);
					Datum d = getLazyDatums()[i];
					if (Util.isMutable(d, factories[i]))
					{
						pickledCorrect = false;
					}
				}
				else
				{
					obj = getAttribute(i);
				}
			}
			else if (old_factories[i] == null)
			{
				obj = getDatumAttribute(i, null);
				Datum d2 = getLazyDatums()[i];
				if (Util.isMutable(d2, old_factories[i]))
				{
					pickledCorrect = false;
				}
			}
			else
			{
				obj = getAttribute(i);
			}
			return obj;
		}

		/// <summary>
		/// For null, the datum array is forced into existence first so a pickled struct is unpacked
		/// before the entry is cleared; otherwise a later unpack would find attributes[i] null,
		/// skip blanking, and bring the old datum back. A non-null value needs no such step, as
		/// getLazyDatums blanks indices that hold an object.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 149, 131, 167, 135, 105
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setAttribute(int i, object obj)
		{
			if (obj == null)
			{
				getLazyDatums();
			}
			resetDatum(i);
			getLazyAttributes()[i] = obj;
		}

		/// <summary>
		/// Drops the cached object so getAttribute rebuilds it from the new datum, then stores d
		/// and marks pickled stale.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 217, 135, 105, 103 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void setDatumAttribute(int i, Datum d)
		{
			resetAttribute(i);
			getLazyDatums()[i] = d;
			pickledCorrect = false;
		}

		[LineNumberTable(new byte[] { 160, 235, 136, 137 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void resetAttribute(int i)
		{
			if (attributes != null)
			{
				attributes[i] = null;
			}
		}

		/// <summary>
		/// Starts from an existing struct with both caches empty, so pickled is correct until
		/// something changes; iarr gives the per-index type codes used when converting to objects.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			5, 232, 69, 104, 103, 103, 103, 103
		})]
		public MutableStruct(STRUCT @struct, int[] iarr, ORADataFactory[] oradfarr)
		{
			this.length = oradfarr.Length;
			this.pickled = @struct;
			this.factories = oradfarr;
			this.sqlTypes = iarr;
			this.pickledCorrect = true;
		}

		/// <summary>
		/// Keeps objarr itself rather than a copy, so later changes to that array are seen here; no
		/// struct exists yet, so the first toDatum must build one.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			19, 232, 69, 104, 103, 103, 103, 103
		})]
		public MutableStruct(object[] objarr, int[] iarr, ORADataFactory[] oradfarr)
		{
			this.length = oradfarr.Length;
			this.attributes = objarr;
			this.factories = oradfarr;
			this.sqlTypes = iarr;
			this.pickledCorrect = false;
		}

		/// <summary>
		/// The two CustomDatumFactory constructors match the ORADataFactory ones but set
		/// old_factories, leaving factories null.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			32, 232, 69, 104, 103, 103, 103, 103
		})]
		public MutableStruct(STRUCT @struct, int[] iarr, CustomDatumFactory[] cdfarr)
		{
			this.length = cdfarr.Length;
			this.pickled = @struct;
			this.old_factories = cdfarr;
			this.sqlTypes = iarr;
			this.pickledCorrect = true;
		}

		[LineNumberTable(new byte[]
		{
			46, 200, 104, 103, 103, 103, 103
		})]
		public MutableStruct(object[] objarr, int[] iarr, CustomDatumFactory[] cdfarr)
		{
			this.length = cdfarr.Length;
			this.attributes = objarr;
			this.old_factories = cdfarr;
			this.sqlTypes = iarr;
			this.pickledCorrect = false;
		}

		/// <summary>
		/// Both connection-typed overloads only cast to Connection and delegate.
		/// </summary>
		[LineNumberTable(126)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Datum toDatum(oracle.jdbc.OracleConnection oc, string str)
		{
			return toDatum((Connection)oc, str);
		}

		[LineNumberTable(135)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[System.Obsolete]
		public virtual Datum toDatum(oracle.jdbc.driver.OracleConnection oc, string str)
		{
			return toDatum((Connection)oc, str);
		}

		/// <summary>
		/// Converts every index, then returns the cache array itself, unlike getDatumAttributes
		/// which returns a copy.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 107, 139, 8, 230, 71 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual object[] getAttributes()
		{
			for (int i = 0; i < length; i++)
			{
				getAttribute(i);
			}
			return attributes;
		}

		/// <summary>
		/// Builds a new array on each call, mixing raw Datum values and factory objects per index
		/// as getOracleAttribute decides.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 122, 140, 139, 10, 230, 71
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual object[] getOracleAttributes()
		{
			object[] array = new object[length];
			for (int i = 0; i < length; i++)
			{
				array[i] = getOracleAttribute(i);
			}
			return array;
		}

		/// <summary>
		/// The typed setters box the value and delegate to setAttribute.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 161, 110 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setDoubleAttribute(int i, double d)
		{
			setAttribute(i, new Double(d));
		}

		[LineNumberTable(new byte[] { 160, 166, 110 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setFloatAttribute(int i, float f)
		{
			setAttribute(i, new Float(f));
		}

		[LineNumberTable(new byte[] { 160, 171, 109 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setIntAttribute(int i1, int i2)
		{
			setAttribute(i1, new Integer(i2));
		}

		/// <summary>
		/// Mirrors getOracleAttribute: indices without a factory expect a Datum and any other type
		/// fails the cast, while factory indices store the object as a Java-side attribute.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 179, 136, 106, 143, 202, 106, 143, 136
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setOracleAttribute(int i, object obj)
		{
			if (old_factories == null)
			{
				if (factories[i] == null)
				{
					setDatumAttribute(i, (Datum)obj);
				}
				else
				{
					setAttribute(i, obj);
				}
			}
			else if (old_factories[i] == null)
			{
				setDatumAttribute(i, (Datum)obj);
			}
			else
			{
				setAttribute(i, obj);
			}
		}
	}
}
