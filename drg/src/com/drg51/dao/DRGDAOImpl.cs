/*
 * Loads four reference tables (DRG_C51PCOM, DRG_C51CCEX, DRG_C51DC and DRG_C51I10) from the
 * database named by Constant.CURRENTDB into in-memory DataTable fields. Each loader works the same
 * way. It gets a connection from the ServiceLocator singleton, runs a parameterless SELECT *, and
 * declares the column list that forms the table's schema. It copies every row into a GenericRecord
 * by column name, then adds the buffered records to a freshly created table. Failures are logged
 * and rethrown, and the connection is closed in a finally block. The loaders share log and
 * timestampFormat, so both must be assigned before any loader runs.
 */
using System;
using System.Collections;

using org.apache.log4j;
using gov.brivavik.tools.data;

using com.drg51.constant;
using java.sql;
using java.util;
using java.text;

namespace com.drg51.dao {
	public partial class DRGDAOImpl : java.lang.Object, DRGDAO
    {

        /// <summary>
        /// Receives the loaders' query and read exceptions before they are rethrown, and also any
        /// connection-close failures, which are not rethrown.
        /// </summary>
        private Logger log;

        internal java.util.Locale thaiLocale;
        /// <summary>
        /// Formats the start and finish console messages; each call passes the current epoch
        /// milliseconds boxed as a java.lang.Long.
        /// </summary>
        internal java.text.SimpleDateFormat timestampFormat;

        public static DRGDAOImpl getDRGDAOImpl()
        {

            // Returns the shared drgImp when it has been set; otherwise returns a newly
            // constructed instance.
            if (drgImp == null)
            {
                return new DRGDAOImpl();
            }

            return drgImp;
        }

