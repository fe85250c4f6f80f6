#pragma warning disable 1718

namespace oracle.jdbc.driver
{
	using System;

	using StringBuffer = java.lang.StringBuffer;

	/// <summary>
	/// Turns client SQL into the text sent to the server, in cached stages, and records clause
	/// positions for result-set helper statements. An instance holds parse state, so it is not
	/// meant for concurrent use.
	/// </summary>
	public class OracleSql : java.lang.Object
	{
		internal DBConversion conversion;

		internal String originalSql;
		internal String parameterSql;
		internal String utickSql;
		internal String processedSql;
		internal String rowidSql;
		internal String actualSql;
		internal byte[] sqlBytes;

		internal byte sqlKind;
		internal int parameterCount;
		internal bool currentConvertNcharLiterals;    // Convert N'foo' to U'foo'?
		internal bool currentProcessEscapes;
		internal bool includeRowid;
		internal String[] parameterList;
		internal char[] currentParameter;
		internal const int UNINITIALIZED = - 1;
		internal static String[] EMPTY_LIST;
		internal bool isV8Compatible = false;

		internal int bindParameterCount = - 1;
		internal String[] bindParameterList = null;
		internal int cachedBindParameterCount = - 1;
		internal String[] cachedBindParameterList = null;
		internal String cachedParameterSql = null;
		internal String cachedUtickSql = null;
		internal String cachedProcessedSql = null;
		internal String cachedRowidSql = null;
		internal String cachedActualSql = null;
		internal byte[] cachedSqlBytes = null;

		//Remove for update clause
		internal int selectEndIndex;

		//Break up the query into parts

		internal int orderByStartIndex;
		internal int orderByEndIndex;
		internal int whereStartIndex;
		internal int whereEndIndex;
		internal int forUpdateStartIndex;
		internal int forUpdateEndIndex;

		// NCHAR stuff

		internal int[] ncharLiteralLocation;
		internal int lastNcharLiteralLocation;

		// Parameter names generated for updatable result sets
		internal const String paramPrefix = "rowid";
		internal int paramSuffix;

		// Kinds of SQL statements
		private const byte IS_SELECT = 0;
		private const byte IS_PLSQL_BLOCK = 1;
		private const byte IS_DML = 2;
		private const byte IS_OTHER = 3;
		private const byte IS_CALL_BLOCK = 4;

		// Parser tables
		private const int cMax = 127;
		private static int[][] TRANSITION;
		private static int[][] ACTION;

		private const int NO_ACTION = 0;
		private const int DML_ACTION = 1;
		private const int PLSQL_ACTION = 2;
		private const int CALL_ACTION = 3;
		private const int SELECT_ACTION = 4;
		private const int OTHER_ACTION = 5;
		private const int WHERE_ACTION = 6;
		private const int ORDER_ACTION = 7;
		private const int ORDER_BY_ACTION = 8;
		private const int FOR_ACTION = 9;
		private const int FOR_UPDATE_ACTION = 10;
		private const int QUESTION_ACTION = 11;
		private const int PARAMETER_ACTION = 12;
		private const int END_PARAMETER_ACTION = 13;
		private const int START_NCHAR_LITERAL_ACTION = 14;
		private const int END_NCHAR_LITERAL_ACTION = 15;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		public static void dwb()
		{
		}

		internal OracleSql(DBConversion conversion)
		{
			// The unchecked cast stores -1 as 255. Readers cast back to sbyte before comparing
			// with UNINITIALIZED.
			this.sqlKind = unchecked((byte) OracleSql.UNINITIALIZED);
			this.parameterCount = OracleSql.UNINITIALIZED;
			this.currentConvertNcharLiterals = true;
			this.currentProcessEscapes = true;
			this.includeRowid = false;
			this.parameterList = EMPTY_LIST;
			this.currentParameter = null;
			this.isV8Compatible = false;

			this.bindParameterCount = OracleSql.UNINITIALIZED;
			this.bindParameterList = null;

			this.cachedBindParameterCount = OracleSql.UNINITIALIZED;
			this.cachedBindParameterList = null;

			//Remove for update clause
			this.selectEndIndex = OracleSql.UNINITIALIZED;

			//Break up the query into parts

			this.orderByStartIndex = OracleSql.UNINITIALIZED;
			this.orderByEndIndex = OracleSql.UNINITIALIZED;
			this.whereStartIndex = OracleSql.UNINITIALIZED;
			this.whereEndIndex = OracleSql.UNINITIALIZED;
			this.forUpdateStartIndex = OracleSql.UNINITIALIZED;
			this.forUpdateEndIndex = OracleSql.UNINITIALIZED;

			// NCHAR stuff

			ncharLiteralLocation = new int[513];
			lastNcharLiteralLocation = - 1;

			paramSuffix = 0;
			stringBufferForScrollableStatement = null;
			isLocate = false;
			this.conversion = conversion;
		}

		/// <summary> initialize.  Reset the SQL string to be parsed.  All cached
		/// information is cleared.  It is *vital* that initialize() be
		/// called each time this instance is used so that state information
		/// from a previously generated SQL is cleared.
		/// Any class extending this class must also clear its state information
		/// within this method.  In this way any class extending this one will
		/// be able to handle its state correctly.
		///
		/// @return void
		/// </summary>

		internal virtual void  initialize(String sql)
		{
			// A reference comparison: it catches only the interned empty literal, not every
			// zero-length string.
			if (sql == null || (System.Object) sql == (System.Object) "")
			{
				DatabaseError.throwSqlException(104);
			}

			// initialize all cached state
			originalSql = sql;
			utickSql = null;
			processedSql = null;
			rowidSql = null;
			actualSql = null;
			sqlBytes = null;
			sqlKind = unchecked((byte) OracleSql.UNINITIALIZED);
			parameterCount = OracleSql.UNINITIALIZED;
			includeRowid = false;
			// Named-parameter rewriting may later replace parameterSql, but originalSql keeps the
			// caller's text.
			parameterSql = originalSql;

			bindParameterCount = OracleSql.UNINITIALIZED;
			bindParameterList = null;

			cachedBindParameterCount = OracleSql.UNINITIALIZED;
			cachedBindParameterList = null;
			cachedParameterSql = null;
			cachedActualSql = null;
			cachedProcessedSql = null;
			cachedRowidSql = null;
			cachedSqlBytes = null;

			selectEndIndex = OracleSql.UNINITIALIZED;

			orderByStartIndex = OracleSql.UNINITIALIZED;
			orderByEndIndex = OracleSql.UNINITIALIZED;
			whereStartIndex = OracleSql.UNINITIALIZED;
			whereEndIndex = OracleSql.UNINITIALIZED;
			forUpdateStartIndex = OracleSql.UNINITIALIZED;
			forUpdateEndIndex = OracleSql.UNINITIALIZED;
		}

		//
		// Generally speaking, all "get" methods (which
		// fetch zero-argument static state information
		// are cached within this object instance until
		// the owning object explicitly clears our instance
		// fields in a call to initialize() -- See above.
		//

		/// <summary> Get the SQL.
		///
		/// @return SQL string to be passed to the driver
		/// </summary>

