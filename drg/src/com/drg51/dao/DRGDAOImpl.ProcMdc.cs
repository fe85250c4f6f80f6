/*
 * Builds ManProcM procedure entries from procedure code strings by reading several record sources
 * that are keyed on a CODE value. Each input such as "1234", "1234>2" or "1234=2" is split into a
 * base code and an optional suffix, and the base code is looked up in c51proc for its group, sex,
 * part, extension level, ORP, SITE and DRG-use values. The extension level and the mdc argument
 * turn the suffix into a normalised code, which decides the c51prpdc codes that add colon-joined
 * PDC values and the c51ax codes that add colon-joined AX values. The array overload repeats this
 * for each code and skips any code that has no c51proc match. The single-code overload returns a
 * new ManProcM for such a code and filters its suffixed PDC lookups by mdc. Each code gets one
 * pcdMap that is rewritten between queries, so each query sees only the keys set just before it.
 */
using System;
using System.Collections.Generic;

using com.drg5.model;

using gov.brivavik.tools.data;

using com.drg51.util;

namespace com.drg51.dao
{
    public partial class DRGDAOImpl : DRGDAO
    {
        /**
         * <pre>
         * 1. MethodName: ProcMdc
         * 2. ClassName : DRGDAOImpl
         * 5. 작성일    : 2009. 4. 24. 오후 2:04:24
         * </pre>
         * @method명 : ProcMdc
         * @param proc
         * @param mdc
         * @param pdxPdc
         * @return
         */
        public virtual ManProcM[] ProcMdc(String[] proc, String mdc, String pdxPdc)
        {
            // Holds one entry per input code that had a c51proc match, in the order of proc.
            List<ManProcM> list = new List<ManProcM>();

            // One try spans the whole loop, so an exception on any code stops work on the
            // remaining codes.
            try
            {
                /**
                 * 처지 배열에 담아짐
                 */
                foreach (String pcd in proc)
                {
                    ManProcM manproc = new ManProcM();
                    // The trimmed raw input is only a provisional code. It is replaced by the
                    // c51proc CODE and then by the bare base code or the base plus ">1" further
                    // down.
                    manproc.setCode(pcd.Trim());

                    // Splits on '>' first and falls back to '=' only when there is no '>'. So
                    // "1234>2" and "1234=2" both give base "1234" and suffix "2", and a code with
                    // neither separator stays a one-element array.
                    String[] procCd = pcd.Split(">".ToCharArray());

                    if (procCd.Length == 1)
                    {
                        procCd = pcd.Split("=".ToCharArray());
                    }

                    // This map is the query filter for every lookup of this code. MDC is never
                    // added to it in this overload, so the later removals of MDC find nothing and
                    // no lookup here is narrowed by mdc.
                    java.util.Map pcdMap = new java.util.HashMap();
                    // The base code is trimmed for this first lookup only. Later keys built from
                    // procCd[0] use it untrimmed.
                    pcdMap.put("CODE", procCd[0].Trim());

                    // When this returns no rows, the whole body below is skipped and this code
                    // adds no entry.
                    java.util.List records = c51proc.getRecords(pcdMap, new SortOrdering("CODE"));
                    if (records != null && records.size() > 0)
                    {
                        // Each row overwrites the same fields, so when one code has several rows
                        // the last row in CODE order wins.
                        for (int i = 0; i < records.size(); i++)
                        {
                            GenericRecord record = (GenericRecord)records.get(i);

                            manproc.setCode(record.stringValueForKey("CODE"));
                            manproc.setProcGr(record.intValueForKey("PROCGR"));
                            // Only the first character of the SEX, ORP and SITE values is kept,
                            // after FormatUtil.replaceNull with a space as its fallback argument.
                            manproc.setSex(FormatUtil.replaceNull(
                                    record.stringValueForKey("SEX"), " ")[0]);

                            manproc.setPcPart(record.intValueForKey("PCPART"));
                            manproc.setExtLv(record.intValueForKey("EXTLEV"));
                            manproc.setProcGr(record.intValueForKey("PROCGR"));
                            manproc.setOrp(FormatUtil.replaceNull(
                                    record.stringValueForKey("ORP"), " ")[0]);
                            manproc.setSite(FormatUtil.replaceNull(
                                    record.stringValueForKey("SITE"), " ")[0]);
                            // DRGUSE is compared with "Y" ignoring case, so "y" also sets the flag
                            // and any other value clears it.
                            manproc.setDrgUse(record.stringValueForKey("DRGUSE").Equals("Y", StringComparison.OrdinalIgnoreCase)
                                    ? true : false);
                        }

                        // The normalised code: either the bare base code, or the base plus a
                        // separator and a level when the c51proc row has extension levels.
                        String strPcd;

                        if (manproc.getExtLv() > 0)
                        {
                            // The suffix counts only when there was exactly one separator with
                            // exactly one character after it. "1234>12", "1234>2 " and "1234>2>3"
                            // all fall back to the bare base code.
                            if (procCd.Length == 2 && procCd[1].Length == 1)
                            {
                                // Starts at 1, so a non-numeric suffix such as "1234>A" is logged
                                // and then treated as level 1, which gives "1234>1".
                                int i = 1;
                                try
                                {
                                    i = Int32.Parse(procCd[1]);
                                }
                                catch (Exception e)
                                {
                                    log.error("Exception : ", e);
                                }
                                // With EXTLEV 3 and mdc "08", "1234>2" or "1234=2" becomes
                                // "1234=2"; the '=' form is produced only here, for levels 2 up to
                                // EXTLEV. A level above EXTLEV is capped by the next branch, so
                                // "1234>5" with EXTLEV 3 gives "1234>3" whatever the mdc.
                                if (i > 1 && i <= manproc.getExtLv() && "08".Equals(mdc))
                                {
                                    /**
                                     * 수술 주 MDC가 8번대 이면서 확장수식어가 있을 경우 특수하게 처리. 
                                     */
                                    strPcd = procCd[0] + "=" + i;
                                }
                                else if (i > 1 && i > manproc.getExtLv())
                                    strPcd = procCd[0] + ">" + manproc.getExtLv();
                                else
                                {
                                    // Here i keeps its parsed value, as in the single-code
                                    // overload, so "1234>2" with EXTLEV 3 outside MDC "08" gives
                                    // "1234>2", and a suffix of 0 or 1 is kept as written.
                                    strPcd = procCd[0] + ">" + i;
                                } 
                            }
                            else
                            {
                                strPcd = procCd[0];
                            }
                        }
                        else
                        {
                            // When EXTLEV is 0 or less, any suffix in the input is dropped, so
                            // "1234>2" is looked up as "1234".
                            strPcd = procCd[0];
                        }

                        pcdMap.remove("CODE");
                        pcdMap.put("CODE", strPcd);

                        // A separator in strPcd marks a suffixed code. In this overload such a
                        // code gathers PDC values from three lookups in turn: strPcd itself, the
                        // base plus ">1", and the bare base code.
                        if (strPcd.IndexOf(">") > -1 || strPcd.IndexOf("=") > -1)
                        {
                            ////////////PdxPdc ProcGrp
                            records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                            // PDC values are appended with ':' in lookup order and duplicates are
                            // kept. For strPcd "1234>1" the first two lookups use the same code,
                            // so each of their PDC values appears twice.
                            for (int k = 0; k < records.size(); k++)
                            {
                                GenericRecord record = (GenericRecord)records.get(k);
                                String pdc = record.stringValueForKey("PDC");

                                if (manproc.getPdc() == null)
                                {
                                    manproc.setPdc(pdc);
                                }
                                else
                                {
                                    manproc.setPdc(manproc.getPdc() + ":" + pdc);
                                }
                            }

                            //12/29   보건소사업장은 +1 사용 함
                            pcdMap.remove("CODE");
                            // Unlike the single-code overload, this ">1" lookup runs even when the
                            // strPcd lookup returned rows.
                            pcdMap.put("CODE", procCd[0] + ">1");
                            records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                            for (int k = 0; k < records.size(); k++)
                            {
                                GenericRecord record = (GenericRecord)records.get(k);
                                String pdc = record.stringValueForKey("PDC");

                                if (manproc.getPdc() == null)
                                {
                                    manproc.setPdc(pdc);
                                }
                                else
                                {
                                    manproc.setPdc(manproc.getPdc() + ":" + pdc);
                                }
                            }
                            // strPcd is reset to the ">1" form. It still contains '>', so the AX
                            // step below takes its suffixed branch even for an '=' code.
                            strPcd = procCd[0] + ">1";

                            pcdMap.remove("CODE");
                            pcdMap.remove("MDC");
                            // The bare base code is looked up last, so its PDC values end the
                            // joined string.
                            pcdMap.put("CODE", procCd[0]);

                            records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                            for (int k = 0; k < records.size(); k++)
                            {
                                GenericRecord record = (GenericRecord)records.get(k);
                                String pdc = record.stringValueForKey("PDC");

                                if (manproc.getPdc() == null)
                                {
                                    manproc.setPdc(pdc);
                                }
                                else
                                {
                                    manproc.setPdc(manproc.getPdc() + ":" + pdc);
                                }
                            }
                            records.clear();
                        }
                        else
                        {
                            // An unsuffixed code gets only one PDC lookup, on the bare base code.
                            pcdMap.remove("CODE");
                            pcdMap.remove("MDC");
                            pcdMap.put("CODE", strPcd);

                            records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                            for (int k = 0; k < records.size(); k++)
                            {
                                GenericRecord record = (GenericRecord)records.get(k);
                                String pdc = record.stringValueForKey("PDC");

                                if (manproc.getPdc() == null)
                                {
                                    manproc.setPdc(pdc);
                                }
                                else
                                {
                                    manproc.setPdc(manproc.getPdc() + ":" + pdc);
                                }
                            }
                        }

                        pcdMap.remove("CODE");
                        pcdMap.remove("MDC");

                        // For any suffixed input the stored code becomes the base plus ">1"
                        // whatever level was parsed, so "1234>3" is stored as "1234>1".
                        if (strPcd.IndexOf(">") > -1 || strPcd.IndexOf("=") > -1)
                        {
                            manproc.setCode(procCd[0] + ">1");
                            pcdMap.remove("CODE");
                            pcdMap.put("CODE", manproc.getCode());

                            // AX values for the ">1" code come first, and the bare-code AX values
                            // are appended after them below.
                            records = c51ax.getRecords(pcdMap, new SortOrdering("CODE"));
                            for (int k = 0; k < records.size(); k++)
                            {
                                GenericRecord record = (GenericRecord)records.get(k);
                                String ax = record.stringValueForKey("AX");

                                if (manproc.getAx() == null)
                                {
                                    manproc.setAx(ax);
                                }
                                else
                                {
                                    manproc.setAx(manproc.getAx() + ":" + ax);
                                }
                            }
                            records.clear();
                        }
                        else
                        {
                            // An unsuffixed entry carries the bare base code, which replaces the
                            // CODE read from c51proc.
                            manproc.setCode(procCd[0]);
                        }

                        pcdMap.remove("CODE");
                        pcdMap.put("CODE", procCd[0]);

                        // Runs for every entry, so a suffixed code's AX string is its ">1" values
                        // followed by its base values, joined with ':'.
                        records = c51ax.getRecords(pcdMap, new SortOrdering("CODE"));
                        for (int k = 0; k < records.size(); k++)
                        {
                            GenericRecord record = (GenericRecord)records.get(k);
                            String ax = record.stringValueForKey("AX");

                            if (manproc.getAx() == null)
                            {
                                manproc.setAx(ax);
                            }
                            else
                            {
                                manproc.setAx(manproc.getAx() + ":" + ax);
                            }
                        }

                        // An entry with no PDC or AX rows gets an empty string instead of null.
                        if (manproc.getPdc() == null)
                        {
                            manproc.setPdc("");
                        }
                        if (manproc.getAx() == null)
                        {
                            manproc.setAx("");
                        }
                        if (manproc.getOrp() == 0)
                        {
                            manproc.setOrp('\0');
                        }
                        if (manproc.getSite() == 0)
                        {
                            manproc.setSite('\0');
                        }

                        // The map and the last result list are cleared before the next input code
                        // builds its own.
                        pcdMap.clear();
                        records.clear();

                        list.Add(manproc);
                    }

                }

            }
            catch (Exception e)
            {

                // The exception is logged and not rethrown, so the entries added before it are
                // still returned.
                log.error("Exception : ", e);
            }

            // Gives an empty array when proc is empty or no code matched c51proc. A null proc also
            // gives an empty array, because the foreach throws inside the try.
            return list.ToArray();
        }