        /// <summary>
        /// Loads DRG_C51PCOM into c51pcom, replacing the field each time it reaches this point;
        /// errors are logged and then rethrown to the caller.
        /// </summary>
        public virtual void initialC51PCOM()
        {
            // The ServiceLocator singleton hands out connections by name, and Constant.CURRENTDB
            // selects which database every loader reads.
            ServiceLocator sl = ServiceLocator.getInstance();
            java.sql.Connection connection = null;
            java.lang.StringBuffer query = new java.lang.StringBuffer();
            query.append("SELECT * \n");
            query.append("FROM DRG_C51PCOM \n");
            try
            {
                // timestampFormat must be set before this runs, otherwise formatting the start time throws and
                // nothing is loaded.
                java.lang.System.@out.println(" Start Load D51PCOM " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                connection = sl.getConnection(com.drg51.constant.Constant.CURRENTDB);
                // When no connection is returned, nothing is queried and c51pcom keeps its
                // previous value, yet the finish message below is still printed.
                if (connection != null)
                {
                    connection.getAutoCommit();
                    java.sql.PreparedStatement prepStmt = connection.prepareStatement(query.toString());
                    ResultSet rs1 = prepStmt.executeQuery();

                    // These names double as the result-set column labels read by getObject below,
                    // so each must match a DRG_C51PCOM column; the third argument is true only for
                    // CODE, CODE1 and CODE2.
                    java.util.ArrayList attributes1 = new java.util.ArrayList();
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("CODE", typeof(string), true));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("DESC_", typeof(string), false));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("PDC", typeof(string), false));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("CODE1", typeof(string), true));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("DESC1", typeof(string), false));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("CODE2", typeof(string), true));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("DESC2", typeof(string), false));
                    // The field is replaced before any row is read, and rows are only added after
                    // the read loop ends; so if reading fails on, say, the third row, c51pcom is
                    // left as a new empty table rather than holding two rows.
                    c51pcom = new gov.brivavik.tools.data.DataTable("c51pcom", attributes1);

                    if (rs1 != null)
                    {
                        java.util.ArrayList lists = new java.util.ArrayList();
                        while (rs1.next())
                        {
                            // Each record is built against c51pcom so it carries that table's
                            // schema.
                            GenericRecord gr = new GenericRecord(c51pcom);
                            for (int i = 0; i < attributes1.size(); i++)
                            {
                                // setValueForKey takes the value first and the key second; the
                                // value comes from getObject by the same column name.
                                gr.setValueForKey(rs1.getObject(((DataAttribute)attributes1.get(i)).name()), ((DataAttribute)attributes1.get(i)).name());

                            }
                            lists.add(gr);
                        }

                        // Records are added only once the whole result set has been read, so a
                        // read failure never leaves a partly filled table.
                        for (int i = 0; i < lists.size(); i++)
                        {
                            c51pcom.add((GenericRecord)lists.get(i));
                        }
                    }


                    rs1.close();

                }

                // Reached both after a successful load and when no connection was available.
                java.lang.System.@out.println(" Finish Load D51PCOM " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception f6)
            {
                // Only this loader also prints the stack trace to standard error before logging.
                f6.printStackTrace();
                log.error("Exception : ", f6);
                // A bare throw rethrows the same exception with its original stack trace intact.
                throw;
            }
            finally
            {
                // Runs on success and on failure; a close error is only logged, so it never
                // replaces an exception already being rethrown.
                if (connection != null)
                    try
                    {
                        connection.close();
                    }
                    catch (java.sql.SQLException e)
                    {
                        log.error("Exception : ", e);
                    }
            }
            

        }

        /// <summary>
        /// Loads DRG_C51CCEX into c51ccex as a two-column table. It follows the same steps as
        /// initialC51PCOM, except that it does not print a stack trace on failure.
        /// </summary>
        public virtual void initialC51CCEX() {
            ServiceLocator sl = ServiceLocator.getInstance();
            java.sql.Connection connection = null;
            java.lang.StringBuffer query = new java.lang.StringBuffer();
            query.append("SELECT * \n");
            query.append("FROM DRG_C51CCEX \n");
            try
            {
                java.lang.System.@out.println(" Start Load D51CCEX " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                connection = sl.getConnection(com.drg51.constant.Constant.CURRENTDB);

                // With a null connection, c51ccex keeps its previous value and only the start and
                // finish messages appear.
                if (connection != null)
                {
                    connection.getAutoCommit();
                    java.sql.PreparedStatement prepStmt = connection.prepareStatement(query.toString());
                    ResultSet rs1 = prepStmt.executeQuery();

                    java.util.ArrayList attributes1 = new java.util.ArrayList();
                    // Both CC10 and NOTFOR10 are declared with true as the third argument, and
                    // both must exist as columns in DRG_C51CCEX or getObject fails.
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("CC10", typeof(string), true));
                    attributes1.add(new gov.brivavik.tools.data.DataAttribute("NOTFOR10", typeof(string), true));
                    // The table is recreated on every call, so a repeated call discards earlier
                    // rows rather than appending to them.
                    c51ccex = new gov.brivavik.tools.data.DataTable("c51ccex", attributes1);

                    if (rs1 != null)
                    {
                        java.util.ArrayList lists = new java.util.ArrayList();
                        while (rs1.next())
                        {
                            GenericRecord gr = new GenericRecord(c51ccex);
                            for (int i = 0; i < attributes1.size(); i++)
                            {
                                // Copies each declared column by its label into the record, in
                                // declaration order.
                                gr.setValueForKey(rs1.getObject(((DataAttribute)attributes1.get(i)).name()), ((DataAttribute)attributes1.get(i)).name());

                            }
                            lists.add(gr);
                        }

                        // Buffered records go into c51ccex only after the result set is exhausted,
                        // so a failure mid-read leaves an empty table.
                        for (int i = 0; i < lists.size(); i++)
                        {
                            c51ccex.add((GenericRecord)lists.get(i));
                        }
                    }


                    rs1.close();

                }
                java.lang.System.@out.println(" Finish Load D51CCEX " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception f6)
            {
                // The exception is logged without a stack-trace print and then rethrown to the
                // caller.
                log.error("Exception : ", f6);
                throw;
            }
            finally
            {
                // Closes the connection on every path once it has been obtained; a failing close
                // is logged and swallowed.
                if (connection != null)
                    try
                    {
                        connection.close();
                    }
                    catch (java.sql.SQLException e)
                    {
                        log.error("Exception : ", e);
                    }
            }
        }

    /// <summary>
    /// Loads DRG_C51DC into c51dc, keyed by MDC and DC; errors are logged and then rethrown.
    /// </summary>
    public virtual void initialC51DC()
    {
        ServiceLocator sl = ServiceLocator.getInstance();
        java.sql.Connection connection = null;
        java.lang.StringBuffer query = new java.lang.StringBuffer();
        query.append("SELECT * \n");
        query.append("FROM DRG_C51DC \n");
        try
        {
            java.lang.System.@out.println(" Start Load D51DC " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            // If this returns null, c51dc is left unchanged and no query runs.
            connection = sl.getConnection(com.drg51.constant.Constant.CURRENTDB);

            if (connection != null)
            {

                connection.getAutoCommit();
                java.sql.PreparedStatement prepStmt = connection.prepareStatement(query.toString());
                ResultSet rs1 = prepStmt.executeQuery();

                java.util.ArrayList attributes = new java.util.ArrayList();
                attributes.add(new gov.brivavik.tools.data.DataAttribute("MDC", typeof(string), true));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("DC", typeof(string), true));
                // DCCOL and DRGX are declared as java.lang.Float, while the other three columns
                // are strings; MDC and DC are the two declared with true.
                attributes.add(new gov.brivavik.tools.data.DataAttribute("DCCOL", typeof(java.lang.Float), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("DRGX", typeof(java.lang.Float), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("CNAME", typeof(string), false));
                // Recreated on every call, so reloading replaces the previous contents of c51dc.
                c51dc = new gov.brivavik.tools.data.DataTable("c51dc", attributes);


                if (rs1 != null)
                {
                    java.util.ArrayList records = new java.util.ArrayList();


                    // Every row of DRG_C51DC becomes one record, with no filtering or
                    // de-duplication.
                    while (rs1.next())
                    {
                        gov.brivavik.tools.data.GenericRecord gr = new gov.brivavik.tools.data.GenericRecord(c51dc);
                        for (int i = 0; i < attributes.size(); i++)
                        {
                            gr.setValueForKey(rs1.getObject(((DataAttribute)attributes.get(i)).name()), ((DataAttribute)attributes.get(i)).name());

                        }
                        records.add(gr);
                    }

                    // Adding only after the loop means an error while reading leaves c51dc as an
                    // empty new table.
                    for (int i = 0; i < records.size(); i++)
                    {
                        c51dc.add((gov.brivavik.tools.data.GenericRecord)records.get(i));
                    }
                }
                rs1.close();


            }
            java.lang.System.@out.println(" Finish Load D51DC " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
        }
        catch (java.lang.Exception f6)
        {
            // Logged and then rethrown; the finally block still closes the connection.
            log.error("Exception : ", f6);
            throw;
        }
        finally
        {
            if (connection != null)
                try
                {
                    connection.close();
                }
                catch (java.sql.SQLException e)
                {
                    log.error("Exception : ", e);
                }
        }
    }

    /// <summary>
    /// Loads DRG_C51I10 into c51i10, keyed by CODE, MDC and PDC; errors are logged and then
    /// rethrown.
    /// </summary>
    public virtual void initialC51I10()
    {
        ServiceLocator sl = ServiceLocator.getInstance();
        java.sql.Connection connection = null;
        java.lang.StringBuffer query = new java.lang.StringBuffer();
        query.append("SELECT * \n");
        query.append("FROM DRG_C51I10 \n");
        try
        {
            java.lang.System.@out.println(" Start Load D51I10 " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            // A null connection skips the whole load and leaves c51i10 as it was.
            connection = sl.getConnection(com.drg51.constant.Constant.CURRENTDB);

            if (connection != null)
            {
                connection.getAutoCommit();
                java.sql.PreparedStatement prepStmt = connection.prepareStatement(query.toString());
                ResultSet rs1 = prepStmt.executeQuery();

                java.util.ArrayList attributes = new java.util.ArrayList();
                // CODE, MDC and PDC are the three columns declared with true; every one of the
                // fourteen names must be a column of DRG_C51I10.
                attributes.add(new gov.brivavik.tools.data.DataAttribute("CODE", typeof(string), true));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("MDC", typeof(string), true));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("PDC", typeof(string), true));
                // CC, CCROW, AGEMIN, AGEMAX and AGEDMIN are declared as java.lang.Integer, and the
                // remaining columns as strings.
                attributes.add(new gov.brivavik.tools.data.DataAttribute("CC", typeof(java.lang.Integer), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("MAINCC", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("CCROW", typeof(java.lang.Integer), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("HIV_AX", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("TRAUMA", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("SEX", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("ACCPDX", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("AGEDUSE", typeof(string), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("AGEMIN", typeof(java.lang.Integer), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("AGEMAX", typeof(java.lang.Integer), false));
                attributes.add(new gov.brivavik.tools.data.DataAttribute("AGEDMIN", typeof(java.lang.Integer), false));
                c51i10 = new gov.brivavik.tools.data.DataTable("c51i10", attributes);


                if (rs1 != null)
                {
                    java.util.ArrayList records = new java.util.ArrayList();


                    // Each row fills all fourteen attributes by name before it is buffered.
                    while (rs1.next())
                    {
                        gov.brivavik.tools.data.GenericRecord gr = new gov.brivavik.tools.data.GenericRecord(c51i10);
                        for (int i = 0; i < attributes.size(); i++)
                        {
                            gr.setValueForKey(rs1.getObject(((DataAttribute)attributes.get(i)).name()), ((DataAttribute)attributes.get(i)).name());

                        }
                        records.add(gr);
                    }

                    // Records reach c51i10 only after every row has been read, so a mid-read
                    // failure leaves the new table empty.
                    for (int i = 0; i < records.size(); i++)
                    {
                        c51i10.add((gov.brivavik.tools.data.GenericRecord)records.get(i));
                    }
                }
                rs1.close();


            }
            java.lang.System.@out.println(" Finish Load D51I10 " + timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
        }
        catch (java.lang.Exception f6)
        {
            log.error("Exception : ", f6);
            // Rethrown after logging, so the caller sees the failure and c51i10 is not silently
            // left half loaded.
            throw;
        }
        finally
        {
            // Closes the connection on both success and failure; a close error is only logged.
            if (connection != null)
                try
                {
                    connection.close();
                }
                catch (java.sql.SQLException e)
                {
                    log.error("Exception : ", e);
                }
        }
    }

    }
}