		internal virtual String getSql(bool processEscapes, bool convertNcharLiterals)
		{
			// convert from int to bool
			int processEscapesInt = processEscapes?1:0;
			int convertNcharLiteralsInt = convertNcharLiterals?1:0;

			// Ensure this is available
			if ((sbyte) sqlKind == OracleSql.UNINITIALIZED)
			{
				computeBasicInfo(parameterSql);
			}

			// If some of the building blocks are lost, destory all of the
			// cache info
			if (processEscapesInt != (currentProcessEscapes?1:0) || convertNcharLiteralsInt != (currentConvertNcharLiterals?1:0))
			{
				if (convertNcharLiteralsInt != (currentConvertNcharLiterals?1:0))
				{
					utickSql = null;
				}
				processedSql = null;
				rowidSql = null;
				actualSql = null;
				sqlBytes = null;
			}

			currentConvertNcharLiterals = (convertNcharLiteralsInt != 0);
			currentProcessEscapes = (processEscapesInt != 0);

			// Only computed if not cached
			if (actualSql == null)
			{
				// Ok: first convert NCHAR literals into UTF-8 literals
				if (utickSql == null)
				{
					// The stages run in a fixed order: N literals, then escapes, then rowid. Each
					// stage consumes the previous result, and a null at any stage forces that
					// stage and all later ones to rebuild.
					utickSql = !currentConvertNcharLiterals?parameterSql:this.convertNcharLiterals(parameterSql);
				}

				// Ok, we are to handle client SQL escapes...
				if (processedSql == null)
				{
					processedSql = !currentProcessEscapes?utickSql:parse(utickSql);
				}

				// Does it need rowid fetch support
				if (rowidSql == null)
				{
					rowidSql = !includeRowid?processedSql:addRowid(processedSql);
				}

				// This is the last step, so we have our final one
				actualSql = rowidSql;
			}

			return actualSql;
		}

		/// <summary> Check that a string is a valid PL/SQL warning specifier.
		/// The string is a list of strings.
		///
		/// </summary>
		/// <param name="s">a string
		/// </param>
		internal static bool isValidPlsqlWarning(String s)
		{
			return java.lang.String.instancehelper_matches(s, "('\\s*([a-zA-Z0-9:,\\(\\)\\s])*')\\s*(,\\s*'([a-zA-Z0-9:,\\(\\)\\s])*')*");
		}

		/// <summary>This method will get the kind of SQL statements: DML, PLSQL_BLOCK or SELECT...
		/// </summary>

		internal virtual byte getSqlKind()
		{
			// Ensure this is available
			if ((sbyte) sqlKind == OracleSql.UNINITIALIZED)
			{
				computeBasicInfo(parameterSql);
			}

			return sqlKind;
		}

		/// <summary> This method will get the original SQL first set at initialization
		/// @return the SQL string
		/// </summary>

		internal virtual String getOriginalSql()
		{
			return originalSql;
		}

		/// <summary> Configure.. include rowid on the way out..(Explicit RowID)
		/// Only the generated SQL cache info is cleared.
		/// </summary>

		internal virtual void  setIncludeRowid(bool includeRowidNew)
		{
			int includeRowidNewInt = includeRowidNew?1:0;

			// Only the rowid stage and the stages after it are invalidated; the N-literal and
			// escape results stay valid.
			if (includeRowidNewInt != (includeRowid?1:0))
			{
				includeRowid = (includeRowidNewInt != 0);
				rowidSql = null;
				actualSql = null;
				sqlBytes = null;
			}
		}

		/// <summary> Get parameter count
		/// </summary>

		internal virtual int getParameterCount()
		{
			// Ensure this is available
			if (parameterCount == OracleSql.UNINITIALIZED)
			{
				computeBasicInfo(parameterSql);
			}

			return parameterCount;
		}

		/// <summary> Get the parameter name list
		/// </summary>

		internal virtual String[] getParameterList()
		{
			// Ensure this is available
			if (parameterCount == OracleSql.UNINITIALIZED)
			{
				computeBasicInfo(parameterSql);
			}

			return parameterList;
		}

		/// <summary> Reset the named parameters
		/// </summary>

		internal virtual void  resetNamedParameters()
		{
			// Save them for future restoration.

			cachedBindParameterCount = bindParameterCount;

			// Reconstruct named bind parameter information.

			if (bindParameterCount != OracleSql.UNINITIALIZED)
			{
				// The cache array is reallocated when it would alias bindParameterList; otherwise
				// a later setNamedParameters would compare the list against itself.
				if (cachedBindParameterList == null || (System.Object) cachedBindParameterList == (System.Object) bindParameterList || cachedBindParameterList.Length < bindParameterCount)
				{
					cachedBindParameterList = new String[bindParameterCount];
				}
				IKVM.Runtime.ByteCodeHelper.arraycopy_fast((Array) bindParameterList, 0, (Array) cachedBindParameterList, 0, bindParameterCount);

				// Save the cached parts.

				cachedParameterSql = parameterSql;
				cachedActualSql = actualSql;
				cachedUtickSql = utickSql;
				cachedProcessedSql = processedSql;
				cachedRowidSql = rowidSql;
				cachedSqlBytes = sqlBytes;

				// Reverts to the unnamed SQL, while the cached parts allow setNamedParameters to
				// restore cheaply when the same names come back.
				bindParameterCount = OracleSql.UNINITIALIZED;
				bindParameterList = null;
				parameterSql = originalSql;

				actualSql = null;
				utickSql = null;
				processedSql = null;
				rowidSql = null;
				sqlBytes = null;
			}
		}

		/// <summary> Set the named parameters
		/// </summary>
		/// <returns> true if cleaned, false otherwise.
		/// </returns>

		internal virtual bool setNamedParameters(int bindParameterCount, String[] bindParameterList)
		{
			bool cleaned;

			// A count of zero means no named binds, and the result reports a change only if names
			// had been cached.
			if (bindParameterCount == 0)
			{
				this.bindParameterCount = OracleSql.UNINITIALIZED;
				cleaned = this.bindParameterCount != this.cachedBindParameterCount;
			}
			else
			{
				this.bindParameterCount = bindParameterCount;
				this.bindParameterList = bindParameterList;

				// Figure out whether things have changed.

				cleaned = this.bindParameterCount != this.cachedBindParameterCount;

				if (!cleaned)
				{
					for (int i = 0; i < bindParameterCount; ++i)
					{
						// A reference comparison, which relies on the callers passing interned
						// names.
						if ((System.Object) (this.bindParameterList[i]) != (System.Object) (this.cachedBindParameterList[i]))
						{
							cleaned = true;
							break;
						}
					}
				}

				if (cleaned)
				{
					// Ensure this is available
					if (this.bindParameterCount != getParameterCount())
					{
						String msg = "Incorrectly set or registered parameters.";
						throw new java.sql.SQLException(msg);
					}

					// Reconstruct the SQL string - using
					// "x=>?" for PL/SQL block parameter.

					char[] parameterSQLArray = java.lang.String.instancehelper_toCharArray(this.originalSql);
					StringBuffer sb = new StringBuffer();
					int count = 0;

					for (int i = 0; i < parameterSQLArray.Length; ++i)
					{
						// Every '?' in originalSql, including one inside a quoted literal,
						// consumes the next name and becomes "name=>?". For "call p(?,?)" with
						// names a and b, this gives "call p(a=>?,b=>?)".
						if (parameterSQLArray[i] != '?')
						{
							sb.append(parameterSQLArray[i]);
						}
						else
						{
							sb.append(this.bindParameterList[count++]);
							sb.append("=>?");
						}
					}

					// Fewer '?' characters than names is rejected here. More '?' characters than
					// names would overrun bindParameterList before this check is reached.
					if (count != this.bindParameterCount)
					{
						String msg = "Incorrectly set or registered parameters.";
						throw new java.sql.SQLException(msg);
					}

					this.parameterSql = sb.toString();

					// Assure that the processing will be started over.

					this.actualSql = null;
					this.utickSql = null;
					this.processedSql = null;
					this.rowidSql = null;
					this.sqlBytes = null;
				}
				else
				{
					// Restore the cached parts.

					this.parameterSql = this.cachedParameterSql;
					this.actualSql = this.cachedActualSql;
					this.utickSql = this.cachedUtickSql;
					this.processedSql = this.cachedProcessedSql;
					this.rowidSql = this.cachedRowidSql;
					this.sqlBytes = this.cachedSqlBytes;
				}
			}

			// No direct need for this any more.

			this.cachedBindParameterList = null;

			this.cachedParameterSql = null;
			this.cachedActualSql = null;
			this.cachedUtickSql = null;
			this.cachedProcessedSql = null;
			this.cachedRowidSql = null;
			this.cachedSqlBytes = null;

			return cleaned;
		}

