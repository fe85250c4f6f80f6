/*
 * Rebuilds a web rowset from its XML form as a SAX handler. startElement, characters and
 * endElement drive a small state machine: the state picks the properties, metadata or data
 * section, and the tag picks the element inside it. Text is gathered per element and applied when
 * the element ends, converted to the type that the property, metadata field or column needs.
 * Metadata must be complete and installed before the data section, because each column value is
 * converted by the column type read back from that metadata. Each row is built on the insert row,
 * inserted, stepped onto with next(), adjusted by its kind, and then given any queued updateValue
 * entries.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.jdbc.rowset
{
	/// <summary>
	/// One instance serves one parse: keyCols and readReadOnlyValue are set up by the constructor
	/// and are not reset between documents.
	/// </summary>
	internal class OracleWebRowSetXmlReaderContHandler : global::org.xml.sax.helpers.DefaultHandler
	{
		/// <summary>
		/// The rowset being filled. The constructor requires an OracleWebRowSet, and many calls
		/// cast it further to OracleCachedRowSet.
		/// </summary>
		private OracleWebRowSet wrset;

		/// <summary>
		/// Built when column-count ends and filled by one setter per element. It is installed on
		/// the rowset only when the metadata section ends.
		/// </summary>
		private global::javax.sql.RowSetMetaData rsetMetaData;

		/// <summary>
		/// Queue of pending updateValue entries, each an object[2] of boxed column index and text.
		/// applyUpdates drains it when a row element ends.
		/// </summary>
		private global::java.util.Vector updatesToRowSet;

		/// <summary>
		/// Text of each key-columns/column element, in document order. It is created lazily and
		/// never cleared, so it stays null when no key columns were read.
		/// </summary>
		private global::java.util.Vector keyCols;

		/// <summary>
		/// Text gathered for the open columnValue element. A data null element sets it to null, and
		/// C# concatenation then treats that null as empty.
		/// </summary>
		private string columnValue;

		private string propertyValue;

		private string metadataValue;

		/// <summary>
		/// Raised by any null element and read by the property, metadata and column setters. It is
		/// cleared when the enclosing value is applied.
		/// </summary>
		private bool isNullValue;

		/// <summary>
		/// 1-based column position shared by metadata and data. It is reset to 0 at column-count
		/// and at each row start, then advanced once per column-index or columnValue element.
		/// </summary>
		private int columnIndex;

		/// <summary>
		/// Name-to-tag lookups. A name's position in its array is its tag, so those arrays must
		/// stay in the order of the matching _TAG constants.
		/// </summary>
		private global::java.util.Hashtable propertyNameTagMap;

		private global::java.util.Hashtable metadataNameTagMap;

		private global::java.util.Hashtable dataNameTagMap;

		protected internal const string WEBROWSET_ELEMENT_NAME = "webRowSet";

		protected internal const string PROPERTIES_ELEMENT_NAME = "properties";

		protected internal const string METADATA_ELEMENT_NAME = "metadata";

		protected internal const string DATA_ELEMENT_NAME = "data";

		/// <summary>
		/// Current section: 0 initial, 1 properties, 2 metadata, 3 data. Only startElement in state
		/// 0 enters a section, and endElement of the section name returns to 0.
		/// </summary>
		private int state;

		private const int INITIAL_STATE = 0;

		private const int PROPERTIES_STATE = 1;

		private const int METADATA_STATE = 2;

		private const int DATA_STATE = 3;

		/// <summary>
		/// Tag of the element whose text is being collected, or -1 after a value has been applied.
		/// Null elements leave it unchanged, so their null still reaches the enclosing element's
		/// setter.
		/// </summary>
		private int tag;

		private const int NO_TAG = -1;

		private string[] propertyNames;

		/// <summary>
		/// Collected from the read-only property but applied only in endDocument.
		/// </summary>
		private bool readReadOnlyValue;

		private const int PROPERTY_COMMAND_TAG = 0;

		private const int PROPERTY_CONCURRENCY_TAG = 1;

		private const int PROPERTY_DATASOURCETAG = 2;

		private const int PROPERTY_ESCAPEPROCESSING_TAG = 3;

		private const int PROPERTY_FETCHDIRECTION_TAG = 4;

		private const int PROPERTY_FETCHSIZE_TAG = 5;

		private const int PROPERTY_ISOLATIONLEVEL_TAG = 6;

		private const int PROPERTY_KEYCOLUMNS_TAG = 7;

		private const int PROPERTY_MAP_TAG = 8;

		private const int PROPERTY_MAXFIELDSIZE_TAG = 9;

		private const int PROPERTY_MAXROWS_TAG = 10;

		private const int PROPERTY_QUERYTIMEOUT_TAG = 11;

		private const int PROPERTY_READONLY_TAG = 12;

		private const int PROPERTY_ROWSETTYPE_TAG = 13;

		private const int PROPERTY_SHOWDELETED_TAG = 14;

		private const int PROPERTY_TABLENAME_TAG = 15;

		private const int PROPERTY_URL_TAG = 16;

		private const int PROPERTY_SYNCPROVIDER_TAG = 17;

		private const int PROPERTY_NULL_TAG = 18;

		private const int PROPERTY_COLUMN_TAG = 19;

		private const int PROPERTY_TYPE_TAG = 20;

		private const int PROPERTY_CLASS_TAG = 21;

		private const int PROPERTY_SYNCPROVIDERNAME_TAG = 22;

		private const int PROPERTY_SYNCPROVIDERVENDOR_TAG = 23;

		private const int PROPERTY_SYNCPROVIDERVERSION_TAG = 24;

		private const int PROPERTY_SYNCPROVIDERGRADE_TAG = 25;

		private const int PROPERTY_DATASOURCELOCK_TAG = 26;

		private string[] metadataNames;

		private const int METADATA_COLUMNCOUNT_TAG = 0;

		private const int METADATA_COLUMNDEFINITION_TAG = 1;

		private const int METADATA_COLUMNINDEX_TAG = 2;

		private const int METADATA_AUTOINCREMENT_TAG = 3;

		private const int METADATA_CASESENSITIVE_TAG = 4;

		private const int METADATA_CURRENCY_TAG = 5;

		private const int METADATA_NULLABLE_TAG = 6;

		private const int METADATA_SIGNED_TAG = 7;

		private const int METADATA_SEARCHABLE_TAG = 8;

		private const int METADATA_COLUMNDISPLAYSIZE_TAG = 9;

		private const int METADATA_COLUMNLABEL_TAG = 10;

		private const int METADATA_COLUMNNAME_TAG = 11;

		private const int METADATA_SCHEMANAME_TAG = 12;

		private const int METADATA_COLUMNPRECISION_TAG = 13;

		private const int METADATA_COLUMNSCALE_TAG = 14;

		private const int METADATA_TABLENAME_TAG = 15;

		private const int METADATA_CATALOGNAME_TAG = 16;

		private const int METADATA_COLUMNTYPE_TAG = 17;

		private const int METADATA_COLUMNTYPENAME_TAG = 18;

		private const int METADATA_NULL_TAG = 19;

		private string[] dataNames;

		private const int DATA_CURRENTROW_TAG = 0;

		private const int DATA_INSERTROW_TAG = 1;

		private const int DATA_DELETEROW_TAG = 2;

		private const int DATA_MODIFYROW_TAG = 3;

		private const int DATA_COLUMNVALUE_TAG = 4;

		private const int DATA_UPDATEVALUE_TAG = 5;

		private const int DATA_NULL_TAG = 6;

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void initialize()
		{
			// Capacities 30, 30 and 10 exceed the 27, 20 and 7 names in the three tables.
			propertyNameTagMap = new global::java.util.Hashtable(30);
			int count = propertyNames.Length;
			for (int i = 0; i < count; i++)
			{
				// The boxed index i is the tag. startElement and endElement unwrap lookups without
				// a null check, so every element name inside a section must be in that section's
				// table.
				propertyNameTagMap.put(propertyNames[i], new global::java.lang.Integer(i));
			}
			metadataNameTagMap = new global::java.util.Hashtable(30);
			count = metadataNames.Length;
			for (int i = 0; i < count; i++)
			{
				metadataNameTagMap.put(metadataNames[i], new global::java.lang.Integer(i));
			}
			dataNameTagMap = new global::java.util.Hashtable(10);
			count = dataNames.Length;
			for (int i = 0; i < count; i++)
			{
				dataNameTagMap.put(dataNames[i], new global::java.lang.Integer(i));
			}
			// Starting values before any callback; the constructor must fill the name arrays
			// before this runs.
			updatesToRowSet = new global::java.util.Vector();
			columnValue = "";
			propertyValue = "";
			metadataValue = "";
			isNullValue = false;
			columnIndex = 0;
			readReadOnlyValue = false;
		}

		/// <summary>
		/// Character text is stored according to the section. Properties and metadata collect all
		/// chunks of the element's text, to be applied at the end tag. In the data section, text is
		/// routed by the current tag.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "org.xml.sax.SAXException" })]
		protected internal virtual void processElement(string data)
		{
			try
			{
				// In state 0 text is discarded, such as whitespace between sections.
				switch (getState())
				{
				case 1:
					// Text is appended, not assigned. startElement reset the value to "", so
					// whitespace before a child element is dropped.
					propertyValue += data;
					break;
				case 2:
					metadataValue += data;
					break;
				case 3:
					setDataValue(data);
					break;
				}
			}
			catch (global::java.sql.SQLException ex)
			{
				string message = new global::java.lang.StringBuffer().append("processElement: ").append(ex.getMessage())
					.toString();
				throw new global::org.xml.sax.SAXException(message);
			}
		}

		private int getState()
		{
			return state;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void setPropertyValue(string data)
		{
			// The null flag comes from a null child element; in that case data is null too.
			bool isNull = getNullValue();
			// Tag -1, set after each value is applied, matches no case, so a second call at the
			// end of the enclosing element does nothing. Trace for <command><null/></command>: the
			// null end applies setCommand(null) under tag 0, and the command end then finds tag
			// -1. Tags with no case, such as map or data-source-lock, are read and discarded.
			switch (getTag())
			{
			case 0:
				if (isNull)
				{
					((OracleCachedRowSet)wrset).setCommand(null);
				}
				else
				{
					((OracleCachedRowSet)wrset).setCommand(data);
				}
				break;
			case 1:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setConcurrency(getIntegerValue(data));
				break;
			case 2:
				if (isNull)
				{
					((OracleCachedRowSet)wrset).setDataSourceName(null);
				}
				else
				{
					((OracleCachedRowSet)wrset).setDataSourceName(data);
				}
				break;
			case 3:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setEscapeProcessing(getBooleanValue(data));
				break;
			case 4:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				// 1005 is ResultSet.TYPE_SCROLL_SENSITIVE, and fetch-direction is skipped for that
				// type. The type is read as set so far, so the order of rowset-type and
				// fetch-direction in the document decides the result.
				int type = ((OracleCachedRowSet)wrset).getType();
				if (type != 1005)
				{
					((OracleCachedRowSet)wrset).setFetchDirection(getIntegerValue(data));
				}
				break;
			case 5:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setFetchSize(getIntegerValue(data));
				break;
			case 6:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setTransactionIsolation(getIntegerValue(data));
				break;
			case 19:
				// Each column element under key-columns adds its text here; endElement of
				// key-columns parses the list into ints.
				if (keyCols == null)
				{
					keyCols = new global::java.util.Vector();
				}
				keyCols.add(data);
				break;
			case 9:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setMaxFieldSize(getIntegerValue(data));
				break;
			case 10:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setMaxRows(getIntegerValue(data));
				break;
			case 11:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setQueryTimeout(getIntegerValue(data));
				break;
			case 12:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				// Only stored here; endDocument applies it.
				readReadOnlyValue = getBooleanValue(data);
				break;
			case 13:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setType(getIntegerValue(data));
				break;
			case 14:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable property");
				}
				((OracleCachedRowSet)wrset).setShowDeleted(getBooleanValue(data));
				break;
			case 15:
				if (isNull)
				{
					wrset.setTableName(null);
				}
				else
				{
					wrset.setTableName(data);
				}
				break;
			case 16:
				if (isNull)
				{
					((OracleCachedRowSet)wrset).setUrl(null);
				}
				else
				{
					((OracleCachedRowSet)wrset).setUrl(data);
				}
				break;
			// The sync-provider-name element selects the provider; sync-provider itself (tag 17)
			// has no case.
			case 22:
				if (isNull)
				{
					wrset.setSyncProvider(null);
				}
				else
				{
					wrset.setSyncProvider(data);
				}
				break;
			}
		}

		protected internal virtual void setNullValue(bool nullValue)
		{
			isNullValue = nullValue;
		}

		private void setTag(int new_tag)
		{
			tag = new_tag;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void setMetaDataValue(string data)
		{
			bool isNull = getNullValue();
			switch (getTag())
			{
			// column-count must come first in the section. It creates rsetMetaData, which every
			// later case writes into, and it resets columnIndex.
			case 0:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				int columnCount = getIntegerValue(data);
				rsetMetaData = new OracleRowSetMetaData(columnCount);
				columnIndex = 0;
				break;
			// The text of column-index is ignored and the index is counted by occurrence. For
			// example, the second column-index element selects column 2 whatever it contains.
			case 2:
				columnIndex++;
				break;
			case 3:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				// This and the following setters write to whichever column the last column-index
				// element chose.
				rsetMetaData.setAutoIncrement(columnIndex, getBooleanValue(data));
				break;
			case 4:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setCaseSensitive(columnIndex, getBooleanValue(data));
				break;
			case 5:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setCurrency(columnIndex, getBooleanValue(data));
				break;
			case 6:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				// Integer fields use Integer.parseInt. Malformed text throws
				// NumberFormatException, which is not an SQLException and so is not wrapped by the
				// callers.
				rsetMetaData.setNullable(columnIndex, getIntegerValue(data));
				break;
			case 7:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setSigned(columnIndex, getBooleanValue(data));
				break;
			case 8:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setSearchable(columnIndex, getBooleanValue(data));
				break;
			case 9:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setColumnDisplaySize(columnIndex, getIntegerValue(data));
				break;
			case 10:
				if (isNull)
				{
					rsetMetaData.setColumnLabel(columnIndex, null);
				}
				else
				{
					rsetMetaData.setColumnLabel(columnIndex, data);
				}
				break;
			case 11:
				if (isNull)
				{
					rsetMetaData.setColumnName(columnIndex, null);
				}
				else
				{
					rsetMetaData.setColumnName(columnIndex, data);
				}
				break;
			case 12:
				if (isNull)
				{
					rsetMetaData.setSchemaName(columnIndex, null);
				}
				else
				{
					rsetMetaData.setSchemaName(columnIndex, data);
				}
				break;
			case 13:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setPrecision(columnIndex, getIntegerValue(data));
				break;
			case 14:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setScale(columnIndex, getIntegerValue(data));
				break;
			case 15:
				if (isNull)
				{
					rsetMetaData.setTableName(columnIndex, null);
				}
				else
				{
					rsetMetaData.setTableName(columnIndex, data);
				}
				break;
			case 16:
				if (isNull)
				{
					rsetMetaData.setCatalogName(columnIndex, null);
				}
				else
				{
					rsetMetaData.setCatalogName(columnIndex, data);
				}
				break;
			case 17:
				if (isNull)
				{
					throw new global::java.sql.SQLException("Bad value; non-nullable metadata");
				}
				rsetMetaData.setColumnType(columnIndex, getIntegerValue(data));
				break;
			case 18:
				if (isNull)
				{
					rsetMetaData.setColumnTypeName(columnIndex, null);
				}
				else
				{
					rsetMetaData.setColumnTypeName(columnIndex, data);
				}
				break;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void insertValue(string data)
		{
			// A null element or null text writes SQL NULL before any parsing.
			if (getNullValue() || data == null)
			{
				wrset.updateNull(columnIndex);
				return;
			}
			// The type comes from the metadata installed at the end of the metadata section, so
			// data must follow metadata. The codes are java.sql.Types values: -7 BIT, -5 BIGINT,
			// -4/-3/-2 binary kinds, -1/1/12 character kinds, 2/3 NUMERIC and DECIMAL, 4 INTEGER,
			// 5 SMALLINT, 6/7 FLOAT and REAL, 8 DOUBLE, 91 DATE, 92 TIME, 93 TIMESTAMP, 2004 BLOB,
			// 2005 CLOB.
			int columnType = ((OracleCachedRowSet)wrset).getMetaData().getColumnType(columnIndex);
			switch (columnType)
			{
			// BIT is parsed with Byte.parseByte, so its text must be a number such as "1".
			case -7:
				wrset.updateByte(columnIndex, getByteValue(data));
				return;
			case -5:
				wrset.updateLong(columnIndex, getLongValue(data));
				return;
			case -4:
			case -3:
			case -2:
				wrset.updateBytes(columnIndex, getBinaryValue(data));
				return;
			case -1:
			case 1:
			case 12:
				wrset.updateString(columnIndex, getStringValue(data));
				return;
			case 2:
			case 3:
				// NUMERIC and DECIMAL go through updateObject with a BigDecimal, which keeps the
				// text's digits exactly; "12.50" keeps scale 2.
				wrset.updateObject(columnIndex, getBigDecimalValue(data));
				return;
			case 4:
				wrset.updateInt(columnIndex, getIntegerValue(data));
				return;
			case 5:
				wrset.updateShort(columnIndex, getShortValue(data));
				return;
			case 6:
			case 7:
				wrset.updateFloat(columnIndex, getFloatValue(data));
				return;
			case 8:
				wrset.updateDouble(columnIndex, getDoubleValue(data));
				return;
			// DATE, TIME and TIMESTAMP text is read as milliseconds since the epoch, not as a
			// formatted date; "0" gives the epoch instant.
			case 91:
				wrset.updateDate(columnIndex, getDateValue(data));
				return;
			case 92:
				wrset.updateTime(columnIndex, getTimeValue(data));
				return;
			case 93:
				wrset.updateTimestamp(columnIndex, getTimestampValue(data));
				return;
			case 2004:
				wrset.updateBlob(columnIndex, getBlobValue(data));
				return;
			case 2005:
				wrset.updateClob(columnIndex, getClobValue(data));
				return;
			}
			// Any other type code ends in an SQLException that names the code.
			string message = new global::java.lang.StringBuffer().append("The type ").append(columnType).append(" is not supported currently.")
				.toString();
			throw new global::java.sql.SQLException(message);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "org.xml.sax.SAXException" })]
		private void applyUpdates()
		{
			// With nothing queued, updateRow is not called.
			if (updatesToRowSet.size() > 0)
			{
				try
				{
					global::java.util.Iterator iterator = updatesToRowSet.iterator();
					while (iterator.hasNext())
					{
						object[] update = (object[])iterator.next();
						// Each entry overwrites the shared columnIndex, so after the loop it holds
						// the last queued column.
						columnIndex = ((global::java.lang.Integer)update[0]).intValue();
						insertValue((string)update[1]);
					}
					// Writes the queued values into the row the cursor is on, which endElement
					// reached with next().
					wrset.updateRow();
				}
				catch (global::java.sql.SQLException ex)
				{
					string message = new global::java.lang.StringBuffer().append("Error updating row: ").append(ex.getMessage())
						.toString();
					throw new global::org.xml.sax.SAXException(message);
				}
				// Cleared only on success; after an SQLException the queue still holds its
				// entries.
				updatesToRowSet.removeAllElements();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "org.xml.sax.SAXException" })]
		private void setState(string data)
		{
			// Called only from startElement while in state 0. Names other than the four section
			// names leave the state unchanged.
			if (data.Equals(WEBROWSET_ELEMENT_NAME))
			{
				state = 0;
			}
			else if (data.Equals(PROPERTIES_ELEMENT_NAME))
			{
				if (state != 1)
				{
					state = 1;
				}
				else
				{
					state = 0;
				}
			}
			else if (data.Equals(METADATA_ELEMENT_NAME))
			{
				if (state != 2)
				{
					state = 2;
				}
				else
				{
					state = 0;
				}
			}
			else if (data.Equals(DATA_ELEMENT_NAME))
			{
				if (state != 3)
				{
					state = 3;
				}
				else
				{
					state = 0;
				}
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void setDataValue(string data)
		{
			// Only columnValue (4) and updateValue (5) collect text; row elements and tag -1 drop
			// it.
			switch (getTag())
			{
			case 4:
			{
				columnValue += data;
				break;
			}
			case 5:
			{
				// A later chunk of the same updateValue carries the same column index and is
				// joined to the queued text.
				object[] last = updatesToRowSet.isEmpty() ? null : (object[])updatesToRowSet.lastElement();
				if (last != null && ((global::java.lang.Integer)last[0]).intValue() == columnIndex)
				{
					last[1] = (string)last[1] + data;
					break;
				}
				object[] update = new object[2];
				// updateValue does not advance columnIndex, so it records the index of the last
				// columnValue. An updateValue after a row's second columnValue targets column 2.
				update[0] = new global::java.lang.Integer(columnIndex);
				update[1] = data;
				updatesToRowSet.add(update);
				break;
			}
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private long getLongValue(string data)
		{
			return global::java.lang.Long.parseLong(data);
		}

		private bool getNullValue()
		{
			return isNullValue;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private byte getByteValue(string data)
		{
			return global::java.lang.Byte.parseByte(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private short getShortValue(string data)
		{
			return global::java.lang.Short.parseShort(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private int getIntegerValue(string data)
		{
			return global::java.lang.Integer.parseInt(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private float getFloatValue(string data)
		{
			return global::java.lang.Float.parseFloat(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private double getDoubleValue(string data)
		{
			return global::java.lang.Double.parseDouble(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.math.BigDecimal getBigDecimalValue(string data)
		{
			return new global::java.math.BigDecimal(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private byte[] getBinaryValue(string data)
		{
			// Binary columns store the raw bytes of the text as String.getBytes gives them, with
			// no hex or Base64 decoding.
			return global::java.lang.String.instancehelper_getBytes(data);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.sql.Date getDateValue(string data)
		{
			return new global::java.sql.Date(getLongValue(data));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.sql.Time getTimeValue(string data)
		{
			return new global::java.sql.Time(getLongValue(data));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.sql.Timestamp getTimestampValue(string data)
		{
			return new global::java.sql.Timestamp(getLongValue(data));
		}

		private string getStringValue(string data)
		{
			return data;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.sql.Blob getBlobValue(string data)
		{
			// Same byte conversion as binary columns, wrapped as a serial Blob.
			return new OracleSerialBlob(global::java.lang.String.instancehelper_getBytes(data));
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private global::java.sql.Clob getClobValue(string data)
		{
			// The Clob holds the text's characters as they are.
			return new OracleSerialClob(data.ToCharArray());
		}

		private int getTag()
		{
			return tag;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private bool getBooleanValue(string data)
		{
			// Boolean(String) is true only for "true" in any letter case. Any other text,
			// including "1" or "yes", gives false.
			return new global::java.lang.Boolean(data).booleanValue();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleWebRowSetXmlReaderContHandler(global::javax.sql.RowSet rset)
		{
			// Positions here are the tag values; for example, "read-only" at position 12 matches
			// PROPERTY_READONLY_TAG.
			propertyNames = new string[]
			{
				"command", "concurrency", "datasource", "escape-processing", "fetch-direction", "fetch-size", "isolation-level", "key-columns", "map", "max-field-size",
				"max-rows", "query-timeout", "read-only", "rowset-type", "show-deleted", "table-name", "url", "sync-provider", "null", "column",
				"type", "class", "sync-provider-name", "sync-provider-vendor", "sync-provider-version", "sync-provider-grade", "data-source-lock"
			};
			metadataNames = new string[]
			{
				"column-count", "column-definition", "column-index", "auto-increment", "case-sensitive", "currency", "nullable", "signed", "searchable", "column-display-size",
				"column-label", "column-name", "schema-name", "column-precision", "column-scale", "table-name", "catalog-name", "column-type", "column-type-name", "null"
			};
			dataNames = new string[] { "currentRow", "insertRow", "deleteRow", "modifyRow", "columnValue", "updateValue", "null" };
			// The cast throws InvalidCastException if rset is not an OracleWebRowSet.
			wrset = (OracleWebRowSet)rset;
			// Must follow the array set-up, because initialize reads all three arrays.
			initialize();
		}

		/// <summary>
		/// SAX may deliver one element's text in several calls. Each call adds to the stored
		/// value, so a split value is kept whole.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "org.xml.sax.SAXException" })]
		public override void characters(char[] ch, int start, int length)
		{
			// start and length select the slice the parser reports; the rest of ch may hold other
			// text.
			string text = new string(ch, start, length);
			processElement(text);
		}

		[Throws(new string[] { "org.xml.sax.SAXException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void endDocument()
		{
			try
			{
				// Only true is applied; false leaves the rowset's setting as it was. It runs after
				// every row has been loaded.
				if (readReadOnlyValue)
				{
					((OracleCachedRowSet)wrset).setReadOnly(readReadOnlyValue);
				}
			}
			catch (global::java.sql.SQLException ex)
			{
				string message = ex.getMessage();
				throw new global::org.xml.sax.SAXException(message);
			}
		}

		[Throws(new string[] { "org.xml.sax.SAXException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void endElement(string uri, string localName, string qname)
		{
			// With a namespace-aware parser, localName is set and replaces qname, so names match
			// the tables without any prefix.
			if (localName != null && !localName.Equals(""))
			{
				qname = localName;
			}
			switch (getState())
			{
			case 1:
			{
				// The section's own end tag returns to the initial state without applying
				// anything.
				if (qname.Equals(PROPERTIES_ELEMENT_NAME))
				{
					state = 0;
					break;
				}
				try
				{
					int propertyTag = ((global::java.lang.Integer)propertyNameTagMap.get(qname)).intValue();
					// key-columns ends after its column children, when tag is already -1, so the
					// setPropertyValue call that follows does nothing. Columns "1" and "3" become
					// {1, 3}.
					if (propertyTag == 7)
					{
						if (keyCols != null)
						{
							int[] keyColumns = new int[keyCols.size()];
							for (int i = 0; i < keyColumns.Length; i++)
							{
								// Non-numeric text throws NumberFormatException, which the
								// SQLException catch does not convert.
								keyColumns[i] = global::java.lang.Integer.parseInt((string)keyCols.elementAt(i));
							}
							wrset.setKeyColumns(keyColumns);
						}
					}
					setPropertyValue(propertyValue);
				}
				catch (global::java.sql.SQLException ex)
				{
					string message = ex.getMessage();
					throw new global::org.xml.sax.SAXException(message);
				}
				// Reset after every property element ends, including null and column children, so
				// the enclosing element starts clean.
				propertyValue = "";
				setNullValue(false);
				setTag(-1);
				break;
			}
			case 2:
				if (qname.Equals(METADATA_ELEMENT_NAME))
				{
					try
					{
						// Installed before any row is read; insertValue reads column types from
						// it.
						wrset.setMetaData(rsetMetaData);
						state = 0;
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error setting metadata in WebRowSet: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
				}
				else
				{
					try
					{
						setMetaDataValue(metadataValue);
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error setting metadata value: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					metadataValue = "";
					setNullValue(false);
					setTag(-1);
				}
				break;
			case 3:
			{
				if (qname.Equals(DATA_ELEMENT_NAME))
				{
					state = 0;
					break;
				}
				// Only row ends (0-3) and columnValue ends (4) act here. updateValue and null ends
				// do nothing and leave their tag set.
				int dataTag = ((global::java.lang.Integer)dataNameTagMap.get(qname)).intValue();
				switch (dataTag)
				{
				case 0:
					try
					{
						// The row was filled on the insert row. insertRow adds it,
						// moveToCurrentRow leaves the insert row, and the current row after next()
						// is the one flagged and updated.
						wrset.insertRow();
						wrset.moveToCurrentRow();
						wrset.next();
						OracleRow currentRow = wrset.getCurrentRow();
						// A currentRow element is loaded data, so its inserted flag is cleared.
						currentRow.setInsertedFlag(false);
						applyUpdates();
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error constructing current row: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					break;
				// An insertRow element gets no flag changes, so the row stays marked as inserted.
				case 1:
					try
					{
						wrset.insertRow();
						wrset.moveToCurrentRow();
						wrset.next();
						applyUpdates();
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error constructing inserted row: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					break;
				case 2:
					try
					{
						wrset.insertRow();
						wrset.moveToCurrentRow();
						wrset.next();
						OracleRow currentRow = wrset.getCurrentRow();
						// A deleteRow element is marked deleted and not inserted, then receives
						// any queued updates like the others.
						currentRow.setInsertedFlag(false);
						currentRow.setRowDeleted(true);
						applyUpdates();
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error constructing deleted row: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					break;
				case 3:
					try
					{
						wrset.insertRow();
						wrset.moveToCurrentRow();
						wrset.next();
						OracleRow currentRow = wrset.getCurrentRow();
						currentRow.setRowDeleted(true);
						applyUpdates();
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error constructing modified row: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					break;
				case 4:
				{
					try
					{
						// Incremented before the write, so after the reset to 0 at row start the
						// first columnValue goes to column 1.
						columnIndex++;
						insertValue(columnValue);
						columnValue = "";
						setNullValue(false);
						setTag(-1);
					}
					catch (global::java.sql.SQLException ex)
					{
						string message = new global::java.lang.StringBuffer().append("Error inserting column values: ")
							.append(ex.getMessage())
							.toString();
						throw new global::org.xml.sax.SAXException(message);
					}
					break;
				}
				}
				break;
			}
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "org.xml.sax.SAXException" })]
		public override void startElement(string uri, string localName, string qname, global::org.xml.sax.Attributes attributes)
		{
			if (localName != null && !localName.Equals(""))
			{
				qname = localName;
			}
			switch (getState())
			{
			case 1:
			{
				// Inside properties, a null element only raises the null flag and keeps the
				// enclosing tag. Any other element becomes the tag and restarts the text.
				int propertyTag = ((global::java.lang.Integer)propertyNameTagMap.get(qname)).intValue();
				if (propertyTag == 18)
				{
					setNullValue(true);
					// Null text, so the setter receives null along with the flag.
					propertyValue = null;
				}
				else
				{
					setTag(propertyTag);
					propertyValue = "";
				}
				break;
			}
			case 2:
			{
				int metadataTag = ((global::java.lang.Integer)metadataNameTagMap.get(qname)).intValue();
				if (metadataTag == 19)
				{
					setNullValue(true);
					metadataValue = null;
				}
				else
				{
					setTag(metadataTag);
					metadataValue = "";
				}
				break;
			}
			case 3:
			{
				int dataTag = ((global::java.lang.Integer)dataNameTagMap.get(qname)).intValue();
				// A data null element marks the open value as SQL NULL without changing the tag.
				if (dataTag == 6)
				{
					setNullValue(true);
					columnValue = null;
					break;
				}
				setTag(dataTag);
				switch (dataTag)
				{
				case 0:
				case 1:
				case 2:
				case 3:
					// A row start resets the column counter and moves to the insert row, where
					// columnValue elements are written. An SQLException from moveToInsertRow is
					// ignored here.
					columnIndex = 0;
					try
					{
						wrset.moveToInsertRow();
					}
					catch (global::java.sql.SQLException)
					{
					}
					break;
				}
				break;
			}
			// Outside a section, only section names change the state; the root webRowSet element
			// sets state 0.
			default:
				setState(qname);
				break;
			}
		}

		[Throws(new string[] { "org.xml.sax.SAXParseException" })]
		public override void error(global::org.xml.sax.SAXParseException e)
		{
			// Recoverable parse errors are rethrown, so they stop the parse like fatal ones.
			throw e;
		}

		[Throws(new string[] { "org.xml.sax.SAXParseException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void warning(global::org.xml.sax.SAXParseException e)
		{
			// Warnings do not stop parsing. Each is printed to standard output as two lines: first
			// the location, then the message.
			global::java.io.PrintStream @out = global::java.lang.System.@out;
			object text = new global::java.lang.StringBuffer().append("** Warning, line ").append(e.getLineNumber())
				.append(", uri ")
				.append(e.getSystemId())
				.toString();
			@out.println(text);
			global::java.io.PrintStream @out2 = global::java.lang.System.@out;
			object text2 = new global::java.lang.StringBuffer().append("   ").append(((global::org.xml.sax.SAXException)e).getMessage())
				.toString();
			@out2.println(text2);
		}
	}
}
