/*
 * Loads four code tables (DRG_C51BMDC, DRG_C51AX, DRG_C51PROC and DRG_C51DA) from the database
 * named by Constant.CURRENTDB into the static DataTable fields c51bmdc, c51ax, c51proc and c51da,
 * which every DRGDAOImpl instance shares. All four methods follow one pattern. Each takes a
 * connection from the ServiceLocator singleton and runs a SELECT * query. It then describes the
 * wanted columns as DataAttribute objects, creates a fresh DataTable and fills it with one
 * GenericRecord per row. No method depends on another, so they can run in any order, and calling
 * one again rebuilds its table from scratch. Failures are logged and rethrown, and any connection
 * that was obtained is closed in the finally block.
 */
using System;
using gov.brivavik.tools.data;

namespace com.drg51.dao {

    public partial class DRGDAOImpl : java.lang.Object, DRGDAO {

        /// <summary>
        /// Rebuilds c51bmdc from DRG_C51BMDC using six string columns, of which only CODE is passed
        /// true as the third DataAttribute argument.
        /// </summary>
        public virtual void initialC51BMDC() {
            ServiceLocator locator = ServiceLocator.getInstance();

            java.sql.Connection con = null;

            java.lang.StringBuffer strSql = new java.lang.StringBuffer();
            // The query has no WHERE or ORDER BY, so every row is loaded, and rows enter the table
            // in whatever order the database returns them.
            strSql.append("SELECT * \n");
            strSql.append("FROM DRG_C51BMDC \n");
            try {
                java.lang.System.@out.println(" Start Load D51BMDC " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                // When the locator returns null, the whole load is skipped: c51bmdc keeps whatever
                // it held before, and the finish message is still printed.
                con = locator.getConnection(com.drg51.constant.Constant.CURRENTDB);
                if (null != con) {
                    con.getAutoCommit();
                    java.sql.PreparedStatement pStmt = con.prepareStatement(strSql.toString());
                    java.sql.ResultSet rs = pStmt.executeQuery();
                    java.util.ArrayList atts = new java.util.ArrayList();
                    // Only the listed columns are copied, and any other columns in the table are
                    // ignored. Each name must match a result-set column, because getObject by
                    // label throws SQLException for an unknown name, and that exception reaches
                    // the catch below.
                    atts.add(new DataAttribute("CODE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("MDCMALE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("PDCMALE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("MDCFEM", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("PDCFEM", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("DESC_", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    // The new table is assigned to the static field before any row is read. If
                    // reading fails part way, the field is left pointing at an empty table rather
                    // than the previous contents.
                    DRGDAOImpl.c51bmdc = new DataTable("c51bmdc", atts);
                    if (null != rs) {
                        // Rows are gathered in a local list and added to the table only after the
                        // cursor is exhausted, so a failure in rs.next or getObject leaves no
                        // partial rows in c51bmdc.
                        java.util.ArrayList records = new java.util.ArrayList();
                        while (rs.next()) {
                            GenericRecord record = new GenericRecord(DRGDAOImpl.c51bmdc);
                            for (int i = 0; i < atts.size(); i++) {
                                DataAttribute att = (DataAttribute)atts.get(i);
                                // Values are stored exactly as getObject returns them, keyed by
                                // attribute name, with no conversion in this method; a SQL NULL
                                // arrives as null.
                                record.setValueForKey(rs.getObject(att.name()), att.name());
                            }
                            records.add(record);
                        }
                        for (int i = 0; i < records.size(); i++) {
                            DRGDAOImpl.c51bmdc.@add((GenericRecord)records.get(i));
                        }
                    }
                    rs.close();
                }
                // Start and finish messages go to standard output with timestampFormat applied to
                // the current time in milliseconds, so the gap between the two shows how long the
                // load took.
                java.lang.System.@out.println(" Finish Load D51BMDC " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception ex) {
                // Every failure is logged and then rethrown to the caller.
                this.log.error("Exception : ", ex);
                throw;
            }
            finally {
                // The connection is closed whether the load succeeded or threw. A failure while
                // closing is only logged, so it neither hides an exception already in flight nor
                // fails a load that finished.
                if (con != null) {
                    try {
                        con.close();
                    } catch (java.sql.SQLException ex) {
                        this.log.error("Exception : ", ex);
                    }
                }
            }
        }

        /// <summary>
        /// Rebuilds c51ax from DRG_C51AX; CODE and AX are both passed true. CL is declared as
        /// Float, but that type goes only into the DataAttribute, and the stored value is whatever
        /// getObject returns.
        /// </summary>
        public virtual void initialC51AX() {
            ServiceLocator locator = ServiceLocator.getInstance();

            java.sql.Connection con = null;

            java.lang.StringBuffer strSql = new java.lang.StringBuffer();
            strSql.append("SELECT * \n");
            strSql.append("FROM DRG_C51AX \n");
            try {
                java.lang.System.@out.println(" Start Load D51AX " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                con = locator.getConnection(com.drg51.constant.Constant.CURRENTDB);
                if (null != con) {
                    con.getAutoCommit();
                    java.sql.PreparedStatement pStmt = con.prepareStatement(strSql.toString());
                    java.sql.ResultSet rs = pStmt.executeQuery();
                    java.util.ArrayList atts = new java.util.ArrayList();
                    atts.add(new DataAttribute("CODE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("AX", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("CL", ikvm.@internal.ClassLiteral<java.lang.Float>.Value, false));
                    DRGDAOImpl.c51ax = new DataTable("c51ax", atts);
                    if (null != rs) {
                        java.util.ArrayList records = new java.util.ArrayList();
                        while (rs.next()) {
                            GenericRecord record = new GenericRecord(DRGDAOImpl.c51ax);
                            for (int i = 0; i < atts.size(); i++) {
                                DataAttribute att = (DataAttribute)atts.get(i);
                                record.setValueForKey(rs.getObject(att.name()), att.name());
                            }
                            records.add(record);
                        }
                        for (int i = 0; i < records.size(); i++) {
                            DRGDAOImpl.c51ax.@add((GenericRecord)records.get(i));
                        }
                    }
                    rs.close();
                }
                java.lang.System.@out.println(" Finish Load D51AX " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception ex) {
                this.log.error("Exception : ", ex);
                // A bare throw rethrows the same exception object with its stack intact, so
                // callers see the original database error rather than a wrapper.
                throw;
            }
            finally {
                if (con != null) {
                    try {
                        con.close();
                    } catch (java.sql.SQLException ex) {
                        this.log.error("Exception : ", ex);
                    }
                }
            }
        }

        /// <summary>
        /// Rebuilds c51proc from DRG_C51PROC with eleven columns, in the same way as
        /// initialC51BMDC. CODE, ORP and ORPTYPE are passed true, and PROCGR, PCPART and EXTLEV are
        /// declared Float.
        /// </summary>
        public virtual void initialC51PROC() {
            ServiceLocator locator = ServiceLocator.getInstance();

            java.sql.Connection con = null;

            java.lang.StringBuffer strSql = new java.lang.StringBuffer();
            strSql.append("SELECT * \n");
            strSql.append("FROM DRG_C51PROC \n");
            try {
                java.lang.System.@out.println(" Start Load D51PROC " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                con = locator.getConnection(com.drg51.constant.Constant.CURRENTDB);
                if (null != con) {
                    con.getAutoCommit();
                    java.sql.PreparedStatement pStmt = con.prepareStatement(strSql.toString());
                    java.sql.ResultSet rs = pStmt.executeQuery();
                    java.util.ArrayList atts = new java.util.ArrayList();
                    atts.add(new DataAttribute("CODE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("ORP", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("ORPTYPE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("SEX", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("SITE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("PROCGR", ikvm.@internal.ClassLiteral<java.lang.Float>.Value, false));
                    atts.add(new DataAttribute("PCPART", ikvm.@internal.ClassLiteral<java.lang.Float>.Value, false));
                    atts.add(new DataAttribute("EXTLEV", ikvm.@internal.ClassLiteral<java.lang.Float>.Value, false));
                    atts.add(new DataAttribute("DESC_", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("DRGUSE", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("MAYUN", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    DRGDAOImpl.c51proc = new DataTable("c51proc", atts);
                    if (null != rs) {
                        java.util.ArrayList records = new java.util.ArrayList();
                        while (rs.next()) {
                            GenericRecord record = new GenericRecord(DRGDAOImpl.c51proc);
                            // Every listed attribute is set on each record, so each row costs
                            // eleven getObject lookups; for example, 1,000 rows make 11,000 calls.
                            for (int i = 0; i < atts.size(); i++) {
                                DataAttribute att = (DataAttribute)atts.get(i);
                                record.setValueForKey(rs.getObject(att.name()), att.name());
                            }
                            records.add(record);
                        }
                        for (int i = 0; i < records.size(); i++) {
                            DRGDAOImpl.c51proc.@add((GenericRecord)records.get(i));
                        }
                    }
                    rs.close();
                }
                java.lang.System.@out.println(" Finish Load D51PROC " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception ex) {
                this.log.error("Exception : ", ex);
                throw;
            }
            finally {
                if (con != null) {
                    try {
                        con.close();
                    } catch (java.sql.SQLException ex) {
                        this.log.error("Exception : ", ex);
                    }
                }
            }
        }

        /// <summary>
        /// Rebuilds c51da from DRG_C51DA, the one table here without a CODE column. DAGGER and
        /// ASTERISK are the two attributes passed true, and PDX and SDX are plain strings.
        /// </summary>
        public virtual void initialC51DA() {
            ServiceLocator locator = ServiceLocator.getInstance();

            java.sql.Connection con = null;

            java.lang.StringBuffer strSql = new java.lang.StringBuffer();
            strSql.append("SELECT * \n");
            strSql.append("FROM DRG_C51DA \n");
            try {
                java.lang.System.@out.println(" Start Load D51DA " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
                con = locator.getConnection(com.drg51.constant.Constant.CURRENTDB);
                if (null != con) {
                    con.getAutoCommit();
                    java.sql.PreparedStatement pStmt = con.prepareStatement(strSql.toString());
                    java.sql.ResultSet rs = pStmt.executeQuery();
                    java.util.ArrayList atts = new java.util.ArrayList();
                    atts.add(new DataAttribute("DAGGER", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("ASTERISK", ikvm.@internal.ClassLiteral<java.lang.String>.Value, true));
                    atts.add(new DataAttribute("PDX", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    atts.add(new DataAttribute("SDX", ikvm.@internal.ClassLiteral<java.lang.String>.Value, false));
                    DRGDAOImpl.c51da = new DataTable("c51da", atts);
                    if (null != rs) {
                        java.util.ArrayList records = new java.util.ArrayList();
                        // An empty result set skips this loop but still leaves c51da replaced by
                        // an empty table, because the table is created before any row is read.
                        while (rs.next()) {
                            GenericRecord record = new GenericRecord(DRGDAOImpl.c51da);
                            for (int i = 0; i < atts.size(); i++) {
                                DataAttribute att = (DataAttribute)atts.get(i);
                                record.setValueForKey(rs.getObject(att.name()), att.name());
                            }
                            records.add(record);
                        }
                        for (int i = 0; i < records.size(); i++) {
                            DRGDAOImpl.c51da.@add((GenericRecord)records.get(i));
                        }
                    }
                    rs.close();
                }
                java.lang.System.@out.println(" Finish Load D51DA " + this.timestampFormat.format(java.lang.Long.valueOf(java.lang.System.currentTimeMillis())));
            }
            catch (java.lang.Exception ex) {
                // Errors are logged and then rethrown to the caller.
                this.log.error("Exception : ", ex);
                throw;
            }
            finally {
                if (con != null) {
                    try {
                        con.close();
                    } catch (java.sql.SQLException ex) {
                        this.log.error("Exception : ", ex);
                    }
                }
            }
        }
    }
}