		public static bool isValidObjectName(String str)
		{
			return java.lang.String.instancehelper_matches(str, "([a-zA-Z]{1}\\w*(\\$|\\#)*\\w*)|(\".*)");
		}

		/// <summary> This method translates the ODBC standard syntax into the Oracle syntax.
		/// </summary>

		internal virtual String parse(String odbc_sql)
		{
			this.current_argument = 1;
			this.i = 0;
			this.first = true;
			this.in_string = false;
			this.odbc_sql = odbc_sql;
			this.length = java.lang.String.instancehelper_length(odbc_sql);

			if (this.oracle_sql == null)
			{
				// The output and token buffers are created once and reused across calls, and are
				// cleared below.
				this.oracle_sql = new StringBuffer((int) (this.length));
				this.token_buffer = new StringBuffer(32);
			}
			else
			{
				this.oracle_sql.ensureCapacity((int) (length));
			}

			this.oracle_sql.delete(0, oracle_sql.length());

			skipSpace();

			// Now parse the string one char at the time
			handleODBC();

			// handleODBC returns early on an unmatched '}', so leftover input means a stray
			// closing brace.
			if (this.i < this.length)
			{
				DatabaseError.throwSqlException(33, new java.lang.Integer(this.i));
			}

			return this.oracle_sql.substring(0, this.oracle_sql.length());
		}

		/// <summary> This method does a pre-parse of the SQL passed in.
		/// We need this mostly for cursor parameter registration on the client
		/// side. Need to know how many real parameters are there after IN
		/// and OUT parameters are converted into cursor parameters.
		///
		/// This method also precalculates lots of information about the query
		/// (if it's a SELECT, a PLSQL table, etc.) for caching purposes.
		/// </summary>

		internal virtual void  computeBasicInfo(String x)
		{
			//
			// Note that the following setup is done because certain
			// state information is needed prior to other states
			// being entered.  Presetting this allows them to be
			// examined.  (See next computation).
			//
			parameterCount = 0;
			// Slot 0 is seeded with 0 so that the text before the first literal is copied from the
			// start.
			lastNcharLiteralLocation = 0;
			ncharLiteralLocation[(this.lastNcharLiteralLocation++)] = 0;

			int paramIndex = 0;

			int len = java.lang.String.instancehelper_length(x);

			int orderByStartIndex = - 1; // clause
			int forUpdateStartIndex = - 1; // clause

			//
			// One extra whitespace char at the end effectively flushes
			// the reading of an ident at the very end of the statement.
			//
			int xlen = len + 1;

			// reset state
			int state = 0;

			// One position past the end is scanned as a space, so a keyword or parameter name that
			// ends the statement still triggers its action.
			for (int i = 0; i < xlen; i++)
			{
				int c = (i < len)? java.lang.String.instancehelper_charAt(x, i): ' ';
				int ct = c;

				// Character classes index tables of width cMax + 1. Wider characters are folded to
				// 'X' for a letter or digit and to ' ' for anything else, so no index falls out of
				// range.
				if (ct > OracleSql.cMax)
				{
					if (java.lang.Character.isLetterOrDigit((char) c))
					{
					// a "letter"  above the 7th bit
						ct = 'X';
					}
					else
					{
					// the rest are balled together in
					// one group for now..
						ct = ' ';
					}
				}

				// Changes to action up here.

				switch (ACTION[state][ct])
				{

					case NO_ACTION: 
						break;


					case DML_ACTION:	// Set flag..
						sqlKind = OracleSql.IS_DML;
						break;

					case PLSQL_ACTION:	// Set flag..
						sqlKind = OracleSql.IS_PLSQL_BLOCK;
						break;

					case CALL_ACTION:	// Set flag..
						sqlKind = OracleSql.IS_CALL_BLOCK;
						break;

					case SELECT_ACTION:	// Set flag
						sqlKind = OracleSql.IS_SELECT;
						selectEndIndex = i;
						break;

					case OTHER_ACTION: 	// Set flag...
						sqlKind = OracleSql.IS_OTHER;
						break;

					case WHERE_ACTION: 	// Set index..
						// The WHERE action fires on the character after the keyword, so i - 5 is
						// where "where" begins and i is just past it.
						whereStartIndex = i - 5;
						whereEndIndex = i;
						break;

					case ORDER_ACTION: 	// Set index
						// This is only a candidate start. It is published to the field only when
						// BY follows, so a lone ORDER never sets orderByStartIndex.
						orderByStartIndex = i - 5;
						break;

					case ORDER_BY_ACTION: 	// Set index
						this.orderByStartIndex = orderByStartIndex;
						orderByEndIndex = i;
						break;

					case FOR_ACTION: 	// Set index
						// The FOR start is held locally as well and published only when UPDATE
						// follows.
						forUpdateStartIndex = i-3;
						break;

					case FOR_UPDATE_ACTION: 	// Set index...
						this.forUpdateStartIndex = forUpdateStartIndex;
						forUpdateEndIndex = i;
						break;

					case QUESTION_ACTION: 	//  Count the argument.

						parameterCount++;
						break;

					case PARAMETER_ACTION: 	//  Parameter name..

						if (currentParameter == null)
						{
							currentParameter = new char[32];
						}

						// A parameter name is limited to the 32 chars of currentParameter; a
						// longer name raises error 134 and is not truncated.
						if (paramIndex >= currentParameter.Length)
						{
							DatabaseError.throwSqlException(134, new String(currentParameter));
						}

						currentParameter[paramIndex++] = (char) c;
						break;

					case END_PARAMETER_ACTION: 	//  Parameter name word done...

						if (paramIndex > 0)
						{
							// EMPTY_LIST is shared, so it is swapped for a private array on the
							// first name and is never written to.
							if (parameterList == EMPTY_LIST)
							{
								parameterList = new String[8];
							}
							else if (parameterList.Length <= parameterCount)
							{
								// The list grows fourfold, from 8 to 32 to 128, once
								// parameterCount reaches its length.
								String[] newList = new String[parameterList.Length * 4];
								IKVM.Runtime.ByteCodeHelper.arraycopy_fast((Array) parameterList, 0, (Array) newList, 0, parameterList.Length);
								parameterList = newList;
							}
							// Names are interned so that setNamedParameters can compare them by
							// reference.
							parameterList[parameterCount] = java.lang.String.instancehelper_intern(new String(currentParameter, 0, paramIndex));
							paramIndex = 0;
							parameterCount++;
						}
						break;

					case START_NCHAR_LITERAL_ACTION: 	//  NCHAR literal start

						// Record literal boundary (start)
						ncharLiteralLocation[(this.lastNcharLiteralLocation++)] = i - 1;
						// The array is grown to four times its size as soon as it fills, so the
						// next write always has a slot.
						if (lastNcharLiteralLocation >= ncharLiteralLocation.Length)
						{
							growNcharLiteralLocation((int) (ncharLiteralLocation.Length << 2));
						}
						break;

					case END_NCHAR_LITERAL_ACTION: 	//  NCHAR literal end

						// Record literal boundary (end)
						ncharLiteralLocation[(this.lastNcharLiteralLocation++)] = i;
						if (lastNcharLiteralLocation >= ncharLiteralLocation.Length)
						{
							growNcharLiteralLocation((int) (ncharLiteralLocation.Length << 2));
						}
						break;
				}

				state = TRANSITION[state][ct];
			}

			// Two more slots are needed for the closing length and the sentinel written below.
			if (lastNcharLiteralLocation + 2 >= ncharLiteralLocation.Length)
			{
				growNcharLiteralLocation((int) (lastNcharLiteralLocation + 2));
			}

			// Record length of SQL statement
			ncharLiteralLocation[(this.lastNcharLiteralLocation++)] = len;
			// Byte following the statement should have length of statement
			ncharLiteralLocation[lastNcharLiteralLocation] = len;
		}