        /**
         * <pre>
         * 1. MethodName: ProcMdc
         * 2. ClassName : DRGDAOImpl
         * 5. 작성일    : 2009. 4. 24. 오후 2:04:29
         * </pre>
         * @method명 : ProcMdc
         * @param pcd
         * @param mdc
         * @param pdxPdc
         * @return
         */
        public virtual ManProcM ProcMdc(String pcd, String mdc, String pdxPdc)
        {
            // Created before the try, so an exception leaves this partly filled entry as the
            // return value.
            ManProcM manproc = new ManProcM();
            try
            {
                manproc.setCode(pcd.Trim());

                // Parsing and the copy from c51proc below work as in the array overload. Only the
                // no-match case and the PDC lookups differ.
                String[] procCd = pcd.Split(">".ToCharArray());

                if (procCd.Length == 1)
                {
                    procCd = pcd.Split("=".ToCharArray());
                }

                java.util.Map pcdMap = new java.util.HashMap();
                pcdMap.put("CODE", procCd[0].Trim());

                java.util.List records = c51proc.getRecords(pcdMap, new SortOrdering("CODE"));
                if (records != null && records.size() > 0)
                {
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord record = (GenericRecord)records.get(i);

                        manproc.setCode(record.stringValueForKey("CODE"));
                        manproc.setProcGr(record.intValueForKey("PROCGR"));
                        manproc.setSex(FormatUtil.replaceNull(
                                record.stringValueForKey("SEX"), " ")[0]);

                        manproc.setPcPart(record.intValueForKey("PCPART"));
                        manproc.setExtLv(record.intValueForKey("EXTLEV"));
                        manproc.setProcGr(record.intValueForKey("PROCGR"));
                        manproc.setOrp(FormatUtil.replaceNull(
                                record.stringValueForKey("ORP"), " ")[0]);
                        manproc.setSite(FormatUtil.replaceNull(
                                record.stringValueForKey("SITE"), " ")[0]);
                        manproc.setDrgUse(record.stringValueForKey("DRGUSE").Equals("Y", StringComparison.OrdinalIgnoreCase)
                                ? true : false);
                    }
                }
                else
                {
                    // With no c51proc row the caller gets a new ManProcM on which no setter has
                    // been called, not null.
                    return new ManProcM();
                }

                String strPcd;

                // The suffix is normalised as in the array overload: "1234>5" with EXTLEV 3 gives
                // "1234>3", and with mdc "08" a level from 2 to EXTLEV keeps the '=' form.
                if (manproc.getExtLv() > 0)
                {
                    if (procCd.Length == 2 && procCd[1].Length == 1)
                    {
                        int i = 1;
                        try
                        {
                            // A suffix that is not a number is logged and leaves i at 1, which
                            // gives the base plus ">1".
                            i = Int32.Parse(procCd[1]);
                        }
                        catch (Exception e)
                        {
                            log.error("Exception : ", e);
                        }
                        if (i > 1 && i <= manproc.getExtLv() && "08".Equals(mdc))
                        {
                            /**
                             * 수술 주 MDC가 8번대 이면서 확장수식어가 있을 경우 특수하게 처리. 
                             */
                            strPcd = procCd[0] + "=" + i;
                        }
                        else if (i > 1 && i > manproc.getExtLv())
                            strPcd = procCd[0] + ">" + manproc.getExtLv();
                        else
                        {
                            strPcd = procCd[0] + ">" + i;
                        } 
                    }
                    else
                    {
                        strPcd = procCd[0];
                    }
                }
                else
                {
                    strPcd = procCd[0];
                }

                pcdMap.remove("CODE");
                pcdMap.put("CODE", strPcd);
                // Unlike the array overload, MDC is added to the filter here. So the first PDC
                // lookup on a suffixed code, and its ">1" fallback, only match rows for this mdc.
                pcdMap.put("MDC", mdc);

                if (strPcd.IndexOf(">") > -1 || strPcd.IndexOf("=") > -1)
                {
                    records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                    // Rows for the exact suffixed code are used when there are any. The ">1" code
                    // is queried only when that result is null or empty.
                    if (records != null && records.size() > 0)
                    {
                        for (int i = 0; i < records.size(); i++)
                        {
                            GenericRecord record = (GenericRecord)records.get(i);
                            String pdc = record.stringValueForKey("PDC");

                            if (manproc.getPdc() == null)
                            {
                                manproc.setPdc(pdc);
                            }
                            else
                            {
                                manproc.setPdc(manproc.getPdc() + ":" + pdc);
                            }
                        }
                    }
                    else
                    {//12/29   보건소사업장은 +1 사용 함
                        pcdMap.remove("CODE");
                        pcdMap.put("CODE", procCd[0] + ">1");
                        records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                        for (int i = 0; i < records.size(); i++)
                        {
                            GenericRecord record = (GenericRecord)records.get(i);
                            String pdc = record.stringValueForKey("PDC");

                            if (manproc.getPdc() == null)
                            {
                                manproc.setPdc(pdc);
                            }
                            else
                            {
                                manproc.setPdc(manproc.getPdc() + ":" + pdc);
                            }
                        }
                        // strPcd takes the ">1" form only on this fallback path. Either way it
                        // keeps a separator, so the AX step below uses its suffixed branch.
                        strPcd = procCd[0] + ">1";
                    }

                    pcdMap.remove("CODE");
                    pcdMap.remove("MDC");
                    // MDC is removed before the bare-code lookup, so that lookup is not limited by
                    // mdc and its PDC values are appended after the suffixed ones.
                    pcdMap.put("CODE", procCd[0]);

                    java.util.List bareCodeRecords = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                    for (int i = 0; i < bareCodeRecords.size(); i++)
                    {
                        GenericRecord record = (GenericRecord)bareCodeRecords.get(i);
                        String pdc = record.stringValueForKey("PDC");
                        if (manproc.getPdc() == null)
                        {
                            manproc.setPdc(pdc);
                        }
                        else
                        {
                            manproc.setPdc(manproc.getPdc() + ":" + pdc);
                        }
                    }
                    records.clear();
                }
                else
                {
                    pcdMap.remove("CODE");
                    // An unsuffixed code gets a single PDC lookup on the bare base code, without
                    // the MDC filter.
                    pcdMap.remove("MDC");
                    pcdMap.put("CODE", strPcd);

                    records = c51prpdc.getRecords(pcdMap, new SortOrdering("CODE"));
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord record = (GenericRecord)records.get(i);
                        String pdc = record.stringValueForKey("PDC");

                        if (manproc.getPdc() == null)
                        {
                            manproc.setPdc(pdc);
                        }
                        else
                        {
                            manproc.setPdc(manproc.getPdc() + ":" + pdc);
                        }
                    }
                }

