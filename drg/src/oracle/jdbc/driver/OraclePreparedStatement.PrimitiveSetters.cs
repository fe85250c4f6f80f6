/*
 * Records bind values for a prepared statement's positional parameters, one position at a time, in
 * the row that currentRank selects. Each setter checks the 1-based index against
 * numberOfBindPositions and stores a binder in currentRowBinders and a length in
 * currentRowCharLens. It then writes the value into a per-type jagged array that newParameterArray
 * creates on first use. The public setters are synchronized on the statement and forward to
 * internal variants that do the work. A null for a type-name code goes through setNullInternal
 * with a name, which locks the connection and then the statement before setNullCritial builds a
 * descriptor-backed type. defineParameterTypeBytes only checks its arguments against a fixed set
 * of accepted type codes.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
namespace oracle.jdbc.driver
{
	public abstract partial class OraclePreparedStatement : OracleStatement, java.sql.PreparedStatement, ScrollRsetStatement, oracle.jdbc.@internal.OraclePreparedStatement
	{
		/// <summary>
		/// Validates a parameter type definition without writing to any of the arrays the setters
		/// below use. The checks run in a fixed order: a negative maxLength is reported before a
		/// bad index, so maxLength -1 with paramInt 0 raises error 53, not 3. Only a lower bound is
		/// enforced on paramInt; it is never compared with numberOfBindPositions.
		/// </summary>
		[global::IKVM.Attributes.LineNumberTable(new byte[] {174, 144, 100, 135, 100, 134, 255, 160, 218, 89, 130, 229, 69, 131, 229, 69, 130, 229, 71, 131, 229, 69, 134, 226, 69, 134, 226, 71, 134, 226, 69, 134, 226, 69, 134, 226, 71, 131, 226, 69, 131, 226, 69, 131, 226, 69, 131, 226, 69, 131, 226, 69, 131, 226, 69, 131, 226, 69, 131, 194, 166, 199})]
		[global::IKVM.Attributes.ThrowsAttribute(new global::System.Type[] {typeof(global::java.sql.SQLException)})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void defineParameterTypeBytes(int paramInt, int type, int maxLength)
		{
			if (maxLength < 0)
			{
				DatabaseError.throwSqlException(53);
			}
			if (paramInt < 1)
			{
				DatabaseError.throwSqlException(3);
			}

			// Every listed code falls through to break and the method returns normally. Code 0
			// gets its own error, and any code not listed, such as 9, gets error 23.
			switch (type)
			{
				case 1:
				case 12:
				case 91:
				case 92:
				case 93:
				case 100:
				case 101:
				case 2004:
				case 2005:
				case -13:
				case -10:
				case -8:
				case -104:
				case -103:
				case -102:
				case -101:
				case -100:
				case -7:
				case -6:
				case -5:
				case -3:
				case -2:
				case 2:
				case 3:
				case 4:
				case 5:
				case 6:
				case 7:
				case 8:
					break;
				case 0:
					DatabaseError.throwSqlException(4);
					break;
				default:
					DatabaseError.throwSqlException(23);
					break;
			}
		}

		/// <summary>
		/// Handles a null bind for the five codes that need a type name. Every other code goes to
		/// the two-argument overload, which ignores paramString.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 175, 174, 132, 109, 134, 255, 12, 70, 141, 136, 137, 105, 127, 33, 245, 69, 136, 129 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setNullInternal(int paramParameterIndex, int paramInt, string paramString)
		{
			int i = paramParameterIndex - 1;

			// Positions are 1-based: with numberOfBindPositions 3, index 3 maps to slot 2 and is
			// accepted, while 0 and 4 are rejected.
			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			switch (paramInt)
			{
				case 2002:
				case 2008:
				case 2006:
				case 2003:
				case 2007:
					{
						// The connection is locked first and then this statement. The descriptor
						// lookup and the stores into the shared per-row arrays happen while both
						// locks are held.
						lock (connection)
						{
							lock(this) 
							{
								this.setNullCritial(i, paramInt, paramString);
								// A null of these types carries no character data, so this slot's
								// length is cleared after setNullCritial has set the binder.
								currentRowCharLens[i] = 0;
							}
						}
					}
					break;

				default:
					setNullInternal(paramParameterIndex, paramInt);
					return;
			}
		}

		/// <summary>
		/// Builds a type descriptor from paramString on the connection and records it with a null
		/// datum for slot pIndex of the current row. It handles only the five codes that
		/// setNullInternal routes here. If building the descriptor throws, currentRowBinders is
		/// left untouched, because the binder is stored only after the switch.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 175, 213, 98, 135, 223, 11, 231, 70, 173, 135, 226, 69, 173, 135, 226, 69, 174, 237, 70, 137, 104, 255, 28, 69, 144, 135, 104, 191, 28, 144})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setNullCritial(int pIndex, int paramInt, string paramString)
		{
			oracle.jdbc.oracore.OracleTypeADT localOracleTypeADT = null;
			// The named-type null binder is the default. Only code 2006 swaps in the reference
			// null binder, so 2003 and 2007 also get the named-type one.
			var binder = theNamedTypeNullBinder;
			switch (paramInt)
			{
				case 2002:
				case 2008:
				case 2006:
					{
						if (paramInt == 2006)
						{
							binder = theRefTypeNullBinder;
						}

						oracle.sql.StructDescriptor localStructDescriptor = oracle.sql.StructDescriptor.createDescriptor(paramString, connection);
						localOracleTypeADT = localStructDescriptor.getOracleTypeADT();
					}
					break;

				case 2003:
					{
						oracle.sql.ArrayDescriptor localArrayDescriptor = oracle.sql.ArrayDescriptor.createDescriptor(paramString, connection);

						localOracleTypeADT = localArrayDescriptor.getOracleTypeCOLLECTION();
					}
					break;

				case 2007:
					{
						oracle.sql.OpaqueDescriptor localOpaqueDescriptor = oracle.sql.OpaqueDescriptor.createDescriptor(paramString, connection);
						// The opaque descriptor's pickler is cast to the type-ADT class so that
						// every branch fills the same variable.
						localOracleTypeADT = (oracle.jdbc.oracore.OracleTypeADT)localOpaqueDescriptor.getPickler();
					}
					break;
			}

			currentRowBinders[pIndex] = binder;
			if (parameterDatum == null)
			{
				// Created lazily with numberOfBindRowsAllocated rows of numberOfBindPositions
				// slots, so the first such null allocates the whole datum table.
				parameterDatum = newParameterArray<byte[]>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			// The datum is cleared because the value is null; the type information is kept in
			// parameterOtype instead.
			parameterDatum[this.currentRank][pIndex] = null;

			localOracleTypeADT.getTOID();

			if (parameterOtype == null)
			{
				parameterOtype = newParameterArray<oracle.jdbc.oracore.OracleTypeADT>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			// parameterOtype runs in parallel with parameterDatum: the same [currentRank][pIndex]
			// cell in each describes one bind.
			parameterOtype[this.currentRank][pIndex] = localOracleTypeADT;
		}

		/// <summary>
		/// Synchronized on the statement and delegates straight to setNullCritical, which does its
		/// own index check.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 175, 207, 104 })]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		internal virtual void setNullInternal(int paramInt1, int paramInt2)
		{
			setNullCritical(paramInt1, paramInt2);
		}

		/// <summary>
		/// Maps a SQL type code through getInternalType to the null binder for that internal type
		/// and stores it in currentRowBinders. Only the character branch changes
		/// currentRowCharLens, setting it to 1. Other branches leave whatever length an earlier
		/// bind wrote for this slot. No value array is written, since a null needs only the binder.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 176, 76, 132, 109, 134, 98, 136, 223, 160, 191, 135, 229, 73, 103, 137, 165, 135, 165, 135, 165, 156, 165, 135, 165, 135, 165, 135, 165, 135, 165, 135, 229, 69, 135, 165, 135, 165, 135, 162, 135, 162, 135, 162, 135, 226, 69, 255, 1, 74, 223, 2, 105})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setNullCritical(int paramInt1, int paramInt2)
		{
			int i = paramInt1 - 1;

			if ((i < 0) || (paramInt1 > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			Binder localBinder = null;

			switch (getInternalType(paramInt2))
			{
				case 1:
				case 8:
				case 96:
				case 995:
					localBinder = theVarcharNullBinder;
					currentRowCharLens[i] = 1;
					break;

				case 6:
					localBinder = theVarnumNullBinder;
					break;

				case 999:
					localBinder = theFixedCHARNullBinder;
					break;

				case 12:
					localBinder = theDateNullBinder;
					break;

				// This internal type binds with the date null binder when the connection's
				// v8Compatible flag is set, and with the timestamp null binder otherwise.
				case 180:
					localBinder = connection.v8Compatible ? theDateNullBinder : theTimestampNullBinder;
					break;

				case 181:
					localBinder = theTSTZNullBinder;
					break;

				case 231:
					localBinder = theTSLTZNullBinder;
					break;

				case 104:
					localBinder = theRowidNullBinder;
					break;

				case 183:
					localBinder = theIntervalDSNullBinder;
					break;

				case 182:
					localBinder = theIntervalYMNullBinder;
					break;

				case 23:
				case 24:
					localBinder = theRawNullBinder;
					break;

				case 100:
					localBinder = theBinaryFloatNullBinder;
					break;

				case 101:
					localBinder = theBinaryDoubleNullBinder;
					break;

				case 113:
					localBinder = theBlobNullBinder;
					break;

				case 112:
					localBinder = theClobNullBinder;
					break;

				case 114:
					localBinder = theBfileNullBinder;
					break;

				// These two internal types are rejected with error 4 and any other unmatched type
				// with error 23. Both messages carry the caller's SQL type, for example
				// "sqlType=1234".
				case 109:
				case 111:
					DatabaseError.throwSqlException(4, "sqlType=" + paramInt2);
					break;

				default:
					DatabaseError.throwSqlException(23, "sqlType=" + paramInt2);
					break;
			}

			currentRowBinders[i] = localBinder;
		}

		/// <summary>
		/// Public entry point that takes only the statement lock and never builds a descriptor,
		/// unlike the setNullInternal overload that takes a type name.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 176, 71, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setNull(int paramParameterIndex, int paramInt)
		{
			setNullCritical(paramParameterIndex, paramInt);
		}

		/// <summary>
		/// Stores the boolean as the integer 1 or 0 in parameterInt, the same table that byte,
		/// short and int binds use. The binder in currentRowBinders is what tells these binds
		/// apart, since the stored ints look alike.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 52, 131, 132, 109, 134, 137, 142, 104, 223, 20, 118})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBooleanInternal(int pIndex, bool paramBoolean)
		{
			int j = paramBoolean ? 1 : 0;
			int i = pIndex - 1;

			if ((i < 0) || (pIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theBooleanBinder;
			if (parameterInt == null)
			{
				parameterInt = newParameterArray<int>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			// j is already 0 or 1, so true is stored as 1 and false as 0.
			parameterInt[this.currentRank][i] = (j == 0 ? 0 : 1);
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 53, 99, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setBoolean(int paramInt, bool paramBoolean)
		{
			// Converting to int and back leaves the value unchanged, so setBooleanInternal
			// receives the caller's boolean.
			int i = paramBoolean ? 1 : 0;
			setBooleanInternal(paramInt, i != 0);
		}

		/// <summary>
		/// Stores the byte as a signed value. The cast to sbyte sign-extends, so a byte of 200 is
		/// stored as -56, while 127 stays 127.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 35, 132, 132, 109, 134, 137, 142, 104, 223, 20, 112})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setByteInternal(int pIndex, byte paramByte)
		{
			int j = (sbyte)paramByte;
			int i = pIndex - 1;

			if ((i < 0) || (pIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theByteBinder;
			if (parameterInt == null)
			{
				parameterInt = newParameterArray<int>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			parameterInt[this.currentRank][i] = j;
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 36, 100, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setByte(int paramInt, byte paramByte)
		{
			// The round trip through int returns the same byte, so setByteInternal sees the
			// caller's value unchanged.
			int i = paramByte;
			setByteInternal(paramInt, (byte)i);
		}

		/// <summary>
		/// Widens the short to int and keeps it in parameterInt beside boolean, byte and int binds;
		/// theShortBinder marks the slot.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 18, 163, 132, 109, 134, 137, 142, 104, 223, 20, 112})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setShortInternal(int pIndex, short paramShort)
		{
			int j = paramShort;
			int i = pIndex - 1;

			if ((i < 0) || (pIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theShortBinder;
			if (parameterInt == null)
			{
				parameterInt = newParameterArray<int>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			parameterInt[this.currentRank][i] = j;
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 155, 19, 131, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setShort(int paramInt, short paramShort)
		{
			// As with setByte, the int round trip leaves the short unchanged.
			int i = paramShort;
			setShortInternal(paramInt, (short)i);
		}

		/// <summary>
		/// Follows the same steps as the other integral setters: check the 1-based index, clear the
		/// length, set the binder, allocate parameterInt if needed, then store at [currentRank][i].
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 177, 197, 132, 109, 134, 137, 142, 104, 223, 20, 112})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setIntInternal(int paramParameterIndex, int paramInt)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theIntBinder;
			if (parameterInt == null)
			{
				parameterInt = newParameterArray<int>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			parameterInt[this.currentRank][i] = paramInt;
		}

		/// <summary>
		/// The public setter locks the statement, while the internal method it calls takes no lock
		/// of its own.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 177, 192, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setInt(int paramInt1, int paramInt2)
		{
			setIntInternal(paramInt1, paramInt2);
		}

		/// <summary>
		/// Longs get their own table, parameterLong, instead of the int table used by the narrower
		/// integral setters.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 9, 132, 109, 134, 137, 142, 104, 255, 20, 69, 112 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setLongInternal(int paramParameterIndex, long paramLong)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theLongBinder;
			if (parameterLong == null)
			{
				parameterLong = newParameterArray<long>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			parameterLong[this.currentRank][i] = paramLong;
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 4, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setLong(int paramInt, long paramLong)
		{
			setLongInternal(paramInt, paramLong);
		}

		/// <summary>
		/// Decides once per statement how floats are bound, and caches that choice in
		/// theFloatBinder.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 80, 132, 109, 134, 136, 139, 140, 131, 140, 112, 203, 137, 142, 141, 104, 255, 24, 69, 212, 104, 255, 24, 69, 177})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setFloatInternal(int paramParameterIndex, float paramFloat)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			// The connection property SetFloatAndDoubleUseBinary is read only on the first float
			// bind. If it equals "true" ignoring case, the binary float binder is used; "TRUE"
			// qualifies but "yes" does not. Otherwise the static float binder is used. This
			// statement never sees later changes to the property.
			if (theFloatBinder == null)
			{
				theFloatBinder = theStaticFloatBinder;
				java.util.Properties localProperties = connection.connectionProperties;
				if (localProperties != null)
				{
					String str = localProperties.getProperty("SetFloatAndDoubleUseBinary");
					if ((str != null) && (java.lang.String.instancehelper_equalsIgnoreCase(str, "true")))
					{
						theFloatBinder = theStaticBinaryFloatBinder;
					}
				}
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theFloatBinder;
			// The cached binder also decides where the value goes: widened to double in
			// parameterDouble, or kept as float in parameterFloat. Each binder and its array must
			// stay matched if either branch changes.
			if (theFloatBinder == theStaticFloatBinder)
			{
				if (parameterDouble == null)
				{
					parameterDouble = newParameterArray<double>(this.numberOfBindRowsAllocated, numberOfBindPositions);
				}
				parameterDouble[this.currentRank][i] = paramFloat;
			}
			else
			{
				if (parameterFloat == null)
				{
					parameterFloat = newParameterArray<float>(this.numberOfBindRowsAllocated, numberOfBindPositions);
				}
				parameterFloat[this.currentRank][i] = paramFloat;
			}
		}

		/// <summary>
		/// Always uses the binary float binder and parameterFloat, whatever the connection property
		/// that setFloatInternal consults says.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 145, 132, 109, 134, 137, 142, 104, 255, 20, 69, 113})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryFloatInternal(int paramParameterIndex, float paramFloat)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowCharLens[i] = 0;
			currentRowBinders[i] = theBinaryFloatBinder;
			if (parameterFloat == null)
			{
				parameterFloat = newParameterArray<float>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			parameterFloat[this.currentRank][i] = paramFloat;
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 140, 105})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setBinaryFloat(int paramInt, float paramFloat)
		{
			setBinaryFloatInternal(paramInt, paramFloat);
		}

		/// <summary>
		/// Binds the object form of a binary float. A null argument selects the null binder and
		/// writes no datum; otherwise the bytes from getBytes go into parameterDatum.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 208, 132, 109, 134, 131, 211, 142, 136, 255, 20, 69, 181, 137})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryFloatInternal(int paramParameterIndex, oracle.sql.BINARY_FLOAT paramBINARY_FLOAT)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			if (paramBINARY_FLOAT == null)
			{
				// For a null only the binder changes; parameterDatum is neither allocated nor
				// written on this path.
				currentRowBinders[i] = theBINARY_FLOATNullBinder;
			}
			else
			{
				currentRowBinders[i] = theBINARY_FLOATBinder;
				if (parameterDatum == null)
				{
					parameterDatum = newParameterArray<byte[]>(this.numberOfBindRowsAllocated, numberOfBindPositions);
				}
				parameterDatum[this.currentRank][i] = paramBINARY_FLOAT.getBytes();
			}
			// The length is cleared on both paths, after the binder is set.
			currentRowCharLens[i] = 0;
		}

		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 178, 202, 104})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setBinaryFloat(int paramInt, oracle.sql.BINARY_FLOAT paramBINARY_FLOAT)
		{
			setBinaryFloatInternal(paramInt, paramBINARY_FLOAT);
		}

		/// <summary>
		/// Stores the double in parameterDouble, the same table setFloatInternal uses for widened
		/// floats. The binary double binder in currentRowBinders keeps the two kinds apart.
		/// </summary>
		[ThrowsAttribute(new global::System.Type[] { typeof(java.sql.SQLException) }), LineNumberTable(new byte[] { 179, 31, 132, 109, 134, 142, 104, 191, 20, 201, 113})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryDoubleInternal(int paramParameterIndex, double paramDouble)
		{
			int i = paramParameterIndex - 1;

			if ((i < 0) || (paramParameterIndex > numberOfBindPositions))
			{
				DatabaseError.throwSqlException(3);
			}

			currentRowBinders[i] = theBinaryDoubleBinder;
			if (parameterDouble == null)
			{
				parameterDouble = newParameterArray<double>(this.numberOfBindRowsAllocated, numberOfBindPositions);
			}
			currentRowCharLens[i] = 0;
			parameterDouble[this.currentRank][i] = paramDouble;
		}

		/// <summary>
		/// Allocates a jagged array with rows outer entries, each a fresh inner array of columns
		/// default values (0, 0.0 or null). For rows 2 and columns 3 it returns two separate
		/// three-element arrays, so a write to one row never touches another. With rows 0 the outer
		/// array is empty, and any currentRank index into it is out of range.
		/// </summary>
		private static T[][] newParameterArray<T>(int rows, int columns)
		{
			T[][] array = new T[rows][];
			for (int row = 0; row < rows; row++)
			{
				array[row] = new T[columns];
			}
			return array;
		}
	}
}
