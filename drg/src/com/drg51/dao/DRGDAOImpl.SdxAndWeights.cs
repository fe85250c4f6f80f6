/*
 * Looks up reference records for diagnosis and procedure codes and case weights, each query built
 * as a HashMap of column names to values and passed with a SortOrdering to one of the record
 * sources (c51ax, c51i10, c51da, c51dc, c51ccex, c51dcv, c51drg, c51adjrw, c51proc). The methods
 * share only those sources and the log, and none depends on another being called first. Each
 * method catches any exception. If IKVM's ByteCodeHelper maps it to a java.lang.Exception, the
 * method logs it and returns whatever result it has built so far or its default. If the exception
 * cannot be mapped, it is rethrown.
 */
using com.drg5.model;
using com.drg5.model.util;
using com.drg51.util;
using gov.brivavik.tools.data;
using IKVM.Runtime;
using java.lang;
using java.util;
using org.apache.log4j;
using Object = java.lang.Object;
using Condition = com.drg51.util.Condition;

namespace com.drg51.dao
{
    public partial class DRGDAOImpl : Object, DRGDAO
    {
        /// <summary>
        /// Builds one ManSdxM per input code, in the same order as the input. A null array gives
        /// null. If an exception stops the loop at some index, the entries from that index on stay
        /// null, but the array is still returned.
        /// </summary>
        public virtual ManSdxM[] SdxMdc(string[] sdx, string mdc, string pdc)
        {
            if (sdx == null) return null;
            ManSdxM[] manSdx = new ManSdxM[sdx.Length];
            try
            {
                for (int i = 0; i < sdx.Length; i++)
                {
                    manSdx[i] = new ManSdxM();
                    manSdx[i].setCode(String.instancehelper_trim(sdx[i]));
                    HashMap nameArguments = new HashMap();
                    // The same trimmed code is the key for both the c51ax query and the c51i10
                    // query below.
                    nameArguments.put("CODE", String.instancehelper_trim(sdx[i]));
                    List records = c51ax.getRecords(nameArguments, new SortOrdering("CODE"));
                    for (int i2 = 0; i2 < records.size(); i2++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i2);
                        string ax = String.instancehelper_trim(Condition.isEmpty(genericRecord.stringValueForKey("AX")) ? "" : genericRecord.stringValueForKey("AX"));
                        // Collects every AX value, in CODE order, into one colon-joined string.
                        // For example, records "A" then "B" give "A:B". An empty AX counts as "",
                        // so "" followed by "B" gives ":B".
                        if (manSdx[i].getAx() == null)
                        {
                            manSdx[i].setAx(ax);
                        }
                        else
                        {
                            manSdx[i].setAx(new StringBuilder().append(manSdx[i].getAx()).append(":").append(ax).toString());
                        }
                    }
                    List records2 = c51i10.getRecords(nameArguments, new SortOrdering("CODE"));
                    for (int j = 0; j < records2.size(); j++)
                    {
                        GenericRecord record2 = (GenericRecord)records2.get(j);
                        // If there are several c51i10 rows, each one overwrites the fields, so the
                        // last row wins. If there are none, only the code and AX are set.
                        manSdx[i].setCode(record2.stringValueForKey("CODE"));
                        // The single-character flags take the first character of the column value.
                        // A null value is replaced with " " first, so it becomes a space.
                        manSdx[i].setSex(String.instancehelper_charAt(FormatUtil.replaceNull(record2.stringValueForKey("SEX"), " "), 0));
                        manSdx[i].setAccPdx(String.instancehelper_charAt(FormatUtil.replaceNull(record2.stringValueForKey("ACCPDX"), " "), 0));
                        manSdx[i].setAgedUse(String.instancehelper_charAt(FormatUtil.replaceNull(record2.stringValueForKey("AGEDUSE"), " "), 0));
                        manSdx[i].setAgedMin(record2.intValueForKey("AGEDMIN"));
                        manSdx[i].setAgeMin(record2.intValueForKey("AGEMIN"));
                        manSdx[i].setAgeMax(record2.intValueForKey("AGEMAX"));
                        manSdx[i].setMdc(record2.stringValueForKey("MDC"));
                        manSdx[i].setPdc(record2.stringValueForKey("PDC"));
                        manSdx[i].setTrauma(record2.stringValueForKey("TRAUMA"));
                        manSdx[i].setCc(record2.intValueForKey("CC"));
                        manSdx[i].setMainCC(record2.stringValueForKey("MAINCC"));
                        manSdx[i].setCcRow(record2.intValueForKey("CCROW"));
                    }
                    // Blank-fills any string field still null. This covers a code with no AX rows
                    // or no c51i10 row, so callers get "" rather than null for these four fields.
                    if (manSdx[i].getAx() == null) manSdx[i].setAx("");
                    if (manSdx[i].getPdc() == null) manSdx[i].setPdc("");
                    if (manSdx[i].getTrauma() == null) manSdx[i].setTrauma("");
                    if (manSdx[i].getMainCC() == null) manSdx[i].setMainCC("");
                    // Clears the map and lists after each code, because a new map and new lists
                    // are created on the next pass.
                    nameArguments.clear();
                    records.clear();
                    records2.clear();
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return manSdx;
        }

        /// <summary>
        /// Returns the ASTERISK value of the last c51da row that matches both the dagger and
        /// asterisk codes. It returns null when there is no match or when a mapped exception is
        /// logged.
        /// </summary>
        public virtual string manDa(string pdx, string sdx)
        {
            string result = null;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("DAGGER", pdx);
                nameArguments.put("ASTERISK", sdx);
                List records = c51da.getRecords(nameArguments, new SortOrdering("DAGGER"));
                if (records != null)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i);
                        result = genericRecord.stringValueForKey("ASTERISK");
                    }
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return result;
        }