                pcdMap.remove("CODE");
                pcdMap.remove("MDC");
                if (strPcd.IndexOf(">") > -1 || strPcd.IndexOf("=") > -1)
                {
                    // As in the array overload, a suffixed entry is stored as the base plus ">1"
                    // whatever level was parsed, and its ">1" AX values come first.
                    manproc.setCode(procCd[0] + ">1");
                    pcdMap.remove("CODE");
                    pcdMap.put("CODE", manproc.getCode());

                    records = c51ax.getRecords(pcdMap, new SortOrdering("CODE"));
                    for (int i = 0; i < records.size(); i++)
                    {
                        GenericRecord record = (GenericRecord)records.get(i);
                        String ax = record.stringValueForKey("AX");

                        if (manproc.getAx() == null)
                        {
                            manproc.setAx(ax);
                        }
                        else
                        {
                            manproc.setAx(manproc.getAx() + ":" + ax);
                        }
                    }
                    records.clear();
                }
                else
                {
                    manproc.setCode(procCd[0]);
                }

                pcdMap.remove("CODE");
                pcdMap.put("CODE", procCd[0]);

                // The bare-code AX values are appended for every entry that reaches this point.
                records = c51ax.getRecords(pcdMap, new SortOrdering("CODE"));
                for (int i = 0; i < records.size(); i++)
                {
                    GenericRecord record = (GenericRecord)records.get(i);
                    String ax = record.stringValueForKey("AX");

                    if (manproc.getAx() == null)
                    {
                        manproc.setAx(ax);
                    }
                    else
                    {
                        manproc.setAx(manproc.getAx() + ":" + ax);
                    }
                }

                // A missing PDC or AX becomes an empty string rather than null.
                if (manproc.getPdc() == null)
                {
                    manproc.setPdc("");
                }
                if (manproc.getAx() == null)
                {
                    manproc.setAx("");
                }
                if (manproc.getOrp() == 0)
                {
                    manproc.setOrp('\0');
                }
                if (manproc.getSite() == 0)
                {
                    manproc.setSite('\0');
                }

                pcdMap.clear();
                records.clear();

            }
            catch (Exception e)
            {

                log.error("Exception : ", e);
            }

            // For a null pcd the Trim call throws before any setter runs, so the returned entry is
            // as newly created.
            return manproc;
        }
    }
}