		/// <summary>  Conversion of NCHAR literals into the escaped UTF-8 string
		/// supported by OCI.
		/// </summary>

		// Assumption: we have computed the length of the string

		internal virtual String convertNcharLiterals(String sql)
		{
			// Reached only after computeBasicInfo: slots 0 and the final two always exist, so a
			// value above 2 means at least one N'...' literal was recorded.
			if (lastNcharLiteralLocation > 2)
			{
				String result = "";
				int lastPosInOriginal;
				int thisPosInOriginal;
				int nextPosInOriginal;
				lastPosInOriginal = 0;

				while (true)
				{
					// Add the portion that we skipped.
					thisPosInOriginal = ncharLiteralLocation[lastPosInOriginal++];
					nextPosInOriginal = ncharLiteralLocation[lastPosInOriginal++];
					result += java.lang.String.instancehelper_substring(sql, thisPosInOriginal, nextPosInOriginal);

					if (lastPosInOriginal >= lastNcharLiteralLocation)
					{
						break;
					}

					// Now that we've added a portion from the original, replace
					// the N' that follows it with u'... so we can re-add the
					// literal much more efficiently.
					thisPosInOriginal = ncharLiteralLocation[lastPosInOriginal];
					result += "u'";

				    // Add the literal
					int k;
					// Starts two past the literal start to skip the N and the opening quote. The
					// closing quote falls in the next copied span, so it is written once.
					for (k = nextPosInOriginal + 2; k < thisPosInOriginal; k++)
					{
						int chr = java.lang.String.instancehelper_charAt(sql, k);
						// A backslash is doubled because the u'' form treats a backslash as the
						// start of a hex escape.
						if (chr == '\\')
						{
							result += "\\\\";
						}
						else if (chr < 128)
						{
							result += (char) chr;
						}
						else
						{
							// A character at or above 128 becomes a backslash followed by four hex
							// digits, so 0xE9 gives "\00e9".
							result += hexUnicode(chr);
						}
					}
				} // while.

				return result;
			}
			else
			{
				return sql;
			}
		}

		/// <summary> Transfer the string containing the original SQL into a new SQL
		/// string with the addition of "select rowid, " following the
		/// select token.  Done to support Oracle explicit row id
		/// </summary>

		private String addRowid(String sql)
		{
			if (selectEndIndex == - 1)
			{
				DatabaseError.throwSqlException(88);
			}

			// The text up to selectEndIndex is replaced by "select rowid,". The indexes were
			// computed on parameterSql, so they apply only to text whose prefix has the same
			// length.
			String newSql = "select rowid," + java.lang.String.instancehelper_substring(sql, selectEndIndex);
			return newSql;
		}

		/// <summary> removeForUpdate
		/// </summary>

		internal virtual String removeForUpdate(String sql)
		{
			// Whichever of ORDER BY and FOR UPDATE comes first is where truncation happens. ORDER
			// BY wins when it precedes FOR UPDATE or FOR UPDATE is absent.
			if (orderByStartIndex != - 1 && (forUpdateStartIndex == - 1 || forUpdateStartIndex > orderByStartIndex))
			{
				sql = java.lang.String.instancehelper_substring(sql, 0, orderByStartIndex);
			}
			else if (forUpdateStartIndex != - 1)
			{
				sql = java.lang.String.instancehelper_substring(sql, 0, forUpdateStartIndex);
			}

			return sql;
		}

		internal bool generatedSqlNeedEscapeProcessing()
		{
			return (parameterCount > 0 && parameterList == EMPTY_LIST);
		}

		/// <summary> Returns a parameter name used for an update or insert on an
		/// updatable result set
		///
		/// </summary>
		/// <returns> a parameter name
		/// </returns>
		internal virtual String generateParameterName()
		{			
			if (parameterCount == 0 || parameterList == null)
			{
				// Without parsed names there is nothing to collide with, so the suffix just
				// increments.
				return paramPrefix + paramSuffix++;
			}
			else
			{
				String newParam;
				bool alreadyUsed;

				// Suffixes keep increasing until the name matches no user parameter; paramSuffix
				// is never reset, so names stay unique for this instance.
				do
				{
				    newParam = paramPrefix + paramSuffix++;
				    alreadyUsed = false;

					// Verify it doesn't already exist

				    for (int k = 0; k < parameterList.Length; k++)
				    {
					    if (java.lang.String.instancehelper_equals(newParam, parameterList[k]))
					    {
						    alreadyUsed = true; // Parameter name must have already been used
						    break;
					    }
				    }
				}
				while (alreadyUsed);

				return newParam;
			}
		}

		/// <summary>Removes the for update in the sql if present and
		/// add the rowid to the sql statement.
		/// Used at the fetch call.
		///
		/// </summary>
		/// <returns> the new sql fetch string
		/// </returns>
		internal virtual String getRevisedSql()
		{
			// Ensure this is available
			if ((sbyte) sqlKind == OracleSql.UNINITIALIZED)
			{
				computeBasicInfo(parameterSql);
			}

			String revisedSql;
			revisedSql = removeForUpdate(parameterSql);
			revisedSql = addRowid(revisedSql);
			return revisedSql;
		}