        /// <summary>
        /// Returns the DCCOL value of the last matching c51dc row as text, or null if no row
        /// matches.
        /// </summary>
        public virtual string getDcCol(string dc)
        {
            string result = null;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("DC", dc);
                List records = c51dc.getRecords(nameArguments, new SortOrdering("DC"));
                if (records != null)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i);
                        // The column is read as an int and turned into text with StringBuilder, so
                        // a value of 12 becomes "12".
                        string dcCol = new StringBuilder().append(genericRecord.intValueForKey("DCCOL")).toString();
                        // If the text has a '.', only the part before it is kept. Otherwise the
                        // whole text is used. For example, "12" stays "12". Empty text leaves the
                        // result unchanged.
                        if (!Condition.isEmpty(dcCol) && String.instancehelper_indexOf(dcCol, ".") > -1)
                        {
                            result = String.instancehelper_substring(dcCol, 0, String.instancehelper_indexOf(dcCol, "."));
                        }
                        else if (!Condition.isEmpty(dcCol) && String.instancehelper_indexOf(dcCol, ".") == -1)
                        {
                            result = dcCol;
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return result;
        }

        /// <summary>
        /// Checks whether a c51ccex row pairs the given mainCC (CC10) with the given pdx
        /// (NOTFOR10). The answer is true if any matching row has a non-empty NOTFOR10. It stays
        /// false when there is no row or a mapped exception is logged.
        /// </summary>
        public virtual bool inExclusionList(string mainCC, string pdx)
        {
            bool excluded = false;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("CC10", mainCC);
                nameArguments.put("NOTFOR10", pdx);
                List records = c51ccex.getRecords(nameArguments, new SortOrdering("NOTFOR10"));
                if (records != null)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i);
                        if (!Condition.isEmpty(genericRecord.stringValueForKey("NOTFOR10")))
                        {
                            excluded = true;
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return excluded;
        }

