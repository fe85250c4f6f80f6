/*
 * Fills four shared in-memory tables (c51dcv, c51drg, c51adjrw, c51prpdc) from database tables
 * with matching names, with one method per table. Each method gets a connection to
 * Constant.CURRENTDB from the ServiceLocator singleton and runs one query. It then declares the
 * table's attributes, assigns a fresh DataTable to the instance field, and copies each result row
 * into a GenericRecord by using the attribute names as column labels. The records are added to the
 * table only once the whole result set has been read. Every method prints start and finish times,
 * logs and rethrows failures that map to Java exceptions, and closes the connection in a finally
 * block. No method reads a table that another one fills, so the shown code needs no call order.
 */
using System;
using System.Collections.Generic;
using java.lang;
using java.sql;
using java.util;
using IKVM.Runtime;
using gov.brivavik.tools.data;

using com.drg51.constant;

namespace com.drg51.dao{
    public partial class DRGDAOImpl : java.lang.Object , DRGDAO
    {

        /// <summary>
        /// Loads DRG_C51DCV into the shared c51dcv table, one record per row, with PDRG and FDRG as
        /// the only columns. Failures are logged and then rethrown to the caller.
        /// </summary>
        public  virtual  void  initialC51DCV()   
        {


            ServiceLocator cs = ServiceLocator.getInstance();  
            // The connection is declared outside the try so that the finally block can still see
            // it and close it, whichever step fails.
            Connection con = null;            
            StringBuffer strbuffer = new StringBuffer();

            // SELECT * returns every column, but only the attributes declared below are copied, by
            // name, so extra columns in DRG_C51DCV are ignored.
            strbuffer.append("SELECT * \n");
            strbuffer.append("FROM DRG_C51DCV \n");


                try {

                    // Start and finish times are printed with timestampFormat to standard output, separately
                    // from the error log, so timing appears even when logging is off.
                    java.lang.System.@out.println(" Start Load D51DCV "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                    // If the locator returns null, the whole load block is skipped: c51dcv keeps
                    // whatever table it held before, the finish line is still printed, and the
                    // method returns normally.
                    con = cs.getConnection(Constant.CURRENTDB);
                    if(!(con == null))
                    {
                        bool autocommit = con.getAutoCommit();
                        PreparedStatement strbuffer_ = con.prepareStatement(strbuffer.ToString());
                        ResultSet rs = strbuffer_.executeQuery();
                        ArrayList c51dcvAttribute = new ArrayList();
                        // PDRG is created with true as the third DataAttribute argument, and FDRG
                        // with false.
                        c51dcvAttribute.add(new DataAttribute("PDRG",typeof (string),true));
                        c51dcvAttribute.add(new DataAttribute("FDRG",typeof (string),false));

                        // The field is replaced before any row is read. If reading fails partway,
                        // the field is left holding this new empty table, because rows are only
                        // added after the loop ends.
                        c51dcv = new DataTable("c51dcv",c51dcvAttribute);
                        if(!(rs == null))
                        {
                            List<GenericRecord> c51dcvValues = new List<GenericRecord>();

                        while(rs.next())
                        {
                            GenericRecord c51dcvrec = new GenericRecord(c51dcv);
                            // Attribute order drives the copy: each attribute's name is used both
                            // as the result-set column label and as the record key, so column PDRG
                            // goes into key PDRG.
                            for(global::System.Int32 i=0;i<c51dcvAttribute.size();i+=1)
                            {


                                // The value is stored as getObject returns it, including null for
                                // a SQL NULL; this method makes no conversion to the declared
                                // string type.
                                c51dcvrec.setValueForKey(rs.getObject(((DataAttribute)c51dcvAttribute.get(i)).name()),((DataAttribute)c51dcvAttribute.get(i)).name());


                            }

                            c51dcvValues.Add(c51dcvrec);

                        }

                        // Records are added in the order the rows came back from the query.
                        for(global::System.Int32 inc=0;inc<c51dcvValues.Count;inc+=1)
                        {
                            c51dcv.add(c51dcvValues[inc]);
                        }
                    }

                        rs.close();

                    }
                    java.lang.System.@out.println(" Finish Load D51DCV "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                }catch(global::System.Exception ex)
                {
                    // The caught .NET exception is mapped to its Java exception form. If that
                    // gives null, the exception is rethrown without logging; otherwise it is
                    // logged and then rethrown the same way.
                    java.lang.Exception mapped = ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
                    if (mapped == null)
                    {
                        throw;
                    }
                    java.lang.Exception e = mapped;
                    log.error("Exception : ",e);
                    // A bare throw rethrows the original caught exception with its stack trace,
                    // not the mapped object that was logged.
                    throw;
                }finally
                {
                    // The finally block runs on success and failure alike, and close is attempted
                    // only if a connection was actually obtained.
                    if (con != null)
                    {
                        try {

                            con.close();
                        }catch(SQLException dbe)
                        {
                            // A failure to close is logged and swallowed, so it neither replaces
                            // an exception that is already propagating nor fails a load that
                            // otherwise succeeded.
                            log.error("Exception : ",dbe);
                        }
                    }
                }


        }

        /// <summary>
        /// Loads DRG_C51DRG into c51drg, keyed by DRG. Failures are logged and then rethrown, as in
        /// the other loaders.
        /// </summary>
        public  virtual  void  initialC51DRG()   
        {


            ServiceLocator cs = ServiceLocator.getInstance();  
            Connection con = null;            
            StringBuffer strbuffer = new StringBuffer();

            // Unlike the other loaders, this query lists its columns explicitly, so exactly these
            // eight are fetched and each one must exist in DRG_C51DRG.
            strbuffer.append("SELECT MDC,DC,DRG,RW,WTLOS,OT,MDF,DRGNAME \n");
            strbuffer.append("FROM DRG_C51DRG \n");




                try {

                    java.lang.System.@out.println(" Start Load D51DRG "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));


                    con = cs.getConnection(Constant.CURRENTDB);
                    if(!(con == null))
                    {
                        bool autocommit = con.getAutoCommit();
                        PreparedStatement strbuffer_ = con.prepareStatement(strbuffer.ToString());
                        ResultSet rs = strbuffer_.executeQuery();
                        ArrayList c51drgAttribute = new ArrayList();
                        c51drgAttribute.add(new DataAttribute("MDC",typeof (string),false));
                        c51drgAttribute.add(new DataAttribute("DC",typeof (string),false));
                        // DRG is the only attribute here created with true as the third argument;
                        // the other seven pass false.
                        c51drgAttribute.add(new DataAttribute("DRG",typeof (string),true));
                        // RW, WTLOS, OT and MDF are declared as java.lang.Number, but the stored
                        // values come straight from getObject with no conversion in this method.
                        c51drgAttribute.add(new DataAttribute("RW",typeof (java.lang.Number),false));
                        c51drgAttribute.add(new DataAttribute("WTLOS",typeof (java.lang.Number),false));
                        c51drgAttribute.add(new DataAttribute("OT",typeof (java.lang.Number),false));
                        c51drgAttribute.add(new DataAttribute("MDF",typeof (java.lang.Number),false));
                        c51drgAttribute.add(new DataAttribute("DRGNAME",typeof (string),false));

                        // As in the other loaders, the field is replaced before rows are copied,
                        // so a failure while reading leaves c51drg empty rather than keeping its
                        // previous contents.
                        c51drg = new DataTable("c51drg",c51drgAttribute);
                        if(!(rs == null))
                        {
                            List<GenericRecord> c51drgValues = new List<GenericRecord>();

                        while(rs.next())
                        {
                            GenericRecord c51drgrec = new GenericRecord(c51drg);
                            for(global::System.Int32 i=0;i<c51drgAttribute.size();i+=1)
                            {

                                // The attribute name is compared ignoring case, so OT and MDF take
                                // the two defaulting branches and every other attribute takes the
                                // plain copy.
                                if("OT".Equals(((DataAttribute)c51drgAttribute.get(i)).name(), StringComparison.OrdinalIgnoreCase))
                                {
                                    object valueType = rs.getObject(((DataAttribute)c51drgAttribute.get(i)).name());


                                    // A SQL NULL in OT becomes Integer 0. For example, a row with
                                    // OT NULL and RW NULL stores 0 under OT but leaves RW null.
                                    c51drgrec.setValueForKey((valueType != null)?valueType:Integer.valueOf(0),((DataAttribute)c51drgAttribute.get(i)).name());

                                }else if("MDF".Equals(((DataAttribute)c51drgAttribute.get(i)).name(), StringComparison.OrdinalIgnoreCase))
                                {
                                    object valueType = rs.getObject(((DataAttribute)c51drgAttribute.get(i)).name());


                                    // MDF gets the same null-to-0 default as OT; a non-null value
                                    // is stored unchanged.
                                    c51drgrec.setValueForKey((valueType != null)?valueType:Integer.valueOf(0),((DataAttribute)c51drgAttribute.get(i)).name());

                                }else
                                {
                                    // For MDC, DC, DRG, RW, WTLOS and DRGNAME, nulls pass through
                                    // unchanged.
                                    c51drgrec.setValueForKey(rs.getObject(((DataAttribute)c51drgAttribute.get(i)).name()),((DataAttribute)c51drgAttribute.get(i)).name());

                                }


                            }

                            c51drgValues.Add(c51drgrec);

                        }

                        // The collected records are moved into c51drg in row order only after the
                        // result set has been fully read.
                        for(global::System.Int32 inc=0;inc<c51drgValues.Count;inc+=1)
                        {
                            c51drg.add(c51drgValues[inc]);
                        }
                    }

                        rs.close();

                    }
                    // This line is also reached when no connection was obtained, so a finish
                    // message alone does not prove that c51drg was reloaded.
                    java.lang.System.@out.println(" Finish Load D51DRG "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                }catch(global::System.Exception ex)
                {
                    java.lang.Exception mapped = ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
                    // Exceptions that can be mapped to a Java exception are logged and rethrown.
                    // Any others propagate to the caller unchanged.
                    if (mapped == null)
                    {
                        throw;
                    }
                    java.lang.Exception e = mapped;
                    log.error("Exception : ",e);
                    throw;
                }finally
                {
                    if (con != null)
                    {
                        try {

                            // Closing is the only cleanup done here; an SQLException from close is
                            // logged and not thrown.
                            con.close();
                        }catch(SQLException dbe)
                        {
                            log.error("Exception : ",dbe);
                        }
                    }
                }


        }

        /// <summary>
        /// Loads DRG_C51ADJRW into c51adjrw with six attributes, all created with true as the third
        /// argument. Failures are logged and rethrown as in the other loaders.
        /// </summary>
        public  virtual  void  initialC51ADJRW()   
        {


            ServiceLocator cs = ServiceLocator.getInstance();  
            Connection con = null;            
            StringBuffer strbuffer = new StringBuffer();

            strbuffer.append("SELECT * \n");
            strbuffer.append("FROM DRG_C51ADJRW \n");


                try {

                    java.lang.System.@out.println(" Start Load D51ADJRW "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                    // A null connection skips the load, and c51adjrw keeps its previous table.
                    con = cs.getConnection(Constant.CURRENTDB);
                    if(!(con == null))
                    {
                        bool autocommit = con.getAutoCommit();
                        PreparedStatement strbuffer_ = con.prepareStatement(strbuffer.ToString());
                        ResultSet rs = strbuffer_.executeQuery();
                        ArrayList c51adjrwAttribute = new ArrayList();
                        c51adjrwAttribute.add(new DataAttribute("ADJ",typeof (string),true));
                        c51adjrwAttribute.add(new DataAttribute("DC",typeof (string),true));
                        c51adjrwAttribute.add(new DataAttribute("CASEADJ",typeof (string),true));
                        c51adjrwAttribute.add(new DataAttribute("DCTYPE",typeof (string),true));
                        // LOSOT and PRW are declared as java.lang.Float, but what is stored is the
                        // object that getObject returns for the column.
                        c51adjrwAttribute.add(new DataAttribute("LOSOT",typeof (java.lang.Float),true));
                        c51adjrwAttribute.add(new DataAttribute("PRW",typeof (java.lang.Float),true));

                        // The new table takes the place of the old one here, before the rows are
                        // copied into it.
                        c51adjrw = new DataTable("c51adjrw",c51adjrwAttribute);
                        if(!(rs == null))
                        {
                            List<GenericRecord> c51adjrwValues = new List<GenericRecord>();

                        while(rs.next())
                        {
                            GenericRecord c51adjrwrec = new GenericRecord(c51adjrw);
                            for(global::System.Int32 i=0;i<c51adjrwAttribute.size();i+=1)
                            {


                                // Every attribute is read by name from SELECT *, so all six
                                // columns must exist in DRG_C51ADJRW, or the load fails and the
                                // error is logged and rethrown.
                                c51adjrwrec.setValueForKey(rs.getObject(((DataAttribute)c51adjrwAttribute.get(i)).name()),((DataAttribute)c51adjrwAttribute.get(i)).name());


                            }

                            // Each row becomes one record, and the records are held in the list
                            // until the loop ends.
                            c51adjrwValues.Add(c51adjrwrec);

                        }

                        // Moving the records into the table after the loop means a mid-read
                        // failure adds nothing to c51adjrw.
                        for(global::System.Int32 inc=0;inc<c51adjrwValues.Count;inc+=1)
                        {
                            c51adjrw.add(c51adjrwValues[inc]);
                        }
                    }

                        rs.close();

                    }
                    // The finish time is printed only when no exception escaped, whether or not a
                    // connection was obtained.
                    java.lang.System.@out.println(" Finish Load D51ADJRW "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                }catch(global::System.Exception ex)
                {
                    // Only exceptions that map to a Java exception reach log.error; in both
                    // branches the original exception goes on to the caller.
                    java.lang.Exception mapped = ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
                    if (mapped == null)
                    {
                        throw;
                    }
                    java.lang.Exception e = mapped;
                    log.error("Exception : ",e);
                    throw;
                }finally
                {
                    // The connection opened above is closed here on every path on which one was
                    // obtained.
                    if (con != null)
                    {
                        try {

                            con.close();
                        }catch(SQLException dbe)
                        {
                            log.error("Exception : ",dbe);
                        }
                    }
                }


        }

        /// <summary>
        /// Loads DRG_C51PRPDC into c51prpdc with CODE, MDC and PDC, all created with true as the
        /// third argument. Reading, error handling and cleanup follow the same steps as
        /// initialC51DCV.
        /// </summary>
        public  virtual  void  initialC51PRPDC()   
        {


            ServiceLocator cs = ServiceLocator.getInstance();  
            Connection con = null;            
            StringBuffer strbuffer = new StringBuffer();

            strbuffer.append("SELECT * \n");
            strbuffer.append("FROM DRG_C51PRPDC \n");


                try {

                    java.lang.System.@out.println(" Start Load D51PRPDC "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                    // When the locator returns null, c51prpdc is left as it was and the method
                    // still finishes normally.
                    con = cs.getConnection(Constant.CURRENTDB);
                    if(!(con == null))
                    {
                        bool autocommit = con.getAutoCommit();
                        PreparedStatement strbuffer_ = con.prepareStatement(strbuffer.ToString());
                        ResultSet rs = strbuffer_.executeQuery();
                        ArrayList c51prpdcAttribute = new ArrayList();
                        c51prpdcAttribute.add(new DataAttribute("CODE",typeof (string),true));
                        c51prpdcAttribute.add(new DataAttribute("MDC",typeof (string),true));
                        c51prpdcAttribute.add(new DataAttribute("PDC",typeof (string),true));

                        // The field is reassigned before rows are read, so a failure while reading
                        // leaves it as an empty table.
                        c51prpdc = new DataTable("c51prpdc",c51prpdcAttribute);
                        if(!(rs == null))
                        {
                            List<GenericRecord> c51prpdcValues = new List<GenericRecord>();

                        while(rs.next())
                        {
                            GenericRecord c51prpdcrec = new GenericRecord(c51prpdc);
                            for(global::System.Int32 i=0;i<c51prpdcAttribute.size();i+=1)
                            {


                                // Every attribute is read by name from SELECT *, so if CODE, MDC
                                // or PDC is missing from DRG_C51PRPDC, getObject fails and the
                                // load is logged and rethrown.
                                c51prpdcrec.setValueForKey(rs.getObject(((DataAttribute)c51prpdcAttribute.get(i)).name()),((DataAttribute)c51prpdcAttribute.get(i)).name());


                            }

                            c51prpdcValues.Add(c51prpdcrec);

                        }

                        // The list is drained into c51prpdc only after the result set has been
                        // fully read, in row order.
                        for(global::System.Int32 inc=0;inc<c51prpdcValues.Count;inc+=1)
                        {
                            c51prpdc.add(c51prpdcValues[inc]);
                        }
                    }

                        rs.close();

                    }
                    java.lang.System.@out.println(" Finish Load D51PRPDC "+timestampFormat.format(Long.valueOf(java.lang.System.currentTimeMillis())));

                }catch(global::System.Exception ex)
                {
                    // As in the other loaders, exceptions that map to Java exceptions are logged
                    // before being rethrown, and others are rethrown without logging.
                    java.lang.Exception mapped = ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
                    if (mapped == null)
                    {
                        throw;
                    }
                    java.lang.Exception e = mapped;
                    log.error("Exception : ",e);
                    throw;
                }finally
                {
                    if (con != null)
                    {
                        try {

                            // An error from close is logged here and not rethrown, so it cannot
                            // mask an exception from the load itself.
                            con.close();
                        }catch(SQLException dbe)
                        {
                            log.error("Exception : ",dbe);
                        }
                    }
                }


        }

    }
}
