/*
 * Runs SQL statements over a T4C connection and hands the wire work to the connection's shared
 * all8 and describe objects. Execution and fetching both go through doOall8, which sizes a scratch
 * buffer for bind conversion, sends any piggy-backed messages, marshals the statement with its
 * binds and defines, then reads the reply and records the cursor id. Column defines are kept in
 * three parallel arrays (type, size, form of use), which are passed to marshal and dropped by
 * clearDefines and doClose. IO failures go to the connection's handleIOException and are then
 * raised as SQL exceptions. Closing a statement only queues its cursor id on the connection.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.jdbc.oracore;
namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CStatement : OracleStatement
	{
		/// <summary>
		/// Shared by all instances and passed unchanged to every marshal call in doOall8; the
		/// static constructor sets it to null.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[][][] parameterDatum;

		/// <summary>
		/// Shared like parameterDatum and passed alongside it to marshal; the static constructor
		/// sets it to null.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static OracleTypeADT[][] parameterOtype;

		/// <summary>
		/// A zero-length array created once in the static constructor.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] EMPTY_BYTE;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[LineNumberTable(new byte[]
		{
			159, 166, 107, 235, 73, 235, 164, 185
		})]
		static T4CStatement()
		{
			parameterDatum = null;
			parameterOtype = null;
			EMPTY_BYTE = new byte[0];
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void ecx()
		{
		}

		/// <summary>
		/// Passes 1 and the connection's default row prefetch to the base constructor. It also
		/// keeps the connection cast to T4CConnection, so a connection of any other type fails at
		/// that cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 96, 114, 108, 105, 127, 10,
			108
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal T4CStatement(PhysicalConnection connection, int resultSetType, int resultSetConcurrency) : base(connection, 1, connection.defaultRowPrefetch, resultSetType, resultSetConcurrency)
		{
			// A single postponed-column counter that starts at zero.
			this.nbPostPonedColumns = new int[1];
			this.nbPostPonedColumns[0] = 0;
			// A 1 by 3 table of postponed-column indexes.
			this.indexOfPostPonedColumn = (int[][])ByteCodeHelper.multianewarray(typeof(int[][]).TypeHandle, new int[]
			{
				1,
				3
			});
			this.t4Connection = (T4CConnection)connection;
		}

		/// <summary>
		/// Replaces tmpByteArray only when it is missing or shorter than sizeTmpByteArray. A larger
		/// existing buffer is kept, so its Length can be greater than sizeTmpByteArray.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 133, 232, 69, 147, 239, 69, 241,
			72
		})]
		internal override void allocateTmpByteArray()
		{
			if (this.tmpByteArray == null)
			{
				this.tmpByteArray = new byte[this.sizeTmpByteArray];
			}
			else if (this.sizeTmpByteArray > this.tmpByteArray.Length)
			{
				this.tmpByteArray = new byte[this.sizeTmpByteArray];
			}
		}

		/// <summary>
		/// Makes one all8 round trip that can parse, execute, describe and fetch. The four flags go
		/// straight to marshal, and the method's state changes are the buffer sizing and the cursor
		/// id.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 128, 76, 127, 8, 135, 144, byte.MaxValue,
			18, 70, 170, 99, 140, 136, 106, 195,
			134, 136, 141, 139, 239, 60, 232, 73,
			136, 142, 139, 239, 60, 232, 74, 136,
			141, 139, 239, 60, 232, 78, 139, 191,
			16, 131, 104, 154, 144, 208, 211, 100,
			130, 212, 133, 254, 69, 252, 40, 235,
			94, 136, 143, 139, 103, 239, 76, 231,
			73, 134, 141, 171, byte.MaxValue, 160, 84, 78,
			135, byte.MaxValue, 2, 80, 226, 50, 130, 141,
			176, 245, 69, 232, 70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void doOall8(bool needParseParam, bool noMoreDefineParam, bool getExecDescParam, bool resultSetCloseParam)
		{
			// The cached define descriptor is passed back to marshal, which returns the one it
			// sent. The cache is dropped before a parse or a close, when more defines may follow,
			// or when sqlKind is not 1, 2 or 4.
			if (needParseParam || resultSetCloseParam || !noMoreDefineParam || (this.sqlKind != 2 && this.sqlKind != 1 && this.sqlKind != 4))
			{
				this.oacdefSent = null;
			}
			this.t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CStatement.doOall8");
			// Only sqlKind values 0 to 4 are accepted; any other value raises error 439.
			if (this.sqlKind != 1 && this.sqlKind != 4 && this.sqlKind != 3 && this.sqlKind != 0 && this.sqlKind != 2)
			{
				DatabaseError.throwSqlException(439);
			}
			if (getExecDescParam)
			{
				// saveDefineBuffersIfRequired later needs the prefetch that was used for this
				// fetch.
				this.rowPrefetchInLastFetch = this.rowPrefetch;
			}
			int num5 = this.numberOfDefinePositions;
			// For sqlKind 2, marshal is told there are no define positions.
			if (this.sqlKind == 2)
			{
				num5 = 0;
			}
			// Row progress is reset only on calls that ask for an execute descriptor.
			// Return-parameter accessors below are reset on every call.
			if (getExecDescParam)
			{
				if (this.accessors != null)
				{
					for (int i = 0; i < this.numberOfDefinePositions; i++)
					{
						if (this.accessors[i] != null)
						{
							this.accessors[i].lastRowProcessed = 0;
						}
					}
				}
				if (this.outBindAccessors != null)
				{
					for (int i = 0; i < this.outBindAccessors.Length; i++)
					{
						if (this.outBindAccessors[i] != null)
						{
							this.outBindAccessors[i].lastRowProcessed = 0;
						}
					}
				}
			}
			if (this.returnParamAccessors != null)
			{
				for (int i = 0; i < this.numberOfBindPositions; i++)
				{
					if (this.returnParamAccessors[i] != null)
					{
						this.returnParamAccessors[i].lastRowProcessed = 0;
					}
				}
			}
			// The bind buffer must hold the largest converted bind. That is the IBT char count
			// times cMaxCharSize, or, for each bind position, the length stored at slot j+2 times
			// a per-char size.
			if (this.bindIndicators != null)
			{
				int num7 = 0;
				if (this.ibtBindChars != null)
				{
					num7 = this.ibtBindChars.Length * this.connection.conversion.cMaxCharSize;
				}
				for (int i = 0; i < this.numberOfBindPositions; i++)
				{
					// Each bind position uses 10 indicator slots, starting at
					// bindIndicatorSubRange + 5. With a subrange of 0, position 1 starts at slot
					// 15, so its length is at slot 17 and its form at slot 24.
					int j = this.bindIndicatorSubRange + 5 + 10 * i;
					// Masking with 65535 reads the short as unsigned, so lengths above 32767 do
					// not turn negative. A length of 0 adds nothing.
					int num8 = this.bindIndicators[j + 2] & 65535;
					if (num8 != 0)
					{
						int num9 = this.bindIndicators[j + 9] & 65535;
						// A form value of 2 uses maxNCharSize. For example, a length of 100 with
						// maxNCharSize 3 needs 300 bytes.
						if (num9 == 2)
						{
							num7 = java.lang.Math.max(num8 * this.connection.conversion.maxNCharSize, num7);
						}
						else
						{
							num7 = java.lang.Math.max(num8 * this.connection.conversion.cMaxCharSize, num7);
						}
					}
				}
				// The buffer only grows, and one that is already large enough is reused.
				if (this.tmpBindsByteArray == null)
				{
					this.tmpBindsByteArray = new byte[num7];
				}
				else if (this.tmpBindsByteArray.Length < num7)
				{
					this.tmpBindsByteArray = null;
					this.tmpBindsByteArray = new byte[num7];
				}
			}
			else
			{
				// Without bind indicators, no bind scratch buffer is kept.
				this.tmpBindsByteArray = null;
			}
			this.allocateTmpByteArray();
			T4C8Oall all = this.t4Connection.all8;
			// Queued messages, such as cursor ids queued by doClose, go out ahead of this call.
			this.t4Connection.sendPiggyBackedMessages();
			// The returned define descriptor is cached for the next call.
			this.oacdefSent = all.marshal(needParseParam, noMoreDefineParam, getExecDescParam, resultSetCloseParam, (byte)this.sqlKind, this.cursorId, this.sqlObject.getSqlBytes(this.processEscapes, this.convertNcharLiterals), this.rowPrefetch, this.outBindAccessors, this.numberOfBindPositions, this.accessors, num5, this.bindBytes, this.bindChars, this.bindIndicators, this.bindIndicatorSubRange, this.connection.conversion, this.tmpBindsByteArray, this.parameterStream, T4CStatement.parameterDatum, T4CStatement.parameterOtype, this, this.ibtBindBytes, this.ibtBindChars, this.ibtBindIndicators, this.oacdefSent, this.definedColumnType, this.definedColumnSize, this.definedColumnFormOfUse);
			try
			{
				// The cursor id is read on both the success path and the error path, so a cursor
				// the server opened is still recorded when the call fails.
				all.receive();
				this.cursorId = all.getCursorId();
			}
			catch (java.sql.SQLException ex)
			{
				this.cursorId = all.getCursorId();
				// Only the error matching vendor code 110 is turned into a warning on sqlWarning,
				// and execution goes on; every other SQL error is rethrown.
				if (ex.getErrorCode() == DatabaseError.getVendorCode(110))
				{
					this.sqlWarning = DatabaseError.addSqlWarning(this.sqlWarning, 110);
				}
				else
				{
					throw;
				}
			}
		}

		/// <summary>
		/// Executes without describing. It parses only when needToParse is set, and it sends the
		/// no-more-defines flag as the opposite of flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			158, 158, 99, 149, 223, 24, 118, 63,
			11, byte.MaxValue, 29, 81, 226, 50, 226, 69,
			136, 226, 69, 114, 231, 69
		})]
		internal override void executeForRows(bool flag)
		{
			try
			{
				try
				{
					this.doOall8(this.needToParse, !flag, true, false);
					// This is cleared only after a successful call, so a failed execute parses
					// again next time.
					this.needToParse = false;
				}
				finally
				{
					// Runs in finally, so validRows reflects the all8 row count even when the call
					// throws.
					this.validRows = this.t4Connection.all8.getNumRows();
				}
			}
			catch (java.io.IOException ex)
			{
				((T4CConnection)this.connection).handleIOException(ex);
				// The connection handles the IO failure first, and then it is raised as a SQL
				// exception.
				DatabaseError.throwSqlException(ex);
			}
		}

		/// <summary>
		/// Drops this statement's scratch buffers and also clears the bind arrays held by the
		/// connection-wide all8 object.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 122, 102, 103, 135, 113, 113, 113
		})]
		internal override void releaseBuffers()
		{
			base.releaseBuffers();
			this.tmpByteArray = null;
			this.tmpBindsByteArray = null;
			this.t4Connection.all8.bindChars = null;
			this.t4Connection.all8.bindBytes = null;
			this.t4Connection.all8.tmpBindsByteArray = null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 158, 223, 8
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void allocateRowidAccessor()
		{
			T4CRowidAccessor.ecq();
			// Slot 0 gets a rowid accessor with max length 128, form of use 1 and external type
			// -8.
			this.accessors[0] = new T4CRowidAccessor(this, 128, 1, -8, false, this.t4Connection.mare);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void reparseOnRedefineIfNeeded()
		{
			// Only sets the flag; the parse happens on the next executeForRows.
			this.needToParse = true;
		}

		/// <summary>
		/// Records a user-chosen type, size and form of use for one column, and retypes an accessor
		/// that already exists when that is possible. The call does nothing when the connection
		/// disables define column type.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 68, 70, 237, 69, 225, 70, 100,
			134, 195, 105, 245, 70, 100, 167, 117,
			231, 71, 132, 146, 104, 178, 139, 181,
			199, 137, 146, 104, 178, 139, 181, 199,
			137, 146, 104, 178, 139, 181, 199, 137,
			159, 6, 238, 69, 223, 11, 240, 70,
			103, 135, 112, 205
		})]
		internal override void defineColumnTypeInternal(int columnIndex, int type, int size, short formOfUse, bool sizeNotGiven, string typeName)
		{
			int num3 = formOfUse;
			if (this.connection.disableDefineColumnType)
			{
				return;
			}
			if (columnIndex < 1)
			{
				// Column indexes are 1-based, so any value below 1 raises error 3.
				DatabaseError.throwSqlException(3);
			}
			if (sizeNotGiven)
			{
				// With no size given, types 1 and 12 add warning 108 and continue. An explicit
				// negative size raises error 53.
				if (type == 1 || type == 12)
				{
					this.sqlWarning = DatabaseError.addSqlWarning(this.sqlWarning, 108);
				}
			}
			else if (size < 0)
			{
				DatabaseError.throwSqlException(53);
			}
			// Defines cannot change while the current result set is open (error 28).
			if (this.currentResultSet != null && !this.currentResultSet.closed)
			{
				DatabaseError.throwSqlException(28);
			}
			// Each array grows to four times the needed length, and the old entries are copied
			// over. Defining column 3 (num4 = 2) on a two-entry array allocates 12 entries, and
			// unset columns stay 0.
			int num4 = columnIndex - 1;
			if (this.definedColumnType == null || this.definedColumnType.Length <= num4)
			{
				if (this.definedColumnType == null)
				{
					this.definedColumnType = new int[(num4 + 1) * 4];
				}
				else
				{
					int[] array = new int[(num4 + 1) * 4];
					Array.Copy(this.definedColumnType, 0, array, 0, this.definedColumnType.Length);
					this.definedColumnType = array;
				}
			}
			this.definedColumnType[num4] = type;
			if (this.definedColumnSize == null || this.definedColumnSize.Length <= num4)
			{
				if (this.definedColumnSize == null)
				{
					this.definedColumnSize = new int[(num4 + 1) * 4];
				}
				else
				{
					int[] array = new int[(num4 + 1) * 4];
					Array.Copy(this.definedColumnSize, 0, array, 0, this.definedColumnSize.Length);
					this.definedColumnSize = array;
				}
			}
			this.definedColumnSize[num4] = size;
			if (this.definedColumnFormOfUse == null || this.definedColumnFormOfUse.Length <= num4)
			{
				if (this.definedColumnFormOfUse == null)
				{
					this.definedColumnFormOfUse = new int[(num4 + 1) * 4];
				}
				else
				{
					int[] array = new int[(num4 + 1) * 4];
					Array.Copy(this.definedColumnFormOfUse, 0, array, 0, this.definedColumnFormOfUse.Length);
					this.definedColumnFormOfUse = array;
				}
			}
			this.definedColumnFormOfUse[num4] = num3;
			// An accessor is retyped in place only when its internal type is 96 or 1, the
			// requested type is 1 or 12, and size is at most oacmxl. That path marks the define
			// buffer for rebuild and sets columnsDefinedByUser.
			if (this.accessors != null && num4 < this.accessors.Length && this.accessors[num4] != null)
			{
				this.accessors[num4].definedColumnSize = size;
				if ((this.accessors[num4].internalType == 96 || this.accessors[num4].internalType == 1) && (type == 1 || type == 12))
				{
					if (size <= this.accessors[num4].oacmxl)
					{
						this.needToPrepareDefineBuffer = true;
						this.columnsDefinedByUser = true;
						this.accessors[num4].initForDataAccess(type, size, null);
						this.accessors[num4].calculateSizeTmpByteArray();
					}
				}
			}
		}

		/// <summary>
		/// Synchronized. After this call, marshal receives null define arrays.
		/// </summary>
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161, 45, 134, 103, 103, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override void clearDefines()
		{
			base.clearDefines();
			this.definedColumnType = null;
			this.definedColumnSize = null;
			this.definedColumnFormOfUse = null;
		}

		/// <summary>
		/// Carries data from the old define buffers into the new ones, passing the prefetch of the
		/// last fetch, or rowPrefetch when that value is -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 27, 67, 230, 73, 110, 110, 142,
			140, 110, 110, 109, 237, 59, 230, 76,
			236, 71, byte.MaxValue, 14, 57, 230, 78
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void saveDefineBuffersIfRequired(char[] chars, byte[] bytes, short[] defIndicators, bool allRows)
		{
			// For all rows, a fresh indicator array is filled only at the offsets taken from
			// accessor 0's last-row indexes plus rowPrefetchInLastFetch times num minus 1. With
			// lengthIndexLastRow 10 and a prefetch of 5, num 1 gives 14 and num 2 gives 19.
			// Otherwise the caller's defIndicators is used as given.
			if (allRows)
			{
				defIndicators = new short[this.defineIndicators.Length];
				int lengthIndexLastRow = this.accessors[0].lengthIndexLastRow;
				int indicatorIndexLastRow = this.accessors[0].indicatorIndexLastRow;
				for (int num = 1; num <= this.accessors.Length; num++)
				{
					int num5 = lengthIndexLastRow + this.rowPrefetchInLastFetch * num - 1;
					int num6 = indicatorIndexLastRow + this.rowPrefetchInLastFetch * num - 1;
					defIndicators[num6] = this.defineIndicators[num6];
					defIndicators[num5] = this.defineIndicators[num5];
				}
			}
			for (int i = 0; i < this.accessors.Length; i++)
			{
				this.accessors[i].saveDataFromOldDefineBuffers(bytes, chars, defIndicators, (this.rowPrefetchInLastFetch != -1) ? this.rowPrefetchInLastFetch : this.rowPrefetch, this.rowPrefetch);
			}
		}

		/// <summary>
		/// Maps an internal type code to a T4C accessor bound to the connection's mare. Codes not
		/// listed return null, and code 995 raises error 89.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 12, 70, 130, 223, 160, 179, 183,
			165, 131, 183, 229, 69, 183, 165, 188,
			165, 188, 165, 131, 183, 229, 69, 103,
			191, 2, 99, 187, 183, 165, 183, 165,
			183, 165, 188, 165, 183, 165, 188, 165,
			183, 165, 183, 165, 183, 165, 183, 139,
			165, 183, 139, 165, 109, 191, 2, 188,
			165, 188, 162, 188, 162, 183, 162, 183,
			226, 76, 231, 69
		})]
		internal override Accessor allocateAccessor(int internalType, int externalType, int columnPosition, int maxLength, short formOfUse, string typeName, bool isOutBind)
		{
			Accessor result = null;
			switch (internalType)
			{
			case 1:
				result = new T4CVarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 2:
				T4CNumberAccessor.ecr();
				result = new T4CNumberAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 6:
				T4CVarnumAccessor.ecs();
				result = new T4CVarnumAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 8:
				// A column of this type gets a streaming long accessor that knows its position. An
				// out bind gets a varchar accessor instead.
				if (!isOutBind)
				{
					result = new T4CLongAccessor(this, columnPosition, maxLength, formOfUse, externalType, this.t4Connection.mare);
				}
				else
				{
					result = new T4CVarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				}
				break;
			case 12:
				T4CDateAccessor.ect();
				result = new T4CDateAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 23:
			case 24:
				// For a column, code 24 gets a long raw accessor. An out bind with a type name
				// raises error 12, a plain out bind gets an out-raw accessor, and code 23 columns
				// get a raw accessor.
				if (internalType == 24 && !isOutBind)
				{
					result = new T4CLongRawAccessor(this, columnPosition, maxLength, formOfUse, externalType, this.t4Connection.mare);
					break;
				}
				if (isOutBind && typeName != null)
				{
					DatabaseError.throwSqlException(12, "sqlType=" + externalType);
				}
				if (isOutBind)
				{
					result = new T4COutRawAccessor(this, maxLength, formOfUse, externalType, this.t4Connection.mare);
				}
				else
				{
					result = new T4CRawAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				}
				break;
			case 96:
				result = new T4CCharAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 100:
				result = new T4CBinaryFloatAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 101:
				result = new T4CBinaryDoubleAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 102:
				result = new T4CResultSetAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 104:
				T4CRowidAccessor.ecq();
				result = new T4CRowidAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 109:
				// Named and ref accessors take typeName in place of maxLength and load their
				// metadata at once.
				result = new T4CNamedTypeAccessor(this, typeName, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				((T4CNamedTypeAccessor)result).initMetadata();
				break;
			case 111:
				result = new T4CRefTypeAccessor(this, typeName, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				((T4CRefTypeAccessor)result).initMetadata();
				break;
			case 112:
				result = new T4CClobAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 113:
				result = new T4CBlobAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 114:
				result = new T4CBfileAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 180:
				// With v8Compatible set, code 180 is handled as a date instead of a timestamp.
				if (this.connection.v8Compatible)
				{
					T4CDateAccessor.ect();
					result = new T4CDateAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				}
				else
				{
					T4CTimestampAccessor.ecu();
					result = new T4CTimestampAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				}
				break;
			case 181:
				T4CTimestamptzAccessor.ecv();
				result = new T4CTimestamptzAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 182:
				result = new T4CIntervalymAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 183:
				result = new T4CIntervaldsAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 231:
				T4CTimestampltzAccessor.ecw();
				result = new T4CTimestampltzAccessor(this, maxLength, formOfUse, externalType, isOutBind, this.t4Connection.mare);
				break;
			case 995:
				DatabaseError.throwSqlException(89);
				break;
			}
			return result;
		}

		/// <summary>
		/// Asks the server to describe the select list with an open statement (error 144
		/// otherwise). The accessors may be reused by receive, and numberOfDefinePositions comes
		/// from numuds.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 99, 136, 234, 69, 107, 107, 114,
			144, 124, 150, 107, 45, 246, 74, 226,
			57, 225, 69, 113, 166, 103, 231, 73
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void doDescribe(bool flag)
		{
			if (!this.isOpen)
			{
				DatabaseError.throwSqlException(144);
			}
			try
			{
				this.t4Connection.needLine();
				this.t4Connection.sendPiggyBackedMessages();
				this.t4Connection.describe.init(this, 0);
				this.t4Connection.describe.marshal();
				this.accessors = this.t4Connection.describe.receive(this.accessors);
				this.numberOfDefinePositions = this.t4Connection.describe.numuds;
				for (int i = 0; i < this.numberOfDefinePositions; i++)
				{
					this.accessors[i].initMetadata();
				}
			}
			catch (java.io.IOException ex)
			{
				((T4CConnection)this.connection).handleIOException(ex);
				DatabaseError.throwSqlException(ex);
			}
			// These flags are set only after the round trip.
			this.describedWithNames = true;
			this.described = true;
		}

		/// <summary>
		/// When the connection does not use fetch size with long columns, the base logic runs.
		/// Otherwise this decides between a full describe execute and a rows-only execute.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 217, 141, 235, 72, 136, 118, 135,
			167, 200, 200, 105, 104, 178, 226, 69,
			135, 136, 134, 228, 71, 136, 139, 137,
			99, 231, 59, 230, 72, 245, 75, 78,
			103, 230, 56, 130, 103, 200, 232, 70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void executeMaybeDescribe()
		{
			if (!this.t4Connection.useFetchSizeWithLongColumn)
			{
				base.executeMaybeDescribe();
			}
			else
			{
				if (this.rowPrefetchChanged)
				{
					// A prefetch change forces a rebuild only when no streams are open and the
					// prefetch differs from definesBatchSize.
					if (this.streamList == null && this.rowPrefetch != this.definesBatchSize)
					{
						this.needToPrepareDefineBuffer = true;
					}
					this.rowPrefetchChanged = false;
				}
				if (!this.needToPrepareDefineBuffer)
				{
					if (this.accessors == null)
					{
						this.needToPrepareDefineBuffer = true;
					}
					else if (this.columnsDefinedByUser)
					{
						// User defines are kept only if checkAccessorsUsable accepts the current
						// accessors.
						this.needToPrepareDefineBuffer = !this.checkAccessorsUsable();
					}
				}
				try
				{
					this.isExecuting = true;
					if (this.needToPrepareDefineBuffer)
					{
						this.executeForDescribe();
					}
					else
					{
						int j = this.accessors.Length;
						// Accessor slots past the define positions have their row-space indicators
						// cleared before reuse.
						for (int k = this.numberOfDefinePositions; k < j; k++)
						{
							Accessor accessor = this.accessors[k];
							if (accessor != null)
							{
								accessor.rowSpaceIndicator = null;
							}
						}
						this.executeForRows(false);
					}
				}
				catch (java.sql.SQLException)
				{
					// Any SQL failure makes the next execute parse again.
					this.needToParse = true;
					throw;
				}
				finally
				{
					this.isExecuting = false;
				}
			}
		}

		/// <summary>
		/// Closes each pending stream in the nextStream chain, then fetches more rows with an all8
		/// call that does not parse. Because that call does not set the no-more-defines flag,
		/// doOall8 drops the cached define descriptor.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163, 129, 200, 200, 253, 70, 226, 60,
			129, 113, 166, 243, 70, 138, byte.MaxValue, 9,
			73, 226, 57, 225, 69, 113, 230, 69
		})]
		internal override void fetch()
		{
			if (this.streamList != null)
			{
				while (this.nextStream != null)
				{
					try
					{
						this.nextStream.close();
					}
					catch (java.io.IOException ex)
					{
						((T4CConnection)this.connection).handleIOException(ex);
						DatabaseError.throwSqlException(ex);
					}
					this.nextStream = this.nextStream.nextStream;
				}
			}
			try
			{
				this.doOall8(false, false, true, false);
				// Unlike executeForRows, validRows is updated only when the fetch succeeds.
				this.validRows = this.t4Connection.all8.getNumRows();
			}
			catch (java.io.IOException ex3)
			{
				((T4CConnection)this.connection).handleIOException(ex3);
				DatabaseError.throwSqlException(ex3);
			}
		}

		/// <summary>
		/// Asks all8 to continue reading a row only when the connection does not use fetch size
		/// with long columns. A vendor code 110 error becomes a warning.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 182, 141, 140, byte.MaxValue, 6, 87, 226,
			44, 225, 69, 113, 230, 78, 226, 52,
			130, 176, 245, 69, 232, 70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void continueReadRow(int num)
		{
			try
			{
				if (!this.connection.useFetchSizeWithLongColumn)
				{
					T4C8Oall all = this.t4Connection.all8;
					all.continueReadRow(num);
				}
			}
			catch (java.io.IOException ex)
			{
				((T4CConnection)this.connection).handleIOException(ex);
				DatabaseError.throwSqlException(ex);
			}
			catch (java.sql.SQLException ex3)
			{
				if (ex3.getErrorCode() == DatabaseError.getVendorCode(110))
				{
					this.sqlWarning = DatabaseError.addSqlWarning(this.sqlWarning, 110);
				}
				else
				{
					throw;
				}
			}
		}

		/// <summary>
		/// Closes the server cursor lazily and then drops the buffers, defines and cached define
		/// descriptor.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 234, 208, 136, 191, 11, 185, 253,
			75, 226, 57, 225, 69, 113, 166, 103,
			103, 103, 103, 103, 199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void doClose()
		{
			this.t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CStatement.do_close");
			try
			{
				// A cursor id of 0 queues nothing. Otherwise the id goes into the connection's
				// cursorToClose queue at cursorToCloseOffset, and the piggy-backed messages are
				// sent at once only when the queue is full.
				if (this.cursorId != 0)
				{
					int[] array = this.t4Connection.cursorToClose;
					T4CConnection t4CConnection = this.t4Connection;
					int num = t4CConnection.cursorToCloseOffset;
					t4CConnection.cursorToCloseOffset = num + 1;
					array[num] = this.cursorId;
					if (this.t4Connection.cursorToCloseOffset >= this.t4Connection.cursorToClose.Length)
					{
						this.t4Connection.sendPiggyBackedMessages();
					}
				}
			}
			catch (java.io.IOException ex)
			{
				((T4CConnection)this.connection).handleIOException(ex);
				DatabaseError.throwSqlException(ex);
			}
			this.tmpByteArray = null;
			this.tmpBindsByteArray = null;
			this.definedColumnType = null;
			this.definedColumnSize = null;
			this.definedColumnFormOfUse = null;
			this.oacdefSent = null;
		}

		/// <summary>
		/// Closes each pending stream in the chain. This makes no server call of its own.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			164, 30, 176, 200, 200, 253, 70, 226,
			60, 129, 113, 166, 243, 102
		})]
		internal override void closeQuery()
		{
			this.t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CStatement.closeQuery");
			if (this.streamList != null)
			{
				while (this.nextStream != null)
				{
					try
					{
						this.nextStream.close();
					}
					catch (java.io.IOException ex)
					{
						((T4CConnection)this.connection).handleIOException(ex);
						DatabaseError.throwSqlException(ex);
					}
					this.nextStream = this.nextStream.nextStream;
				}
			}
		}
	}
}