        /// <summary>
        /// Changes the DRGM passed in and returns that same object. First it looks for c51dcv
        /// mappings from this DRG (PDRG) to another DRG (FDRG). If mappings exist, the weights come
        /// from the mapped DRG. If not, they come from the DRG itself.
        /// </summary>
        public virtual DRGM readRw(DRGM drgM)
        {
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("PDRG", drgM.getDrg());
                List records = c51dcv.getRecords(nameArguments, new SortOrdering("PDRG"));
                if (records != null && records.size() > 0)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i);
                        // FDRG is trimmed before it is used as the c51drg key and stored as the
                        // new DRG. If no c51drg row exists for it, drgM keeps its original DRG and
                        // weights.
                        string fdrg = String.instancehelper_trim(genericRecord.stringValueForKey("FDRG"));
                        HashMap nameArguments2 = new HashMap();
                        nameArguments2.put("DRG", fdrg);
                        List records2 = c51drg.getRecords(nameArguments2, new SortOrdering("DRG"));
                        if (records2 != null)
                        {
                            for (int j = 0; j < records2.size(); j++)
                            {
                                GenericRecord genericRecord2 = (GenericRecord)records2.get(j);
                                // Every mapping and every weight row overwrites the previous
                                // values, so the last row processed decides the final DRG, RW,
                                // WTLOS, OT and OF.
                                drgM.setDrg(fdrg);
                                drgM.setRw(genericRecord2.doubleValueForKey("RW"));
                                drgM.setWtlos(genericRecord2.doubleValueForKey("WTLOS"));
                                drgM.setOt(genericRecord2.doubleValueForKey("OT"));
                                // An empty MDF becomes 0.0 instead of being read as a double.
                                drgM.setOf(Condition.isEmpty(genericRecord2.valueForKey("MDF")) ? 0.0 : genericRecord2.doubleValueForKey("MDF"));
                            }
                        }
                    }
                }
                else
                {
                    // When there is no mapping, the DRG is kept as it is and only the weights are
                    // filled in from c51drg. If no row is found, drgM comes back unchanged.
                    HashMap nameArguments3 = new HashMap();
                    nameArguments3.put("DRG", drgM.getDrg());
                    List records3 = c51drg.getRecords(nameArguments3, new SortOrdering("DRG"));
                    if (records3 != null)
                    {
                        for (int k = 0; k < records3.size(); k++)
                        {
                            GenericRecord genericRecord3 = (GenericRecord)records3.get(k);
                            drgM.setDrg(drgM.getDrg());
                            drgM.setRw(genericRecord3.doubleValueForKey("RW"));
                            drgM.setWtlos(genericRecord3.doubleValueForKey("WTLOS"));
                            drgM.setOt(genericRecord3.doubleValueForKey("OT"));
                            drgM.setOf(Condition.isEmpty(genericRecord3.valueForKey("MDF")) ? 0.0 : genericRecord3.doubleValueForKey("MDF"));
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return drgM;
        }

        /// <summary>
        /// Finds the PRW for a case-adjustment and discharge-type pair at one LOS/OT value. Rows
        /// are sorted by PRW, and the first row whose LOSOT equals losOt is used. If no row
        /// matches, the result is 0.0.
        /// </summary>
        public virtual double adjRw(string caseAdj, string dcType, double losOt)
        {
            double prw = 0.0;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("CASEADJ", caseAdj);
                nameArguments.put("DCTYPE", dcType);
                List records = c51adjrw.getRecords(nameArguments, new SortOrdering("PRW"));
                if (records != null)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord genericRecord = (GenericRecord)records.get(i);
                        // This is an exact double comparison. For example, losOt 3.0 matches a row
                        // with LOSOT 3.0, but 3.0 and 2.9999 do not match.
                        if (genericRecord.doubleValueForKey("LOSOT") == losOt)
                        {
                            // An empty PRW gives 0.0. The break stops the search at the first
                            // match, so later rows with the same LOSOT are ignored.
                            prw = Condition.isEmpty(genericRecord.valueForKey("PRW")) ? 0.0 : genericRecord.doubleValueForKey("PRW");
                            break;
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return prw;
        }

        /// <summary>
        /// Reports whether the code has at least one c51i10 row. A null or empty code is searched
        /// as "", and the result is false when a mapped exception is logged.
        /// </summary>
        public virtual bool isC51I10(string code)
        {
            bool exists = false;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("CODE", Condition.isEmpty(code) ? "" : String.instancehelper_trim(code));
                List records = c51i10.getRecords(nameArguments, new SortOrdering("CODE"));
                if (records.size() > 0) exists = true;
                nameArguments.clear();
                records.clear();
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return exists;
        }

        /// <summary>
        /// Works the same way as isC51I10, but checks the c51proc source. A null or empty code is
        /// searched as "", and the result is false if a mapped exception is logged.
        /// </summary>
        public virtual bool isProc(string code)
        {
            bool exists = false;
            try
            {
                HashMap nameArguments = new HashMap();
                nameArguments.put("CODE", Condition.isEmpty(code) ? "" : String.instancehelper_trim(code));
                List records = c51proc.getRecords(nameArguments, new SortOrdering("CODE"));
                if (records.size() > 0) exists = true;
                nameArguments.clear();
                records.clear();
            }
            catch (System.Exception ex)
            {
                Exception e = ByteCodeHelper.MapException<Exception>(ex, ByteCodeHelper.MapFlags.None);
                if (e == null) throw;
                log.error("Exception : ", e);
            }
            return exists;
        }
    }
}