		/// <summary> Appends for update, if present to the input StringBuffer.
		///
		/// </summary>
		/// <param name="sBuf">StringBuffer to which to append.
		/// </param>
		/// <returns> void
		/// </returns>
		internal virtual void  appendForUpdate(StringBuffer sBuf)
		{
			if (orderByStartIndex != - 1 && (forUpdateStartIndex == - 1 || forUpdateStartIndex > orderByStartIndex))
			{
				sBuf.append(java.lang.String.instancehelper_substring(originalSql, orderByStartIndex));
			}
			else if (forUpdateStartIndex != - 1)
			{
				sBuf.append(java.lang.String.instancehelper_substring(originalSql, forUpdateStartIndex));
			}
		}

		/// <summary> Converts an integer into a hex string for use in the u'foo\01234bar'
		/// The value is expected to fit in four hex digits.
		/// </summary>
		/// <param name="i">value to convert
		/// </param>
		private String hexUnicode(int i)
		{
			String s = java.lang.Integer.toHexString(i);
			// Pads the hex to four digits. A value needing more than four, which cannot come from
			// a char, raises error 89.
			switch (java.lang.String.instancehelper_length(s))
			{
				case 0: 
					return "\\0000";

				case 1: 
					return "\\000" + s;

				case 2: 
					return "\\00" + s;

				case 3: 
					return "\\0" + s;

				case 4: 
					return "\\" + s;

				default: 

					//take care of errors
					DatabaseError.throwSqlException(89, "Unexpected case in OracleSql.hexUnicode: " + i);
					return "never happen";
			}
		}

		/// <summary> Expands the ncharLiteralLocation array.
		/// </summary>
		/// <param name="newLength">new length.
		/// </param>
		internal virtual void  growNcharLiteralLocation(int newLength)
		{
			int [] newNcharLiteralLocation = new int[newLength];
			IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_4((Array) ncharLiteralLocation, 0, (Array) newNcharLiteralLocation, 0, ncharLiteralLocation.Length);
			ncharLiteralLocation = null;
			ncharLiteralLocation = newNcharLiteralLocation;
		}

		/// <summary> skip the space in the input.
		///
		/// </summary>

		internal virtual void  skipSpace()
		{
			while (i < length && (c = java.lang.String.instancehelper_charAt(odbc_sql, i)) == ' ')
			{
				i++;
			}
		}
		internal String odbc_sql;
		internal int current_argument;
		internal StringBuffer oracle_sql;
		internal StringBuffer token_buffer;
		internal bool isLocate;

		/// <summary> This is the method that parse the ODBC standard and translates it
		/// into ORALCE.
		/// </summary>

		internal virtual void  handleODBC()
		{
			StringBuffer locate_string = null;
			StringBuffer locate_index = null;
			int on_second = 0;

			while (i < length)
			{
				// get current caracter
				c = java.lang.String.instancehelper_charAt(odbc_sql, i);

				// Quoted text is copied verbatim, so '?', '{' and '}' inside a string literal are
				// not rewritten.
				if (in_string)
				{
					// inside a string
					oracle_sql.append(c);				// put caracter in buffer

					if (c == '\'')
					{
						in_string = false;				// end of string
					}

					i++;
				}
				else if (c == '\'')
				{
					// get string start
					if (isLocate)
					{
						if (locate_string == null)
						{
							locate_string = new StringBuffer();
							locate_index = new StringBuffer();
						}

						if (on_second == 0)
						{
							locate_string.append((char) c);
						}
						else
						{
							locate_index.append((char) c);
						}

						i++;
						continue;
					}

					oracle_sql.append(c);
					in_string = true;	// start of a string
					i++;
					first = false;
				}
				else if (c == '{')
				{
					// get command token
					token_buffer.delete(0, token_buffer.length());

					// skip '{'
					i++;

					// skip space
					skipSpace();

					while (i < length)
					{
						c = java.lang.String.instancehelper_charAt(odbc_sql, i);

						if (!java.lang.Character.isJavaLetterOrDigit((char) c) && c != '?')
						{
							break;
						}

						token_buffer.append((char) c);
						i++;
					}

					// The handler consumes the escape body up to its matching '}', which is then
					// checked here.
					handleToken(token_buffer.substring(0, token_buffer.length()));

					c = java.lang.String.instancehelper_charAt(odbc_sql, i);

					if (c != '}')
					{
						String msg = (i) + ": Expecting \"}\" got \"" + c + "\"";
						DatabaseError.throwSqlException(33, msg);
					}

					i++;
				}
				else if (c == '}')
				{
					// get '}'?
					return ;
				}
				else 
				{
					// Write caracter to output buffer
					if (c != ' ' && c != '(' && isLocate)
					{
						if (c == ')')
						{
							// A bare '?' argument becomes the next numbered bind, so numbering
							// follows the output order and not the input order.
							if (java.lang.String.instancehelper_equals(java.lang.String.instancehelper_trim(locate_index.substring(0, locate_index.length())), "?"))
							{
								oracle_sql.append(nextArgument());
							}
							else
							{
								oracle_sql.append(locate_index);
							}

							oracle_sql.append(", ");

							if (java.lang.String.instancehelper_equals(java.lang.String.instancehelper_trim(locate_string.substring(0, locate_string.length())), "?"))
							{
								oracle_sql.append(nextArgument());
							}
							else
							{
								oracle_sql.append(locate_string);
							}

							appendChar(oracle_sql, c);
							isLocate = false;
						}

						if (locate_string == null)
						{
							locate_string = new StringBuffer();
							locate_index = new StringBuffer();
						}

						if (c == ',')
						{
							on_second = 1;
							i++;
							first = false;
							continue;
						}

						if (on_second == 0)
						{
							locate_string.append((char) c);
						}
						else
						{
							locate_index.append((char) c);
						}
					}
					else
					{
						appendChar(oracle_sql, c);
					}

					i++;
					first = false;
				}
			} // end while
		}

		/// <summary> Check the token.
		/// </summary>
		/// <param name="token">the token read.
		/// </param>
		internal virtual void  handleToken(String token)
		{
			//-----------------------------
			//--- ODBC Function parameter

			if (java.lang.String.instancehelper_equalsIgnoreCase(token, "?"))
			{
				handleFunction();
			}

				//-----------------------------
			//--- ODBC call procedure

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "call"))
			{
				handleCall();
			}

