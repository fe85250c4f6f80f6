/*
 * Serialises an OracleWebRowSet as WebRowSet XML through a java.io.Writer. writeXML checks the
 * argument, resets the shared writer and tag stack, then writeRowSet writes the header,
 * properties, metadata and data sections and closes the root, in that order. Every helper shares
 * one stack of open tag names: opening pushes and indents by stack depth, closing pops and writes
 * the end tag, then flushes. The data section walks every row, deleted ones included, and writes
 * old and new values for changed columns. SQLExceptions inside a section become IOExceptions, and
 * writeRowSet turns IOExceptions back into SQLException.
 */
#pragma warning disable 1591

namespace oracle.jdbc.rowset
{
	using System.Runtime.CompilerServices;
	using global::IKVM.Attributes;
	using global::IKVM.Runtime;
	
	
	/// <summary>
	/// Implements both the row set writer and the XML writer interfaces, but only writeXML produces
	/// output; its whole state is the two fields near the end, replaced on each writeXML call.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	[Implements(new string[] {
		"oracle.jdbc.rowset.OracleWebRowSetXmlWriter"})]
	internal sealed class OracleWebRowSetXmlWriterImpl : global::java.lang.Object, global::javax.sql.RowSetWriter, global::javax.sql.rowset.spi.XmlWriter, global::oracle.jdbc.rowset.OracleWebRowSetXmlWriter
	{
		// Writes the sections in a fixed order because the header pushes the root tag that
		// endWebRowSetElement later pops. An IOException becomes a SQLException prefixed
		// "IOException: ", so a failure in a section reads "IOException: SQLException: <message>".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		private void  writeRowSet(OracleWebRowSet webRowSet)
		{
			try
			{
				writeHeaderAndStartWebRowSetElement();
				writeProperties(webRowSet);
				writeMetaData(webRowSet);
				writeData(webRowSet);
				endWebRowSetElement();
			}
			catch (global::java.io.IOException ioe)
			{
				throw new global::java.sql.SQLException(new global::java.lang.StringBuffer().append("IOException: ").append(ioe.getMessage()).toString());
			}
		}

		// Pushes "webRowSet" through setCurrentTag instead of startTag, so no indent is written
		// and the start tag can carry its namespace attributes over several hand-written lines.
		// The stack depth is left at 1, so each section element that follows is indented by one
		// level.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeHeaderAndStartWebRowSetElement()
		{
			xmlWriter.write("<?xml version=\"1.0\" encoding=\"UTF-8\"?>\n");
			xmlWriter.write("\n");
			setCurrentTag("webRowSet");
			xmlWriter.write("<webRowSet xmlns=\"http://java.sun.com/xml/ns/jdbc\"\n");
			xmlWriter.write("           xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\"\n");
			xmlWriter.write("           xsi:schemaLocation=\"http://java.sun.com/xml/ns/jdbc ");
			xmlWriter.write("http://java.sun.com/xml/ns/jdbc/webrowset.xsd");
			xmlWriter.write("\">\n");
		}

		// Writes the rowset's settings as one child element each, in a fixed order. A SQLException
		// from a getter becomes an IOException with the prefix "SQLException: ".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeProperties(OracleWebRowSet webRowSet)
		{
			startElement("properties");
			try
			{
				writeElementString("command", webRowSet.getCommand());
				writeElementInteger("concurrency", webRowSet.getConcurrency());
				writeElementString("datasource", webRowSet.getDataSourceName());
				writeElementBoolean("escape-processing", webRowSet.getEscapeProcessing());
				writeElementInteger("fetch-direction", webRowSet.getFetchDirection());
				writeElementInteger("fetch-size", webRowSet.getFetchSize());
				writeElementInteger("isolation-level", webRowSet.getTransactionIsolation());
				startElement("key-columns");
				int[] cols = webRowSet.getKeyColumns();
				// The null check in the loop condition makes a null key-column array produce an
				// empty key-columns element.
				for (int i = 0; cols != null && i < cols.Length; i++)
				{
					writeElementInteger("column", cols[i]);
				}
				endElement("key-columns");
				
				startElement("map");
				global::java.util.Map map = webRowSet.getTypeMap();
				// A null type map still produces an empty map element; otherwise each entry is
				// written as an adjacent type and class pair, with no wrapper around the pair.
				if (map != null)
				{
					global::java.util.Iterator keys = map.keySet().iterator();
					for (; keys.hasNext(); )
					{
						string th = (string) keys.next();
						global::java.lang.Class cl = (global::java.lang.Class) map.get(th);
						writeElementString("type", th);
						writeElementString("class", cl.getName());
					}
				}
				endElement("map");
				
				writeElementInteger("max-field-size", webRowSet.getMaxFieldSize());
				writeElementInteger("max-rows", webRowSet.getMaxRows());
				writeElementInteger("query-timeout", webRowSet.getQueryTimeout());
				writeElementBoolean("read-only", webRowSet.isReadOnly());
				writeElementInteger("rowset-type", webRowSet.getType());
				writeElementBoolean("show-deleted", webRowSet.getShowDeleted());
				writeElementString("table-name", webRowSet.getTableName());
				writeElementString("url", webRowSet.getUrl());
				
				startElement("sync-provider");
				// The provider's ID, vendor, version, grade and lock setting are nested inside
				// sync-provider.
				javax.sql.rowset.spi.SyncProvider sp = webRowSet.getSyncProvider();
				writeElementString("sync-provider-name", sp.getProviderID());
				writeElementString("sync-provider-vendor", sp.getVendor());
				writeElementString("sync-provider-version", sp.getVersion());
				writeElementInteger("sync-provider-grade", sp.getProviderGrade());
				writeElementInteger("data-source-lock", sp.getDataSourceLock());
				endElement("sync-provider");
			}
			catch (global::java.sql.SQLException sqle)
			{
				throw new global::java.io.IOException(new global::java.lang.StringBuffer().append("SQLException: ").append(sqle.getMessage()).toString());
			}
			// Reached only when no exception escaped the try block, so properties is closed only
			// on success.
			endElement("properties");
		}

		// Writes column-count followed by one column-definition block per column. A SQLException
		// from the metadata becomes an IOException prefixed "SQLException: ".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeMetaData(OracleWebRowSet webRowSet)
		{
			startElement("metadata");
			try
			{
				global::java.sql.ResultSetMetaData rsmd = webRowSet.getMetaData();
				int colCount = rsmd.getColumnCount();
				writeElementInteger("column-count", colCount);
				// Column indexes are 1-based: with colCount 3 the loop writes definitions for
				// columns 1, 2 and 3. With zero columns, only column-count is written.
				for (int i = 1; i <= colCount; i++)
				{
					startElement("column-definition");
					writeElementInteger("column-index", i);
					writeElementBoolean("auto-increment", rsmd.isAutoIncrement(i));
					writeElementBoolean("case-sensitive", rsmd.isCaseSensitive(i));
					writeElementBoolean("currency", rsmd.isCurrency(i));
					writeElementInteger("nullable", rsmd.isNullable(i));
					writeElementBoolean("signed", rsmd.isSigned(i));
					writeElementBoolean("searchable", rsmd.isSearchable(i));
					writeElementInteger("column-display-size", rsmd.getColumnDisplaySize(i));
					writeElementString("column-label", rsmd.getColumnLabel(i));
					writeElementString("column-name", rsmd.getColumnName(i));
					writeElementString("schema-name", rsmd.getSchemaName(i));
					writeElementInteger("column-precision", rsmd.getPrecision(i));
					writeElementInteger("column-scale", rsmd.getScale(i));
					writeElementString("table-name", rsmd.getTableName(i));
					writeElementString("catalog-name", rsmd.getCatalogName(i));
					writeElementInteger("column-type", rsmd.getColumnType(i));
					writeElementString("column-type-name", rsmd.getColumnTypeName(i));
					endElement("column-definition");
				}
			}
			catch (global::java.sql.SQLException sqle)
			{
				throw new global::java.io.IOException(new global::java.lang.StringBuffer().append("SQLException: ").append(sqle.getMessage()).toString());
			}
			endElement("metadata");
		}

		// Writes one row element per row, holding one value element per column for that row.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeData(OracleWebRowSet webRowSet)
		{
			
			try
			{
				global::java.sql.ResultSetMetaData rsmd = webRowSet.getMetaData();
				int cols = rsmd.getColumnCount();
				
				startElement("data");
				// beforeFirst makes next() start at the first row wherever the caller left the
				// cursor. Showing deleted rows makes next() visit rows marked deleted, so they can
				// be written as deleteRow. The show-deleted property was already written by
				// writeProperties, so it still holds the caller's setting.
				webRowSet.beforeFirst();
				((OracleCachedRowSet) webRowSet).setShowDeleted(true);
				while (webRowSet.next())
				{
					// A row that is both deleted and inserted is tagged modifyRow, a row that is
					// only deleted is tagged deleteRow, a row that is only inserted is tagged
					// insertRow, and any other row is tagged currentRow. The tag chosen stays on
					// the stack until the endElement call after the column loop.
					if (webRowSet.rowDeleted() && webRowSet.rowInserted())
						startElement("modifyRow");
					else if (webRowSet.rowDeleted())
						startElement("deleteRow");
					else if (webRowSet.rowInserted())
						startElement("insertRow");
					else
						startElement("currentRow");
					
					for (int i = 1; i <= cols; i++)
					{
						// For an updated column, columnValue holds the value from the original row
						// and updateValue holds the current value.
						if (webRowSet.columnUpdated(i))
						{
							// The original row is fetched again for each updated column, and
							// next() moves its cursor onto the row before writeValue reads from
							// it.
							global::java.sql.ResultSet originalValues = webRowSet.getOriginalRow();
							originalValues.next();
							startTag("columnValue");
							writeValue(i, (global::javax.sql.RowSet) originalValues);
							endTag("columnValue");
							startTag("updateValue");
							writeValue(i, webRowSet);
							endTag("updateValue");
						}
						else
						{
							// Unchanged columns get only a columnValue element.
							startTag("columnValue");
							writeValue(i, webRowSet);
							endTag("columnValue");
						}
					}
					// The tag-less endElement pops whichever of the four row tags was pushed, so
					// the chosen name need not be kept.
					endElement();
				}
				endElement("data");
			}
			catch (global::java.sql.SQLException sqle)
			{
				throw new global::java.io.IOException(new global::java.lang.StringBuffer().append("SQLException: ").append(sqle.getMessage()).toString());
			}
		}

		// Uses endTag, so no indent is written before the closing root tag; the stack holds only
		// the root here.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  endWebRowSetElement()
		{
			endTag("webRowSet");
		}

		// Only pushes the name and writes nothing, so depth can be counted before any text is
		// written.
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void  setCurrentTag(string tagName)
		{
			xmlTagStack.push(tagName);
		}

		// Pops the top name and writes the closing tag only when it equals tagName. The popped
		// name leaves the stack either way. No indent is written, because the closing tag follows
		// the value on the same line. The flush after each close pushes output to the underlying
		// writer element by element.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  endTag(string tagName)
		{
			string currentTag = getCurrentTag();
			if (tagName.Equals((object) currentTag))
				xmlWriter.write(new global::java.lang.StringBuffer().append("</").append(currentTag).append(">\n").toString());
			xmlWriter.flush();
		}

		// Pushes before indenting, so the depth includes the new tag. No newline is written, so a
		// value can follow on the same line.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  startTag(string tagName)
		{
			setCurrentTag(tagName);
			writeIndent(xmlTagStack.size());
			xmlWriter.write(new global::java.lang.StringBuffer().append("<").append(tagName).append(">").toString());
		}

		// Writes indentLevel minus 1 pairs of spaces: level 3 gives four spaces, and levels 0 and
		// 1 give none.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeIndent(int indentLevel)
		{
			for (int i = 1; i < indentLevel; i++)
				xmlWriter.write("  ");
		}

		// Pops rather than peeks, so reading the current tag also removes it from the stack.
		[MethodImpl(MethodImplOptions.NoInlining)]
		private string getCurrentTag()
		{
			return (string) xmlTagStack.pop();
		}

		// Opens a container element whose children start on the next line.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  startElement(string tagName)
		{
			startTag(tagName);
			xmlWriter.write("\n");
		}

		// Writes a leaf element with its text on one line; a null value leaves the element empty,
		// as in "<command></command>".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeElementString(string tagName, string value)
		{
			startTag(tagName);
			writeString(value);
			endTag(tagName);
		}

		// At stack depth 2, for example fetch-size 0 inside properties, this writes "
		// <fetch-size>0</fetch-size>" followed by a newline.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeElementInteger(string tagName, int value)
		{
			startTag(tagName);
			writeInteger(value);
			endTag(tagName);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeElementBoolean(string tagName, bool value)
		{
			startTag(tagName);
			writeBoolean(value);
			endTag(tagName);
		}

		// The indent is computed before the pop, so the closing tag lines up with its start tag:
		// properties at depth 2 closes as "  </properties>".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  endElement(string tagName)
		{
			writeIndent(xmlTagStack.size());
			endTag(tagName);
		}

		// Writes Java's boolean text, "true" or "false".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeBoolean(bool value)
		{
			xmlWriter.write(new global::java.lang.Boolean(value).toString());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeInteger(int value)
		{
			xmlWriter.write(global::java.lang.Integer.toString(value));
		}

		// Writes nothing for null, so the enclosing element stays empty. Other strings pass
		// through SecurityElement.Escape, which turns <, >, &, " and ' into entity references, so
		// "a<b" is written as "a&lt;b".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeString(string str)
		{
			if (str != null)
			{
				xmlWriter.write(global::System.Security.SecurityElement.Escape(str));
			}
			else
			{
				xmlWriter.write("");
			}
		}

		// Chooses the getter from the column type that the passed rowset reports, so the same code
		// serves both the current rowset and the original-row result set. Each case checks wasNull
		// after reading, because primitive getters return 0 for SQL NULL; a null is written as
		// <null/>.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeValue(int index, global::javax.sql.RowSet webRowSet)
		{
			
			try
			{
				int type = webRowSet.getMetaData().getColumnType(index);
				switch (type)
				{
					// BIT is read with getShort, so it is written as a number such as 1, not as
					// true or false.
					case global::java.sql.Types.BIT:
					case global::java.sql.Types.SMALLINT:
                    {
                        short val_10 = (short) ((global::java.sql.ResultSet) webRowSet).getShort(index);
                        if (((global::java.sql.ResultSet) webRowSet).wasNull())
                        {
                            writeNull();
                        }
                        else
                        {
                            writeShort(val_10);
                        }
                        break;
                    }
					
                    case global::java.sql.Types.INTEGER:
					{ 
						int val_9 = (int) ((global::java.sql.ResultSet) webRowSet).getInt(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeInteger(val_9);
						}
						break;
					}
					
					case global::java.sql.Types.BIGINT:
					{
						long val_8 = (long) ((global::java.sql.ResultSet) webRowSet).getLong(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeLong(val_8);
						}
						break;
					}
					
					case global::java.sql.Types.FLOAT:
					case global::java.sql.Types.REAL:
					{ 
						float val_7 = (float) ((global::java.sql.ResultSet) webRowSet).getFloat(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeFloat(val_7);
						}
						break;
					}
					
					case global::java.sql.Types.DOUBLE:
					{ 
						double val_6 = (double) ((global::java.sql.ResultSet) webRowSet).getDouble(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeDouble(val_6);
						}
						break;
					}
					
					case global::java.sql.Types.NUMERIC:
					case global::java.sql.Types.DECIMAL:
					{ 
						global::java.math.BigDecimal val_5 = ((global::java.sql.ResultSet) webRowSet).getBigDecimal(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeBigDecimal(val_5);
						}
						break;
					}
					
					// DATE, TIME and TIMESTAMP values are written as the millisecond count
					// returned by java.util.Date.getTime.
					case global::java.sql.Types.DATE:
					{ 
						global::java.sql.Date val_4 = ((global::java.sql.ResultSet) webRowSet).getDate(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeLong(((global::java.util.Date) val_4).getTime());
						}
						break;
					}
					
					case global::java.sql.Types.TIME:
					{ 
						global::java.sql.Time val_3 = ((global::java.sql.ResultSet) webRowSet).getTime(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeLong(((global::java.util.Date) val_3).getTime());
						}
						break;
					}
					
					case global::java.sql.Types.TIMESTAMP:
					{ 
						global::java.sql.Timestamp val_2 = ((global::java.sql.ResultSet) webRowSet).getTimestamp(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeLong(((global::java.util.Date) val_2).getTime());
						}
						break;
					}
					
					// Binary and BLOB bytes are turned into a string by String.newhelper and
					// written as escaped text.
					case global::java.sql.Types.BINARY:
                    case global::java.sql.Types.VARBINARY:
                    case global::java.sql.Types.LONGVARBINARY:
                    case global::java.sql.Types.BLOB:
					{ 
						var val = (byte[]) ((global::java.sql.ResultSet) webRowSet).getBytes(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeBytes(val);
						}
						break;
					}
					
					case global::java.sql.Types.CHAR:
					case global::java.sql.Types.VARCHAR:
					case global::java.sql.Types.LONGVARCHAR:
					case global::java.sql.Types.CLOB:
					{ 
						string result_1 = ((global::java.sql.ResultSet) webRowSet).getString(index);
						if (((global::java.sql.ResultSet) webRowSet).wasNull())
						{
							writeNull();
						}
						else
						{
							writeString(result_1);
						}
						break;
					}

                    // For example, a column of type 70 produces "The type 70 is not supported
                    // currently."
                    default:
                    {
                        throw new global::java.sql.SQLException(new global::java.lang.StringBuffer().append("The type ").append(type).append(" is not supported currently.").toString());
                    }
				}
			}
			catch (global::java.sql.SQLException ex)
			{
				// This IOException is not caught by writeData's SQLException handler, so
				// writeRowSet wraps it directly, for example as "IOException: Failed to
				// writeValue: The type 70 is not supported currently."
				throw new global::java.io.IOException(new global::java.lang.StringBuffer().append("Failed to writeValue: ").append(
					ex.getMessage()).toString());
			}
		}

		// Closes whatever tag is on top without checking its name; writeData uses this to close
		// the row element.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  endElement()
		{
			writeIndent(xmlTagStack.size());
			string tagName = getCurrentTag();
			xmlWriter.write(new global::java.lang.StringBuffer().append("</").append(tagName).append(">\n").toString());
			xmlWriter.flush();
		}

		// Writes no indent and no newline, so the element sits inside the enclosing value tag, as
		// in "<columnValue><null/></columnValue>".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeEmptyElement(string tagName)
		{
			xmlWriter.write(new global::java.lang.StringBuffer().append("<").append(tagName).append("/>").toString());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeNull()
		{
			writeEmptyElement("null");
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeShort(short value)
		{
			// Writes Java's decimal text for the short value.
			short tmp = (short) value;
			xmlWriter.write(global::java.lang.Short.toString((short) tmp));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeLong(long value)
		{
			xmlWriter.write(global::java.lang.Long.toString(value));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeFloat(float value)
		{
			xmlWriter.write(global::java.lang.Float.toString((float) value));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeDouble(double value)
		{
			xmlWriter.write(global::java.lang.Double.toString((double) value));
		}

		// Uses BigDecimal.toString, which can produce exponent notation such as "1E+3". A null
		// value is written as <null/>, matching writeValue's null marker.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeBigDecimal(global::java.math.BigDecimal value)
		{
			if (value != null)
			{
				xmlWriter.write(value.toString());
			}
			else
			{
				writeEmptyElement("null");
			}
		}

		// Routes the converted string through writeString, so XML special characters in it are
		// escaped.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.io.IOException"})]
		private void  writeBytes(byte[] bytes)
		{
			writeString(global::java.lang.String.newhelper(bytes));
		}

		// Rejects any rowset that is not an OracleWebRowSet with "Invalid WebRowSet argument".
		// Each call installs a new stack and the given writer, so every document starts at depth
		// 0.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public void  writeXML(global::javax.sql.rowset.WebRowSet webRowSet, global::java.io.Writer writer)
		{
			if (!(webRowSet is OracleWebRowSet))
			{
				throw new global::java.sql.SQLException("Invalid WebRowSet argument");
			}
			
			xmlTagStack = (new global::java.util.Stack());
			xmlWriter = writer;
			writeRowSet((OracleWebRowSet) webRowSet);
		}

		// Writes nothing and always returns false to the caller.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public bool writeData(global::javax.sql.RowSetInternal caller)
		{
			return false;
		}

		// The target for all output; set by writeXML before any section is written.
		private global::java.io.Writer xmlWriter;
		
		// Open element names, innermost on top. Its size sets the indentation, and pops choose the
		// names of closing tags.
		private global::java.util.Stack xmlTagStack;
		
		// These element names match the literals that the writing methods pass to the tag helpers.
		private const string WEBROWSET_ELEMENT = "webRowSet";
		
		private const string PROPERTIES_ELEMENT = "properties";
		
		private const string METADATA_ELEMENT = "metadata";
		
		private const string DATA_ELEMENT = "data";
		
		private const string PROPERTY_COMMAND = "command";
		
		private const string PROPERTY_CONCURRENCY = "concurrency";
		
		private const string PROPERTY_DATASOURCE = "datasource";
		
		private const string PROPERTY_ESCAPEPROCESSING = "escape-processing";
		
		private const string PROPERTY_FETCHDIRECTION = "fetch-direction";
		
		private const string PROPERTY_FETCHSIZE = "fetch-size";
		
		private const string PROPERTY_ISOLATIONLEVEL = "isolation-level";
		
		private const string PROPERTY_KEYCOLUMNS = "key-columns";
		
		private const string PROPERTY_MAP = "map";
		
		private const string PROPERTY_MAXFIELDSIZE = "max-field-size";
		
		private const string PROPERTY_MAXROWS = "max-rows";
		
		private const string PROPERTY_QUERYTIMEOUT = "query-timeout";
		
		private const string PROPERTY_READONLY = "read-only";
		
		private const string PROPERTY_ROWSETTYPE = "rowset-type";
		
		private const string PROPERTY_SHOWDELETED = "show-deleted";
		
		private const string PROPERTY_TABLENAME = "table-name";
		
		private const string PROPERTY_URL = "url";
		
		private const string PROPERTY_SYNCPROVIDER = "sync-provider";
		
		private const string PROPERTY_NULL = "null";
		
		private const string PROPERTY_KC_COLUMN = "column";
		
		private const string PROPERTY_MAP_TYPE = "type";
		
		private const string PROPERTY_MAP_CLASS = "class";
		
		private const string PROPERTY_S_PROVIDERNAME = "sync-provider-name";
		
		private const string PROPERTY_S_PROVIDERVENDOR = "sync-provider-vendor";
		
		private const string PROPERTY_S_PROVIDERVERSION = "sync-provider-version";
		
		private const string PROPERTY_S_PROVIDERGRADE = "sync-provider-grade";
		
		private const string PROPERTY_S_DATASOURCELOCK = "data-source-lock";
		
		private const string METADATA_COLUMNCOUNT = "column-count";
		
		private const string METADATA_COLUMNDEFINITION = "column-definition";
		
		private const string METADATA_COLUMNINDEX = "column-index";
		
		private const string METADATA_AUTOINCREMENT = "auto-increment";
		
		private const string METADATA_CASESENSITIVE = "case-sensitive";
		
		private const string METADATA_CURRENCY = "currency";
		
		private const string METADATA_NULLABLE = "nullable";
		
		private const string METADATA_SIGNED = "signed";
		
		private const string METADATA_SEARCHABLE = "searchable";
		
		private const string METADATA_COLUMNDISPLAYSIZE = "column-display-size";
		
		private const string METADATA_COLUMNLABEL = "column-label";
		
		private const string METADATA_COLUMNNAME = "column-name";
		
		private const string METADATA_SCHEMANAME = "schema-name";
		
		private const string METADATA_COLUMNPRECISION = "column-precision";
		
		private const string METADATA_COLUMNSCALE = "column-scale";
		
		private const string METADATA_TABLENAME = "table-name";
		
		private const string METADATA_CATALOGNAME = "catalog-name";
		
		private const string METADATA_COLUMNTYPE = "column-type";
		
		private const string METADATA_COLUMNTYPENAME = "column-type-name";
		
		private const string METADATA_NULL = "null";
		
		private const string DATA_CURRENTROW = "currentRow";
		
		private const string DATA_INSERTROW = "insertRow";
		
		private const string DATA_DELETEROW = "deleteRow";
		
		private const string DATA_MODIFYROW = "modifyRow";
		
		private const string DATA_COLUMNVALUE = "columnValue";
		
		private const string DATA_UPDATEVALUE = "updateValue";
		
		private const string DATA_NULL = "null";
		// Fields stay unset until writeXML assigns them.
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleWebRowSetXmlWriterImpl() : base()
		{
		}
	}
}
