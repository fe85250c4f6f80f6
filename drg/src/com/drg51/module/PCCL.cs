/*
 * Completes a DRGM record's DRG by appending a complexity level from 0 to 4 to its DC, writing a
 * step-by-step report through setDetails along the way. For each secondary diagnosis not already
 * used, innerProcess looks up a CCL value from BusinessDelegate by DC column and CC row, skipping
 * diagnoses whose main CC is on the principal diagnosis's exclusion list. These values are
 * gathered as "ccl:code" entries, sorted descending with sortArray, reduced by exclusion between
 * the diagnoses themselves, and combined into the level by an exponentially decaying sum.
 * Afterwards, when a DC is present, a DRG that is empty, contains 265 or starts with 14 becomes
 * the DC followed by 0.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.lang;
using java.util;
using com.drg51.@delegate;
using com.drg51.util;
using com.drg5.model;
using com.drg5.model.util;
using Condition = com.drg5.model.util.Condition;
namespace com.drg51.module
{
    [Implements(new string[] { "com.drg51.module.MasterModule" })]
    public class PCCL : Object, MasterModule
    {
        [LineNumberTable(21)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public PCCL()
        {
        }

        // Returns the elements in the order OBTComparable.elementsAscending yields them, each
        // converted with ToString. An empty input gives an empty array.
        [LineNumberTable(new byte[]
        {
            159, 166, 102, 102, 100, 41, 169, 103, 
            98, 50, 168
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string[] sortArray(string[] arr)
        {
            ArrayList list = new ArrayList();
            OBTComparable oBTComparable = new OBTComparable();
            for (int i = 0; i < arr.Length; i++)
            {
                oBTComparable.insert(arr[i]);
            }
            Iterator it = oBTComparable.elementsAscending();
            while (it.hasNext())
            {
                list.add(it.next().ToString());
            }
            return (string[])list.toArray(new string[list.size()]);
        }

        // Three stages share cclList, cclLine, cclArray and the delegate: collecting values,
        // recursive exclusion, then the level. dcCol must parse as an int wherever a CCL is looked
        // up, because Integer.parseInt throws otherwise.
        [LineNumberTable(new byte[]
        {
            159, 179, 118, 102, 141, 127, 6, 123, 
            120, 107, 109, 115, 155, 162, 103, 136, 
            97, 106, 97, 106, 103, 104, 231, 75, 
            121, 57, 133, 197, 115, 129, 106, 5, 
            37, 226, 70, 103, 114, 207, 97, 106, 
            5, 231, 69, 108, 99, 102, 246, 74, 
            108, 244, 75, 108, 240, 78, 97, 106, 
            110, 106, 100, 37, 103, 103, 5, 165, 
            106, 117, 106, 115, 37, 133, 106, 112, 
            108, 5, 165, 116, 37, 101, 108, 234, 
            47, 234, 82, 255, 14, 97, 163, 103, 
            107, 207, 97, 106, 5, 231, 69, 108, 
            99, 102, 246, 74, 108, 244, 75, 108, 
            213, 97, 106, 110, 138, 100, 37, 103, 
            103, 229, 61, 197, 106, 107, 37, 133, 
            106, 115, 37, 133, 106, 112, 108, 5, 
            165, 116, 37, 101, 127, 2, 234, 45, 
            234, 84, 255, 9, 159, 63, 240, 160, 
            199, 107, 117, 39, 101, 15, 165, 107, 
            107, 103, 103, 168, 99, 104, 136, 119, 
            107, 114, 240, 70, 233, 70, 170, 135, 
            104, 106, 47, 230, 71, 101, 171, 100, 
            101, 133, 101, 43, 129, 101, 229, 60, 
            229, 60, 231, 74, 235, 51, 240, 56, 
            241, 93, 106, 138, 165, 234, 61, 238, 
            92, 116, 142, 101, 107, 112, 243, 61, 
            242, 94, 176, 201, 104, 127, 12, 98, 
            110, 111, 10, 235, 61, 241, 71, 127, 
            7, 127, 7, 99, 136, 117, 118, 118, 
            118, 120, 133, 113, 133, 236, 69, 106, 
            101, 37, 138, 106, 111, 97, 101, 101, 
            10, 37, 226, 73, 100, 104, 205, 129, 
            102, 101, 229, 61, 37, 226, 70, 105, 
            138, 162, 138, 162, 234, 22, 241, 112, 
            127, 3, 111, 15, 165, 103, 103, 101, 
            118, 47, 134, 255, 7, 61, 238, 69, 
            127, 7, 255, 7, 159, 185, 241, 160, 
            74, 97, 106, 103, 42, 106, 10, 202, 
            235, 74, 107, 103, 99, 100, 105, 115, 
            115, 115, 115, 66, 108, 250, 58, 243, 
            74, 107, 114, 47, 229, 69, 109, 59, 
            196, 127, 2, 127, 24, 113, 63, 3, 
            229, 71, 110, 37, 135, 109, 115, 109, 
            109, 114, 109, 159, 6
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        private static DRGM innerProcess(DRGM drgM)
        {
            if (drgM != null && !Condition.isEmpty(drgM.getDc()))
            {
                // One delegate serves every lookup below: the DC column for this DC,
                // exclusion-list checks and the CCL table keyed by DC column and CC row.
                BusinessDelegate instance = BusinessDelegate.getInstance();
                string dcCol = instance.getDcCol(drgM.getDc());
                drgM.setDetails(new StringBuilder().append("\tDC Column = ").append(dcCol).append("\n\n").toString());
                // The detailed calculation runs only when the principal diagnosis code matches pdx
                // ignoring case and the secondary list and its used flags are non-empty and of
                // equal length. The length match matters because manSdxUsed[i] is read for each
                // manSdx[i]. Otherwise only the DC column line is written, and the fallback at the
                // end decides the DRG.
                if (!Condition.isEmpty(drgM.getPdx()) && drgM.getManPdx() != null && drgM.getManSdx() != null && drgM.getManSdx().Length > 0 && drgM.getManSdxUsed() != null && drgM.getManSdxUsed().Length > 0 && drgM.getManSdx().Length == drgM.getManSdxUsed().Length && String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getCode(), drgM.getPdx()))
                {
                    // cclList stays null until the first non-empty CCL. After that it holds
                    // comma-separated "ccl:code" pairs, such as "3:A01,1:B02", which the exclusion
                    // stage splits and sorts.
                    StringBuffer cclList = null;
                    ManDxM[] manSdx = drgM.getManSdx();
                    bool[] manSdxUsed = drgM.getManSdxUsed();
                    drgM.setDetails("\tSDx  \tCC list\t Exc.\t is CC\t Row   CCL \n");
                    drgM.setDetails("\t---  \t-------\t ----\t -----\t ---   --- \n");
                    StringBuffer cclLine = new StringBuffer();
                    for (int i = 0; i < manSdx.Length; i++)
                    {
                        // Diagnoses already used in choosing the DC get a report row but add no
                        // CCL.
                        if (manSdxUsed[i])
                        {
                            drgM.setDetails(new StringBuilder().append("\t").append(manSdx[i].getCode()).append("  \t").append("Used Find DC\n").toString());
                        }
                        else if (!Condition.isEmpty(manSdx[i].getMainCC()))
                        {
                            // An excluded diagnosis keeps an empty ccl, so its row shows a blank
                            // CCL and it adds nothing to cclList.
                            int excluded = !instance.inExclusionList(manSdx[i].getMainCC(), drgM.getPdx()) ? 0 : 1;
                            string ccl = "";
                            if (excluded == 0 && !Condition.isEmpty(dcCol) && manSdx[i].getCcRow() > 0)
                            {
                                ccl = instance.getCCL(Integer.parseInt(dcCol), manSdx[i].getCcRow());
                                if (!Condition.isEmpty(ccl))
                                {
                                    if (cclList == null)
                                    {
                                        cclList = new StringBuffer();
                                        cclList.append((ccl != null) ? ccl : "0");
                                    }
                                    else
                                    {
                                        cclList.append(",");
                                        cclList.append((ccl != null) ? ccl : "0");
                                    }
                                    cclList.append(":");
                                    cclList.append(manSdx[i].getCode());
                                }
                            }
                            // Rows up to 9 get five spaces after the row number and larger rows
                            // four, so "7     " and "12    " both take six characters and the CCL
                            // column lines up. A missing row prints "-" with five spaces.
                            drgM.setDetails(new StringBuilder().append("\t").append(manSdx[i].getCode()).append("  \t").append((!Condition.isEmpty(manSdx[i].getMainCC())) ? "Yes" : "No").append("\t ").append((excluded == 0) ? "No" : "Yes").append("\t ").append((manSdx[i].getCc() <= 0) ? "No" : "Yes").append("\t ").append((manSdx[i].getCcRow() > 0) ? (object)Integer.valueOf(manSdx[i].getCcRow()) : "-").append((manSdx[i].getCcRow() <= 9) ? "     " : "    ").append(String.instancehelper_trim(ccl)).append("\n").toString());
                            cclLine.append(new StringBuilder().append(String.instancehelper_trim(ccl)).append("  ").toString());
                        }
                        else
                        {
                            // Without a main CC there is no exclusion check. A looked-up CCL goes
                            // into cclList without a report row; a row is written only when no
                            // lookup was made, showing 0 for the blank CCL.
                            int excluded = 0;
                            string ccl = "";
                            if (!Condition.isEmpty(dcCol) && manSdx[i].getCcRow() > 0)
                            {
                                ccl = instance.getCCL(Integer.parseInt(dcCol), manSdx[i].getCcRow());
                                if (!Condition.isEmpty(ccl))
                                {
                                    if (cclList == null)
                                    {
                                        cclList = new StringBuffer();
                                        cclList.append((ccl != null) ? ccl : "0");
                                    }
                                    else
                                    {
                                        cclList.append(",");
                                        cclList.append((ccl != null) ? ccl : "0");
                                    }
                                    cclList.append(":");
                                    cclList.append(manSdx[i].getCode());
                                }
                            }
                            else
                            {
                                drgM.setDetails(new StringBuilder().append("\t").append(manSdx[i].getCode()).append("  \t").append((!Condition.isEmpty(manSdx[i].getMainCC())) ? "Yes" : "No").append("\t ").append((excluded == 0) ? "No" : "Yes").append("\t ").append((manSdx[i].getCc() <= 0) ? "No" : "Yes").append("\t ").append((manSdx[i].getCcRow() > 0) ? (object)Integer.valueOf(manSdx[i].getCcRow()) : "-").append((manSdx[i].getCcRow() <= 9) ? "     " : "    ").append(Condition.isEmpty(String.instancehelper_trim(ccl)) ? "0" : String.instancehelper_trim(ccl)).append("\n").toString());
                                cclLine.append(new StringBuilder().append(String.instancehelper_trim(ccl)).append("  ").toString());
                            }
                        }
                    }
                    // At this point cclLine holds the first-pass values in input order; below it
                    // is rebuilt in sorted order.
                    drgM.setDetails(new StringBuilder().append("\n\tCCL : ").append((!Condition.isEmpty(cclLine.toString())) ? cclLine.toString() : "0").append("\n").toString());
                    drgM.setDetails("\n");
                    drgM.setDetails("   6.2 Recursive Exclusion\n");
                    StringBuffer sdxLine = new StringBuffer();
                    cclLine = new StringBuffer();
                    string[] cclValues = null;
                    Vector sortedSdx = null;
                    ManDxM[] sdxArray = null;
                    string[] cclArray = null;
                    if (cclList != null && String.instancehelper_length(cclList.toString()) > 0)
                    {
                        drgM.setDetails("\tRearrange\n");
                        string[] entries = String.instancehelper_split(cclList.toString(), ",");
                        if (entries != null && entries.Length > 0)
                        {
                            // Sorts as strings, so CCL 0–4 entries come out descending, with ties
                            // settled by code. The recursive exclusion rounds below depend on this
                            // order.
                            entries = PCCL.sortArray(entries);
                            global::System.Array.Reverse(entries);
                            cclValues = new string[entries.Length];
                            sortedSdx = new Vector();
                            for (int j = 0; j < entries.Length; j++)
                            {
                                // Each entry splits at its first ':' into the CCL value, stored in
                                // cclValues, and the code, which is used to find the matching
                                // ManDxM.
                                cclValues[j] = String.instancehelper_substring(entries[j], 0, String.instancehelper_indexOf(entries[j], ":"));
                                for (int k = 0; k < manSdx.Length; k++)
                                {
                                    // The first secondary diagnosis with this code is added, so
                                    // sortedSdx keeps one element per entry of cclValues.
                                    if (manSdx[k].getCode() != null && Condition.isEquals(manSdx[k].getCode(), String.instancehelper_substring(entries[j], String.instancehelper_indexOf(entries[j], ":") + 1, String.instancehelper_length(entries[j]))))
                                    {
                                        sortedSdx.addElement(manSdx[k]);
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    if (cclValues != null && cclValues.Length > 0)
                    {
                        // cclArray is a working copy that the rounds below overwrite with "0", so
                        // cclValues keeps the sorted values.
                        cclArray = new string[cclValues.Length];
                        for (int l = 0; l < cclValues.Length; l++)
                        {
                            cclArray[l] = cclValues[l];
                        }
                    }
                    if (sortedSdx != null && sortedSdx.size() > 0)
                    {
                        sdxArray = new ManDxM[sortedSdx.size()];
                        for (int m = 0; m < sortedSdx.size(); m++)
                        {
                            if (sortedSdx.elementAt(m) != null && sortedSdx.elementAt(m) is ManDxM)
                            {
                                sdxArray[m] = (ManDxM)sortedSdx.elementAt(m);
                            }
                        }
                    }
                    if (sdxArray != null && sdxArray.Length > 0)
                    {
                        if (sdxArray.Length > 0)
                        {
                            for (int n = 0; n < sdxArray.Length; n++)
                            {
                                sdxLine.append(new StringBuilder().append(sdxArray[n].getCode()).append("  ").toString());
                                cclLine.append(new StringBuilder().append((sdxArray[n] == null) ? "" : cclArray[n]).append("     ").toString());
                            }
                            drgM.setDetails(new StringBuilder().append("\tSDX : ").append(sdxLine).append("\n").toString());
                            drgM.setDetails(new StringBuilder().append("\tCCL : ").append(cclLine).append("\n").toString());
                            int round = 0;
                            // Each nonzero anchor, in sorted order, checks every later diagnosis.
                            // The later value becomes "0" if its main CC is on the anchor's
                            // exclusion list, it has no main CC or CC row, the DC column is empty,
                            // or its CCL lookup is empty; otherwise the value is kept, not
                            // replaced by the lookup. An anchor already zeroed counts no round and
                            // excludes nothing. For example, ["4","3","2"] where A excludes C
                            // becomes ["4","3","0"] after round 1, and C is then skipped as an
                            // anchor.
                            for (int anchor = 0; anchor < sdxArray.Length; anchor++)
                            {
                                // The entries are in descending string order, so anything outside
                                // "0".."4" ends the anchoring. Entries after it are never reduced
                                // here, but they still do not count in the sum.
                                if (!String.instancehelper_equalsIgnoreCase(cclArray[anchor], "0") && !String.instancehelper_equalsIgnoreCase(cclArray[anchor], "1") && !String.instancehelper_equalsIgnoreCase(cclArray[anchor], "2") && !String.instancehelper_equalsIgnoreCase(cclArray[anchor], "3") && !String.instancehelper_equalsIgnoreCase(cclArray[anchor], "4"))
                                {
                                    break;
                                }
                                if (!String.instancehelper_equalsIgnoreCase(cclArray[anchor], "0"))
                                {
                                    for (int i = anchor + 1; i < sdxArray.Length; i++)
                                    {
                                        if (sdxArray[i] != null && !Condition.isEmpty(sdxArray[i].getMainCC()) && sdxArray[anchor] != null && sdxArray[anchor].getCode() != null)
                                        {
                                            int excluded = !instance.inExclusionList(sdxArray[i].getMainCC(), sdxArray[anchor].getCode()) ? 0 : 1;
                                            if (excluded == 0 && !Condition.isEmpty(dcCol) && sdxArray[i].getCcRow() > 0)
                                            {
                                                string rowCcl = instance.getCCL(Integer.parseInt(dcCol), sdxArray[i].getCcRow());
                                                if (Condition.isEmpty(rowCcl))
                                                {
                                                    cclArray[i] = "0";
                                                }
                                            }
                                            else
                                            {
                                                cclArray[i] = "0";
                                            }
                                        }
                                        else
                                        {
                                            cclArray[i] = "0";
                                        }
                                    }
                                    drgM.setDetails(new StringBuilder().append("\tAfter Round ").append(++round).append(" (").append(sdxArray[anchor].getCode()).append(" as anchor)\n").toString());
                                    sdxLine = new StringBuffer();
                                    cclLine = new StringBuffer();
                                    for (int idx = 0; idx < sdxArray.Length; idx++)
                                    {
                                        sdxLine.append(new StringBuilder().append(sdxArray[idx].getCode()).append("  ").toString());
                                        cclLine.append(new StringBuilder().append(cclArray[idx]).append("     ").toString());
                                    }
                                    drgM.setDetails(new StringBuilder().append("\tSDX : ").append(sdxLine).append("\n").toString());
                                    drgM.setDetails(new StringBuilder().append("\tCCL : ").append(cclLine).append("\n").toString());
                                }
                            }
                            // Five-space gaps become single spaces. If no round ran, cclLine still
                            // holds the pre-round sorted line.
                            drgM.setDetails(new StringBuilder().append("\tAfter Recursive Exclusion, CCL: ").append(String.instancehelper_replaceAll(cclLine.toString(), "     ", " ")).append("\n").toString());
                        }
                        drgM.setDetails("");
                        // Sums value·e^(−0.4·k) over entries valued 1 to 4, in sorted order, where
                        // k counts only those entries, so zeroed ones take no decay step. For
                        // example, ["4","3","0","2"] gives 4 + 3·0.670 + 2·0.449 ≈ 6.910.
                        double decay = 0.4;
                        double sum = 0.0;
                        int start = 1;
                        int position = start;
                        for (int idx = start; idx < cclArray.Length + 1; idx++)
                        {
                            if (String.instancehelper_equalsIgnoreCase("1", cclArray[idx - 1]) || String.instancehelper_equalsIgnoreCase("2", cclArray[idx - 1]) || String.instancehelper_equalsIgnoreCase("3", cclArray[idx - 1]) || String.instancehelper_equalsIgnoreCase("4", cclArray[idx - 1]))
                            {
                                sum += Double.parseDouble(cclArray[idx - 1]) * Math.exp(-decay * (double)(position++ - start));
                            }
                        }
                        drgM.setDetails("\n   6.3 PCCL Determination\n");
                        drgM.setDetails(new StringBuilder().append("\tBy calculation, PCCL = ").append(sum).append(" ---> ").toString());
                        // The level is ln(1 + sum) divided by ln(7.5)/4 ≈ 0.5037. A sum of 4 gives
                        // 1.609/0.5037 ≈ 3.195, which rounds to 3. Any sum of 6.5 or more reaches
                        // 4, values above 4.0 are capped at 4, and a sum of 0 gives 0.
                        double level = Math.log(1.0 + sum) / (Math.log(3.0 / decay) / 4.0);
                        drgM.setDetails(new StringBuilder().append(level).append(" ---> ").toString());
                        drgM.setDetails(new StringBuilder().append((level > 4.0) ? 4L : Math.round(level)).append("\n").toString());
                        // The DRG becomes the DC followed by that single digit, so DC 1003 with
                        // level 3 gives 10033.
                        drgM.setDrg(new StringBuilder().append(drgM.getDc()).append((level > 4.0) ? 4L : Math.round(level)).toString());
                    }
                }
            }
            // Applies on every path, provided a DC is present: a DRG that is empty, contains 265
            // anywhere (such as 26509), or starts with 14 becomes the DC followed by 0. A DRG
            // built above is rewritten too if it contains 265 or starts with 14.
            if ((Condition.isEmpty(drgM.getDrg()) && !Condition.isEmpty(drgM.getDc())) || (!Condition.isEmpty(drgM.getDrg()) && String.instancehelper_indexOf(drgM.getDrg(), "265") > -1 && !Condition.isEmpty(drgM.getDc())) || (!Condition.isEmpty(drgM.getDrg()) && String.instancehelper_startsWith(drgM.getDrg(), "14") && !Condition.isEmpty(drgM.getDc())))
            {
                drgM.setDrg(new StringBuilder().append(drgM.getDc()).append("0").toString());
            }
            return drgM;
        }

        [LineNumberTable(539)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual DRGM process(DRGM drgM)
        {
            // Delegates to innerProcess, which changes and returns the same DRGM.
            return PCCL.innerProcess(drgM);
        }
    }
}