				//-----------------------------
			//--- ODBC timestamp format

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "ts"))
			{
				handleTimestamp();
			}

				//-----------------------------
			//--- ODBC time format

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "t"))
			{
				handleTime();
			}

				//-----------------------------
			//--- ODBC date format

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "d"))
			{
				handleDate();
			}

				//-----------------------------
			//--- ODBC escape

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "escape"))
			{
				handleEscape();
			}

				//-----------------------------
			//--- ODBC scalar function

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "fn"))
			{
				handleScalarFunction();
			}

				//-----------------------------
			//--- ODBC outer join

			else if (java.lang.String.instancehelper_equalsIgnoreCase(token, "oj"))
			{
				handleOuterJoin();
			}

						//-----------------------------
			//--- anything else goes here
			else 
			{
				String msg = (i) + ": " + token;
				DatabaseError.throwSqlException(34, msg);
			}
		}

		/// <summary> Handle parameter.
		/// </summary>

		internal virtual String nextArgument()
		{
			// Binds are numbered positionally, ":1", ":2", and so on; parse resets the counter to
			// 1.
			String result = ":" + current_argument;
			current_argument++;
			return result;
		}

		/// <summary> Append a caracter to a string.
		/// </summary>
		/// <param name="sb">the buffer.
		/// </param>
		/// <param name="token">a caracter.
		/// </param>
		internal virtual void  appendChar(StringBuffer sb, char token)
		{
			int c = token;
			if (c == '?')
			{
				sb.append(nextArgument());
			}
			else
			{
				sb.append((char) c);
			}
		}

		/// <summary>Handle ODBC function parameter.
		/// </summary>

		internal virtual void  handleFunction()
		{
			int first = this.first?1:0;

			// A call escape at the very start of the statement is wrapped in an anonymous block. A
			// call escape nested later is emitted bare.
			if (first != 0)
			{
				oracle_sql.append("BEGIN ");
			}

			appendChar(oracle_sql, '?');

			skipSpace();

			String msg;

			if (c != '=')
			{
				msg = (i) + ". Expecting \"=\" got \"" + c + "\"";
				DatabaseError.throwSqlException(33, msg);
			}

			i++;

			skipSpace();

			if (!java.lang.String.instancehelper_startsWith(odbc_sql, "call", i))
			{
				msg = (i) + ". Expecting \"call\"";
				DatabaseError.throwSqlException(33, msg);
			}

			// Skips the four characters of "call" after the startsWith check confirmed them.
			i += 4;

			oracle_sql.append(" := ");

			skipSpace();

			handleODBC();

			if (first != 0)
			{
				oracle_sql.append("; END;");
			}
		}

		/// <summary> Handle procedure call..
		/// </summary>

		internal virtual void  handleCall()
		{
			int first = this.first?1:0;

			if (first != 0)
			{
				oracle_sql.append("BEGIN ");
			}

			skipSpace();

			handleODBC();

			skipSpace();

			if (first != 0)
			{
				oracle_sql.append("; END;");
			}
		}

		/// <summary> Handle timestamp
		/// </summary>

		internal virtual void  handleTimestamp()
		{
			// The V8 form keeps only up to the fractional-second dot and then closes the quote the
			// dot would have cut off. For '2001-02-03 04:05:06.7' it emits TO_DATE ('2001-02-03
			// 04:05:06', ...).
			if (isV8Compatible)
			{
				oracle_sql.append("TO_DATE (");
				skipSpace();
				int truncateMillis = 0;

				while (i < length)
				{
					c = java.lang.String.instancehelper_charAt(odbc_sql, i);

					if (c == '}')
					{
						break;
					}

					if (truncateMillis == 0)
					{
						if (c == '.')
						{
							truncateMillis = 1; // skip ".nnnnn" and put char at very end
						}
						else
						{
							oracle_sql.append(c);
						}
					}

					i++;
				}

				if (truncateMillis != 0)
				{
					oracle_sql.append((char) '\'');
				}

				oracle_sql.append(", 'YYYY-MM-DD HH24:MI:SS')");
			}
			else
			{
				oracle_sql.append("TO_TIMESTAMP (");
				skipSpace();
				handleODBC();
				oracle_sql.append(", 'YYYY-MM-DD HH24:MI:SS.FF')");
			}
		}

		/// <summary> Handle time
		/// </summary>

		internal virtual void  handleTime()
		{
			oracle_sql.append("TO_DATE (");
			skipSpace();
			handleODBC();
			oracle_sql.append(", 'HH24:MI:SS')");
		}

		/// <summary> Handle date
		/// </summary>

		internal virtual void  handleDate()
		{
			oracle_sql.append("TO_DATE (");
			skipSpace();
			handleODBC();
			oracle_sql.append(", 'YYYY-MM-DD')");
		}

		/// <summary> Handle escape
		/// </summary>

		internal virtual void  handleEscape()
		{
			oracle_sql.append("ESCAPE ");
			skipSpace();
			handleODBC();
		}

		/// <summary> Handle scalar function
		/// </summary>

		internal virtual void  handleScalarFunction()
		{
			token_buffer.delete(0, token_buffer.length());
			// skip 'fn'
			i++;

			// skip space
			skipSpace();

			while (i < length)
			{
				c = java.lang.String.instancehelper_charAt(odbc_sql, i);

				if (!java.lang.Character.isJavaLetterOrDigit((char) c) && c != '?')
				{
					break;
				}

				token_buffer.append((char) c);
				i++;
			}

			// The name is interned and upper-cased so the reference comparisons below match the
			// literal constants.
			String functionName = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(token_buffer.substring(0, token_buffer.length())));

			if ((System.Object) functionName == (System.Object) "ABS")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "ACOS")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "ASIN")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "ATAN")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "ATAN2")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "CEILING")
			{
				usingFunctionName("CEIL");
			}
			else if ((System.Object) functionName == (System.Object) "COS")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "COT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "DEGREES")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "EXP")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "FLOOR")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "LOG")
			{
				usingFunctionName("LN");
			}
			else if ((System.Object) functionName == (System.Object) "LOG10")
			{
				// The opening parenthesis is consumed and replaced by this prefix. LOG10(x)
				// becomes LOG ( 10, x), whose closing ')' comes from the input.
				replacingFunctionPrefix("LOG ( 10, ");
			}
			else if ((System.Object) functionName == (System.Object) "MOD")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "PI")
			{
				// PI() becomes the constant in parentheses, and the input supplies the closing
				// ')'.
				replacingFunctionPrefix("( 3.141592653589793238462643383279502884197169399375 ");
			}
			else if ((System.Object) functionName == (System.Object) "POWER")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "RADIANS")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "RAND")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "ROUND")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SIGN")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SIN")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SQRT")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "TAN")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "TRUNCATE")
			{
				usingFunctionName("TRUNC");
			}
			else if ((System.Object) functionName == (System.Object) "ASCII")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "CHAR")
			{
				usingFunctionName("CHR");
			}
			else if ((System.Object) functionName == (System.Object) "CONCAT")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "DIFFERENCE")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "INSERT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "LCASE")
			{
				usingFunctionName("LOWER");
			}
			else if ((System.Object) functionName == (System.Object) "LEFT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "LENGTH")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "LOCATE")
			{
				// This sets the argument-swapping mode in handleODBC, which is cleared at the
				// closing ')'.
				isLocate = true;
				usingFunctionName("INSTR");
			}
			else if ((System.Object) functionName == (System.Object) "LTRIM")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "REPEAT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "REPLACE")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "RIGHT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "RTRIM")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SOUNDEX")
			{
				usingFunctionName(functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SPACE")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SUBSTRING")
			{
				usingFunctionName("SUBSTR");
			}
			else if ((System.Object) functionName == (System.Object) "UCASE")
			{
				usingFunctionName("UPPER");
			}
			else if ((System.Object) functionName == (System.Object) "CURDATE")
			{
				replacingFunctionPrefix("(CURRENT_DATE");
			}
			else if ((System.Object) functionName == (System.Object) "CURTIME")
			{
				replacingFunctionPrefix("(CURRENT_TIMESTAMP");
			}
			else if ((System.Object) functionName == (System.Object) "DAYNAME")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "DAYOFMONTH")
			{
				replacingFunctionPrefix("EXTRACT ( DAY FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "DAYOFWEEK")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "DAYOFYEAR")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "HOUR")
			{
				replacingFunctionPrefix("EXTRACT ( HOUR FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "MINUTE")
			{
				replacingFunctionPrefix("EXTRACT ( MINUTE FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "MONTH")
			{
				replacingFunctionPrefix("EXTRACT ( MONTH FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "MONTHNAME")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "NOW")
			{
				replacingFunctionPrefix("(CURRENT_TIMESTAMP");
			}
			else if ((System.Object) functionName == (System.Object) "QUARTER")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "SECOND")
			{
				replacingFunctionPrefix("EXTRACT ( SECOND FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "TIMESTAMPADD")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "TIMESTAMPDIFF")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "WEEK")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "YEAR")
			{
				replacingFunctionPrefix("EXTRACT ( YEAR FROM ");
			}
			else if ((System.Object) functionName == (System.Object) "DATABASE")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "IFNULL")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else if ((System.Object) functionName == (System.Object) "USER")
			{
				replacingFunctionPrefix("(USER");
			}
			else if ((System.Object) functionName == (System.Object) "CONVERT")
			{
				DatabaseError.throwSqlException(34, functionName);
			}
			else
			{
				DatabaseError.throwSqlException(34, functionName);
			}
		}

		/// <summary> Handle outer join
		/// </summary>

		internal virtual void  handleOuterJoin()
		{
			oracle_sql.append(" ( ");
			skipSpace();
			handleODBC();
			oracle_sql.append(" ) ");
		}

		/// <summary> Using function name.
		/// </summary>

		internal virtual void  usingFunctionName(String functionName)
		{
			oracle_sql.append(functionName);
			skipSpace();
			handleODBC();
		}

		/// <summary> Replacing function prefix.
		/// </summary>

		internal virtual void  replacingFunctionPrefix(String functionPrefix)
		{
			skipSpace();

			// The prefix forms all embed their own opening parenthesis, so the input must start
			// with '('.
			if (i >= length || ((c = java.lang.String.instancehelper_charAt(odbc_sql, i)) != '('))
			{
				DatabaseError.throwSqlException(33);
			}

			i++;
			oracle_sql.append(functionPrefix);
			skipSpace();
			handleODBC();
		}
		internal int i;
		internal int length;
		internal char c;
		internal bool first;
		internal bool in_string;

		/// <summary> Generate an INSERT SQL text for an updatable result set..
		///
		/// </summary>
		/// <returns> INSERT sql statement
		/// </returns>

		internal virtual String getInsertSqlForUpdatableResultSet(UpdatableResultSet urs)
		{
			String originalSql = getOriginalSql();
			// With positional '?' binds and no names, the generated SQL uses '?' as well.
			// Otherwise it uses ":rowidN" names, which must not clash with the user's names.
			int needEscapeProcessing = generatedSqlNeedEscapeProcessing()?1:0;

			if (stringBufferForScrollableStatement == null)
			{
				stringBufferForScrollableStatement = new StringBuffer(java.lang.String.instancehelper_length(originalSql) + 100);
			}
			else
			{
				stringBufferForScrollableStatement.delete(0, stringBufferForScrollableStatement.length());
			}

			stringBufferForScrollableStatement.append("insert into (");
			stringBufferForScrollableStatement.append(removeForUpdate(originalSql));
			stringBufferForScrollableStatement.append(") values ( ");

			// Starts at 1: the values cover column count minus one columns, skipping one column,
			// which fits the rowid column added to the select list.
			for (int i = 1; i < urs.getColumnCount(); i++)
			{
				if (i != 1)
				{
					stringBufferForScrollableStatement.append(", ");
				}

				if (needEscapeProcessing != 0)
				{
					stringBufferForScrollableStatement.append("?");
				}
				else
				{
					stringBufferForScrollableStatement.append(":" + generateParameterName());
				}
			} // end of for ()

			stringBufferForScrollableStatement.append(")");

			return stringBufferForScrollableStatement.substring(0, stringBufferForScrollableStatement.length());
		}
		internal StringBuffer stringBufferForScrollableStatement;

		/// <summary> Generate sql for fetching rows from a scrollable resultSet..(Explicit RowID)
		///
		/// </summary>
		/// <param name="numberRows">number of rows to be fetched
		/// </param>
		/// <returns> sql statement
		/// </returns>

		internal virtual String getRefetchSqlForScrollableResultSet(ScrollableResultSet scrollableRs, int numberRows)
		{
			String revisedSql = getRevisedSql();
			int needEscapeProcessing = generatedSqlNeedEscapeProcessing()?1:0;

			if (stringBufferForScrollableStatement == null)
			{
				stringBufferForScrollableStatement = new StringBuffer(java.lang.String.instancehelper_length(revisedSql) + 100);
			}
			else
			{
				stringBufferForScrollableStatement.delete(0, stringBufferForScrollableStatement.length());
			}

			stringBufferForScrollableStatement.append(revisedSql);

			// The rowid filter is joined with AND when the statement already has a WHERE clause,
			// otherwise it opens one. It is appended after getRevisedSql has dropped the trailing
			// ORDER BY or FOR UPDATE, and appendForUpdate restores that text afterward.
			if (whereStartIndex == - 1)
			{
				stringBufferForScrollableStatement.append(needEscapeProcessing == 0?" WHERE ( ROWID = :" + generateParameterName():" WHERE ( ROWID = ?");
			}
			else
			{
				stringBufferForScrollableStatement.append(needEscapeProcessing == 0?" AND ( ROWID = :" + generateParameterName():" AND ( ROWID = ?");
			}

			// With N rows the filter reads "( ROWID = x OR ROWID = y ... )", one term per row. For
			// N = 3 that is one term plus two OR terms.
			for (int i = 0; i < numberRows - 1; i++)
			{
				if (needEscapeProcessing != 0)
				{
					stringBufferForScrollableStatement.append(" OR ROWID = ?");
				}
				else
				{
					stringBufferForScrollableStatement.append(" OR ROWID = :" + generateParameterName());
				}
			}

			stringBufferForScrollableStatement.append(" ) ");

			appendForUpdate(stringBufferForScrollableStatement);

			return stringBufferForScrollableStatement.substring(0, stringBufferForScrollableStatement.length());
		}

		/// <summary> Generate an Update SQL text for an updatable result set
		///
		/// </summary>
		/// <returns> UPDATE sql statement
		/// </returns>

		internal virtual String getUpdateSqlForUpdatableResultSet(UpdatableResultSet urs, int numUpdates, System.Object[] updatedColumnValues, int[] updatedColumnIndexes)
		{
			String revisedSql = getRevisedSql();
			int needEscapeProcessing = generatedSqlNeedEscapeProcessing()?1:0;

			if (stringBufferForScrollableStatement == null)
			{
				stringBufferForScrollableStatement = new StringBuffer(java.lang.String.instancehelper_length(revisedSql) + 100);
			}
			else
			{
				stringBufferForScrollableStatement.delete(0, stringBufferForScrollableStatement.length());
			}

			stringBufferForScrollableStatement.append("update (");
			stringBufferForScrollableStatement.append(revisedSql);
			stringBufferForScrollableStatement.append(") set ");

			// With null values, no SET items are written and the statement reads "set  WHERE".
			if (updatedColumnValues != null)
			{
				for (int i = 0; i < numUpdates; i++)
				{
					if (i > 0)
					{
						stringBufferForScrollableStatement.append(", ");
					}

					// updatedColumnIndexes are 0-based, and the metadata column numbers are
					// 1-based.
					stringBufferForScrollableStatement.append(urs.getInternalMetadata().getColumnName(updatedColumnIndexes[i] + 1));

					if (needEscapeProcessing != 0)
					{
						stringBufferForScrollableStatement.append(" = ?");
					}
					else
					{
						stringBufferForScrollableStatement.append(" = :" + generateParameterName());
					}
				}
			}

			stringBufferForScrollableStatement.append(" WHERE ");

			if (needEscapeProcessing != 0)
			{
				stringBufferForScrollableStatement.append(" ROWID = ?");
			}
			else
			{
				stringBufferForScrollableStatement.append(" ROWID = :" + generateParameterName());
			}

			return stringBufferForScrollableStatement.substring(0, stringBufferForScrollableStatement.length());
		}

		/// <summary> Generate a DELETE SQL text for an updatable result set.
		///
		/// </summary>
		/// <returns> DELETE sql statement
		/// </returns>

		internal virtual String getDeleteSqlForUpdatableResultSet(UpdatableResultSet urs)
		{
			String revisedSql = getRevisedSql();
			int needEscapeProcessing = generatedSqlNeedEscapeProcessing()?1:0;

			if (stringBufferForScrollableStatement == null)
			{
				stringBufferForScrollableStatement = new StringBuffer(java.lang.String.instancehelper_length(revisedSql) + 100);
			}
			else
			{
				stringBufferForScrollableStatement.delete(0, stringBufferForScrollableStatement.length());
			}

			stringBufferForScrollableStatement.append("delete from (");
			stringBufferForScrollableStatement.append(revisedSql);
			stringBufferForScrollableStatement.append(") where ");

			if (needEscapeProcessing != 0)
			{
				stringBufferForScrollableStatement.append(" ROWID = ?");
			}
			else
			{
				stringBufferForScrollableStatement.append(" ROWID = :" + generateParameterName());
			}

			return stringBufferForScrollableStatement.substring(0, stringBufferForScrollableStatement.length());
		}

		/// <summary> Get the ASCII bytes of the SQL string.
		///
		/// @return the ASCII bytes
		/// </summary>

		internal virtual byte[] getSqlBytes(bool processEscapes, bool convertNcharLiterals)
		{
			// convert from int to bool
			int processEscapesInt = processEscapes?1:0;
			int convertNcharLiteralsInt = convertNcharLiterals?1:0;

			// The bytes are rebuilt when either flag differs from the flags of the last build,
			// because getSql would return different text.
			if (sqlBytes == null || processEscapesInt != (currentProcessEscapes?1:0) || convertNcharLiteralsInt != (currentConvertNcharLiterals?1:0))
			{
				sqlBytes = conversion.StringToCharBytes(getSql((processEscapesInt != 0), (convertNcharLiteralsInt != 0)));
			}

			return sqlBytes;
		}

		public override String toString()
		{
			return (parameterSql != null)?parameterSql:"null";
		}

		/// <summary> Debug main testing stuff.
		///
		/// </summary>
		/// <param name="strarr">arguments
		/// </param>

		public static void  main(String[] strarr)
		{
			String[] sqlKindNames = new String[]{"IS_UNINITIALIZED", "IS_SELECT", "IS_PLSQL_BLOCK", "IS_DML", "IS_OTHER", "IS_CALL_BLOCK"};

			try
			{
				OracleSql parser = new OracleSql(null);

				bool processEscapes = java.lang.String.instancehelper_equals(strarr[0], "true");
				bool convertNcharLiterals = java.lang.String.instancehelper_equals(strarr[1], "true");

				parser.initialize(strarr[2]);

				String sql = parser.getSql(processEscapes, convertNcharLiterals);

				// sqlKind is shifted by one, so the uninitialized value -1 maps to index 0 of the
				// name table.
				java.lang.System.@out.println(sqlKindNames[(sbyte) parser.sqlKind + 1] + ", " + parser.parameterCount);

				String[] temp = parser.getParameterList();

				if (temp == EMPTY_LIST)
				{
					java.lang.System.@out.println("parameterList is empty");
				}
				else
				{
					for (int i = 0; i < temp.Length; i++)
					{
						java.lang.System.@out.println("parameterList[" + i + "] = " + temp[i]);
					}
				}

				// Slots 0 and len-pairs only means no literals were found; real literal ranges sit
				// at the odd indexes.
				if (parser.lastNcharLiteralLocation == 2)
				{
					java.lang.System.@out.println("No NCHAR literals");
				}
				else
				{
					java.lang.System.@out.println("NCHAR Literals");
					for (int i = 1; i < parser.lastNcharLiteralLocation - 1; i += 2)
					{
						java.lang.System.@out.println(java.lang.String.instancehelper_substring(sql, parser.ncharLiteralLocation[i], parser.ncharLiteralLocation[i + 1]));
					}
				}

				java.lang.System.@out.println("Keywords");

				if (parser.selectEndIndex == - 1)
				{
					java.lang.System.@out.println("no select");
				}
				else
				{
					java.lang.System.@out.println("'" + java.lang.String.instancehelper_substring(sql, parser.selectEndIndex - 6, parser.selectEndIndex) + "'");
				}

				if (parser.orderByStartIndex == - 1)
				{
					java.lang.System.@out.println("no order by");
				}
				else
				{
					java.lang.System.@out.println("'" + java.lang.String.instancehelper_substring(sql, parser.orderByStartIndex, parser.orderByEndIndex) + "'");
				}

				if (parser.whereStartIndex == - 1)
				{
					java.lang.System.@out.println("no where");
				}
				else
				{
					java.lang.System.@out.println("'" + java.lang.String.instancehelper_substring(sql, parser.whereStartIndex, parser.whereEndIndex) + "'");
				}

				if (parser.forUpdateStartIndex == - 1)
				{
					java.lang.System.@out.println("no for update");
				}
				else
				{
					java.lang.System.@out.println("'" + java.lang.String.instancehelper_substring(sql, parser.forUpdateStartIndex, parser.forUpdateEndIndex) + "'");
				}

				java.lang.System.@out.println("\"" + sql + "\"");
				java.lang.System.@out.println("\"" + parser.getRevisedSql() + "\"");
			}
			catch (Exception ex)
			{
				java.lang.Exception e = IKVM.Runtime.ByteCodeHelper.MapException<java.lang.Exception>(ex, IKVM.Runtime.ByteCodeHelper.MapFlags.None);
				if (e == null)
				{
					throw;
				}
				java.lang.Throwable.instancehelper_printStackTrace(e, java.lang.System.@out);
			}
		}

		static OracleSql()
		{
			EMPTY_LIST = new String[0];
			// The state tables are shared by all instances and are only read, indexed
			// [state][character class].
			TRANSITION = OracleSqlReadOnly.TRANSITION;
			ACTION = OracleSqlReadOnly.ACTION;
		}
	}
}
