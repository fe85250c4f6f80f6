/*
 * Binds values to statement parameters by name instead of by position. Each named setter interns
 * the given name and reads the parameter names from the statement's sqlObject. It scans them up to
 * the smaller of the reported parameter count and the array length, and calls the matching
 * positional or internal setter with the 1-based index for every entry that is the same string
 * reference. The scan never stops early, so a name used several times is bound at each occurrence.
 * If nothing matched, DatabaseError.throwSqlException is called with 147 and the caller's name.
 * The remaining setters forward their arguments unchanged to internal setters, some of them under
 * the instance lock.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.math;
using java.net;
using java.sql;
using java.util;
using oracle.jdbc.driver;
using oracle.jdbc.@internal;
using oracle.sql;
using Array = java.sql.Array;
using Date = java.sql.Date;
using ParameterMetaData = java.sql.ParameterMetaData;
using ResultSet = java.sql.ResultSet;
using ResultSetMetaData = java.sql.ResultSetMetaData;
using Time = java.sql.Time;
using Timestamp = java.sql.Timestamp;

namespace oracle.jdbc.driver
{
	public abstract partial class OraclePreparedStatement : OracleStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
	{
		/// <summary>
		/// Binds a string to every parameter whose name is str1, through the positional setString.
		/// The steps below show the matching and failure rules that every named setter in this
		/// class repeats.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			181, 2, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setStringAtName(string str1, string str2)
		{
			// Interning gives the canonical instance of the name so the loop can compare
			// references. A match is found only when the entries from getParameterList are
			// canonical instances too, because an equal but separate string object fails the
			// identity test.
			string @string = java.lang.String.instancehelper_intern(str1);
			// The names are read from sqlObject on each call, so they reflect whatever statement
			// text the object holds at that moment.
			string[] parameterList = this.sqlObject.getParameterList();
			// Found flag: it stays 0 until at least one position matches, then becomes 1.
			int num = 0;
			int i = 0;
			// Taking the smaller of the two sizes keeps the index inside the array even when the
			// reported count and the array length differ. Example: a count of 2 with names
			// {"A","B","A"} gives a bound of 2, so the third "A" is never examined.
			int num2 = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (i < num2)
			{
				string parameterName = parameterList[i];
				// Reference equality, not String.Equals. This relies on both sides being interned,
				// as described above.
				if ((object)parameterName == (object)@string)
				{
					// Positional setters are 1-based, hence i + 1. With names {"A","B","A"} and
					// str1 "A", this call runs twice and sets positions 1 and 3 to the same value.
					this.setString(i + 1, str2);
					// The loop continues after a hit so that every repeated use of the name gets
					// the value.
					num = 1;
				}
				i++;
			}
			// Still 0 when no name in range matched. This includes a bound of 0, when the
			// statement reports no parameters.
			if (num == 0)
			{
				// Reports the name exactly as the caller passed it. Any positions matched earlier
				// have already been set, but this path only throws when none did.
				DatabaseError.throwSqlException(147, str1);
			}
		}

		/// <summary>
		/// Same lookup as setStringAtName, but each matching position is routed to setStringForClob
		/// instead of setString.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			181, 181, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setStringForClobAtName(string str1, string str2)
		{
			// Interned so that the identity test below can match the canonical names in the
			// parameter list.
			string @string = java.lang.String.instancehelper_intern(str1);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			// Positions beyond either the reported count or the end of the array are not examined.
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setStringForClob(j + 1, str2);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				// Thrown only after the whole bounded range was scanned without a single match.
				DatabaseError.throwSqlException(147, str1);
			}
		}

		/// <summary>
		/// Named form of setFixedCHAR. Every occurrence of the name within the bound receives the
		/// same string through the 1-based positional call.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			182, 15, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setFixedCHARAtName(string str1, string str2)
		{
			string @string = java.lang.String.instancehelper_intern(str1);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setFixedCHAR(j + 1, str2);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str1);
			}
		}

		/// <summary>
		/// Binds one ResultSet as a cursor at each matching position through setCursor. An unknown
		/// name raises the 147 error after the scan.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			182, 73, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		public virtual void setCursorAtName(string str, ResultSet rs)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					// The same ResultSet reference is passed for every occurrence of the name.
					this.setCursor(j + 1, rs);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setROWID with the usual matching: interned name, reference comparison,
		/// every occurrence bound, and an error if none is found.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			182, 154, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		public virtual void setROWIDAtName(string str, ROWID rowid)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setROWID(j + 1, rowid);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Unlike most named setters here, each match calls setArrayInternal directly rather than a
		/// public positional setter.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			182, 212, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setArrayAtName(string str, Array array)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					// Index j + 1 converts the 0-based array slot to the 1-based parameter
					// position that setArrayInternal receives.
					this.setArrayInternal(j + 1, array);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Passes the index and value unchanged to setARRAYInternal, the same routine that
		/// setARRAYAtName uses for each match.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			182, 247, 104
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setARRAY(int i, ARRAY array)
		{
			this.setARRAYInternal(i, array);
		}

		/// <summary>
		/// Named binding for ARRAY values. Each matching position goes to setARRAYInternal, so
		/// named and positional binding share one path.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			183, 80, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		public virtual void setARRAYAtName(string str, ARRAY array)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setARRAYInternal(j + 1, array);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Forwards the caller's index and the OPAQUE value unchanged to setOPAQUEInternal. No
		/// range check happens in this method.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			183, 115, 104
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setOPAQUE(int i, OPAQUE opaque)
		{
			this.setOPAQUEInternal(i, opaque);
		}

		/// <summary>
		/// Named OPAQUE binding. It calls setOPAQUEInternal for every matching position, the same
		/// routine setOPAQUE uses.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			183, 204, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setOPAQUEAtName(string str, OPAQUE opaque)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setOPAQUEInternal(j + 1, opaque);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Forwards to setStructDescriptorInternal with the index exactly as given.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			183, 239, 104
		})]
		public virtual void setStructDescriptor(int i, StructDescriptor sd)
		{
			this.setStructDescriptorInternal(i, sd);
		}

		/// <summary>
		/// Hands each matching 1-based position, together with the same descriptor object, to
		/// setStructDescriptorInternal.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			184, 53, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setStructDescriptorAtName(string str, StructDescriptor sd)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setStructDescriptorInternal(j + 1, sd);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void setPreBindsCompelete()
		{
		}

		/// <summary>
		/// Forwards to setSTRUCTInternal unchanged, the same routine the named form calls.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			184, 95, 104
		})]
		public virtual void setSTRUCT(int i, STRUCT @struct)
		{
			this.setSTRUCTInternal(i, @struct);
		}

		/// <summary>
		/// Named STRUCT binding. Each match calls setSTRUCTInternal directly, so no public
		/// positional setter runs in between.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			184, 189, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setSTRUCTAtName(string str, STRUCT @struct)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setSTRUCTInternal(j + 1, @struct);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setRAW. The same RAW object is bound at every position carrying this name.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			184, 255, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setRAWAtName(string str, RAW raw)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setRAW(j + 1, raw);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setCHAR, using the oracle.sql CHAR type rather than a plain string, unlike
		/// setFixedCHARAtName.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			185, 108, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setCHARAtName(string str, CHAR @char)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setCHAR(j + 1, @char);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setDATE, which takes the oracle.sql DATE type. setDateAtName further down
		/// handles java.sql.Date.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			185, 188, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		public virtual void setDATEAtName(string str, DATE date)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setDATE(j + 1, date);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setNUMBER. An unmatched name throws only after all positions in the bound
		/// are checked.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			186, 12, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setNUMBERAtName(string str, NUMBER number)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setNUMBER(j + 1, number);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setBLOB, taking the oracle.sql BLOB type. The interface-typed variant is
		/// setBlobAtName.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			186, 89, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		public virtual void setBLOBAtName(string str, BLOB blob)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setBLOB(j + 1, blob);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Adapts a java.sql.Blob for setBLOBInternal by casting to BLOB. An object of any other
		/// Blob implementation makes the cast throw InvalidCastException, while null passes the
		/// cast unchanged.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			186, 125, 109
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void setBlobInternal(int paramIndex, java.sql.Blob blob)
		{
			this.setBLOBInternal(paramIndex, (BLOB)blob);
		}

		/// <summary>
		/// Named form that takes the standard Blob interface. Matches go through the public
		/// setBlob, not through setBlobInternal.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			186, 143, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBlobAtName(string str, java.sql.Blob blob)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setBlob(j + 1, blob);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setCLOB for the oracle.sql CLOB type. Every occurrence within the bound
		/// gets the same object.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			186, 220, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setCLOBAtName(string str, CLOB clob)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setCLOB(j + 1, clob);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Like setBlobInternal: casts the java.sql.Clob to CLOB for setCLOBInternal, so a Clob of
		/// another type fails the cast.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			187, 0, 109
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal virtual void setClobInternal(int paramIndex, java.sql.Clob clob)
		{
			this.setCLOBInternal(paramIndex, (CLOB)clob);
		}

		/// <summary>
		/// Interface-typed named form. Each match goes through the public setClob rather than
		/// through setClobInternal.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			187, 17, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setClobAtName(string str, java.sql.Clob clob)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setClob(j + 1, clob);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Synchronized, so the call holds the lock on this statement instance and cannot overlap
		/// with other synchronized calls on it. The value reaches setBFILEInternal unchanged.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			187, 125, 104
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setBfile(int i, BFILE bfile)
		{
			this.setBFILEInternal(i, bfile);
		}

		/// <summary>
		/// Unsynchronized counterpart of setBfile that reaches the same setBFILEInternal.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			187, 130, 104
		})]
		internal virtual void setBfileInternal(int paramIndex, BFILE bfile)
		{
			this.setBFILEInternal(paramIndex, bfile);
		}

		/// <summary>
		/// Does no name lookup of its own. The name and value are passed as is to setBFILEAtName.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			187, 142, 104
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBfileAtName(string str, BFILE bfile)
		{
			this.setBFILEAtName(str, bfile);
		}

		/// <summary>
		/// Named form of setBytes. The same array reference, not a copy made here, is passed for
		/// every matching position.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			188, 2, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBytesAtName(string str, byte[] barr)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setBytes(j + 1, barr);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setBytesForBlob, using the same interned-name scan and the 147 error on no
		/// match.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			188, 144, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBytesForBlobAtName(string str, byte[] barr)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setBytesForBlob(j + 1, barr);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Holds the instance lock for the call, then forwards all three arguments in their
		/// original order to setInternalBytesInternal.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			188, 175, 105
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setInternalBytes(int i1, byte[] barr, int i2)
		{
			this.setInternalBytesInternal(i1, barr, i2);
		}

		/// <summary>
		/// Named form of setDate for java.sql.Date, distinct from setDATEAtName, which takes the
		/// oracle.sql DATE type.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			188, 243, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setDateAtName(string str, java.sql.Date date)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setDate(j + 1, date);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setTime. Repeated uses of the name all receive the same Time value.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			189, 63, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setTimeAtName(string str, Time time)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					this.setTime(j + 1, time);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				DatabaseError.throwSqlException(147, str);
			}
		}

		/// <summary>
		/// Named form of setTimestamp, following the same scan: interned name, reference match,
		/// bound of min(count, length), 1-based positions.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			189, 160, 103, 108, 98, 147, 104, 135,
			139, 226, 59, 232, 72, 99, 139
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setTimestampAtName(string str, Timestamp timestamp)
		{
			string @string = java.lang.String.instancehelper_intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int i = 0;
			int j = 0;
			int num = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			while (j < num)
			{
				string parameterName = parameterList[j];
				if ((object)parameterName == (object)@string)
				{
					// Called once per matching position. With names {"T","X","T"}, positions 1 and
					// 3 both receive this timestamp.
					this.setTimestamp(j + 1, timestamp);
					i = 1;
				}
				j++;
			}
			if (i == 0)
			{
				// Raised only when no position in the bounded range carried the name.
				DatabaseError.throwSqlException(147, str);
			}
		}
	}
}
