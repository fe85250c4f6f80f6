/*
 * Assigns a DC code to a DRGM record, then passes the record to PCCL when a code has been set. The
 * code is chosen from procedure axis markers, length of stay, and the trauma values on the
 * principal and secondary diagnoses. process hands the record to innerProcess, which first has
 * initProc scan the procedures into an MDC24D flag holder and then applies a length-of-stay rule.
 * If that leaves the DC null, a principal trauma value other than N starts a search for
 * conflicting trauma values or for grouped procedures on differing body sites. When either is
 * found, per-site counts of grouped procedures choose one code from a fixed precedence chain, and
 * the same DRGM object is modified and returned.
 */
namespace com.drg51.module {
    using System;
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using com.drg5.model;
    using com.drg5.model.constant;
    using com.drg5.model.util;
    using java.lang;
    
    
    /// <summary>
    /// Keeps no fields: each call works only on the DRGM it is given plus a fresh MDC24D created
    /// inside innerProcess.
    /// </summary>
    [Implements(new string[] {
            "com.drg51.module.MasterModule"})]
    public class MDC24 : java.lang.Object, com.drg51.module.MasterModule {
        
        // Raises a flag in the given MDC24D for each of the three axis markers that
        // Condition.chkAxAndPdc matches on any procedure, so one procedure may raise several
        // flags. Flags are only ever set to true, never cleared, and a null or empty array returns
        // the holder unchanged. The caller's holder is modified and also returned.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                159, 187, 110, 103, 116, 104, 135, 116, 104, 135, 
                116, 104, 231, 53, 237, 79})]
        internal static com.drg51.module.MDC24D initProc(com.drg5.model.ManProcM[] procs, com.drg51.module.MDC24D flags) {
            if (((procs != null) 
                        && (procs.Length > 0))) {
                for (int index = 0; (index < procs.Length); index = ((sbyte)((index + 1)))) {
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procs[index].getAx(), "24PBX")) {
                        if (!flags.isProcAx24PBX()) {
                            flags.setProcAx24PBX(true);
                        }
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procs[index].getAx(), "99PCX")) {
                        if (!flags.isProcAx99PCX()) {
                            flags.setProcAx99PCX(true);
                        }
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procs[index].getAx(), "99PDX")) {
                        if (!flags.isProcAx99PDX()) {
                            flags.setProcAx99PDX(true);
                        }
                    }
                }
            }
            return flags;
        }
        
        // Order matters here: the length-of-stay codes are written first, and the trauma branch
        // only runs when Condition.isEquals finds the DC equal to null, so those codes take
        // precedence over the site-based ones.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                15, 102, 98, 98, 141, 104, 106, 104, 141, 203, 
                130, 113, 102, 107, 117, 107, 39, 138, 122, 120, 
                104, 120, 110, 108, 110, 108, 99, 111, 130, 98, 
                45, 135, 98, 229, 51, 250, 83, 118, 120, 104, 
                117, 110, 108, 110, 108, 142, 43, 135, 98, 226, 
                54, 245, 80, 131, 102, 120, 131, 104, 99, 165, 
                110, 116, 104, 120, 101, 100, 130, 97, 39, 129, 
                5, 37, 199, 98, 130, 103, 97, 39, 97, 37, 
                231, 51, 244, 57, 245, 95, 105, 99, 99, 99, 
                99, 99, 99, 99, 99, 99, 105, 99, 99, 120, 
                104, 113, 101, 99, 113, 37, 130, 117, 227, 59, 
                17, 245, 78, 120, 110, 112, 112, 112, 112, 112, 
                112, 112, 112, 112, 104, 112, 112, 112, 104, 112, 
                104, 112, 112, 112, 112, 112, 112, 112, 104, 141, 
                141, 100, 109, 99, 235, 69, 109, 103, 137})]
        private static com.drg5.model.DRGM innerProcess(com.drg5.model.DRGM drg) {
            // A fresh flag holder per record, filled from the procedures by initProc below.
            MDC24D flags = new MDC24D();
            // traumaConflict and multipleSites are 0/1 markers; either being 1 selects the
            // site-based coding further down.
            int traumaConflict = 0;
            int multipleSites = 0;
            flags = initProc(drg.getManProc(), flags);
            // Example: with 99PDX flagged and a LOS of 21, the result is 2416 without 99PCX and
            // 2415 with it. A LOS of 20 sets neither, and the two conditions exclude each other,
            // so at most one code is written.
            if (((flags.isProcAx99PDX() 
                        && (drg.getLos() >= 21)) && !flags.isProcAx99PCX())) {
                drg.setDc("2416");
            }
            if (((flags.isProcAx99PDX() 
                        && (drg.getLos() >= 21)) && flags.isProcAx99PCX())) {
                drg.setDc("2415");
            }
            string firstTrauma = null;
            // Entry to the trauma rules needs an unset DC, a principal diagnosis, and a trauma
            // value that is non-empty and not N in either case.
            if (((com.drg5.model.util.Condition.isEquals(drg.getDc(), null) 
                        && ((drg != null) 
                            && ((drg.getManPdx() != null) 
                                && (!com.drg5.model.util.Condition.isEmpty(drg.getManPdx().getTrauma())
                                    && !java.lang.String.instancehelper_equalsIgnoreCase(drg.getManPdx().getTrauma(), java.lang.Character.toString('N')))))))) {
                // A principal trauma of "0" only looks for disagreement among the secondary
                // diagnoses themselves.
                if (java.lang.String.instancehelper_equalsIgnoreCase(drg.getManPdx().getTrauma(), "0")) {
                    if (((drg.getManSdx() != null) 
                                && (drg.getManSdx().Length > 0))) {
                        for (int sdxIndex = 0; (sdxIndex < drg.getManSdx().Length); sdxIndex = ((short)((sdxIndex + 1)))) {
                            // Empty, N and 0 secondary values are ignored; the first remaining
                            // value is remembered, and any later value differing from it
                            // case-insensitively marks a conflict. Example: 1, N, 2 keeps 1, skips
                            // N, then 2 differs and the loop stops.
                            if ((!com.drg5.model.util.Condition.isEmpty(drg.getManSdx()[sdxIndex].getTrauma()) 
                                        && (!java.lang.String.instancehelper_equalsIgnoreCase(drg.getManSdx()[sdxIndex].getTrauma(), "N") && !java.lang.String.instancehelper_equalsIgnoreCase(drg.getManSdx()[sdxIndex].getTrauma(), "0")))) {
                                if ((firstTrauma == null)) {
                                    firstTrauma = drg.getManSdx()[sdxIndex].getTrauma();
                                }
                                else if (!java.lang.String.instancehelper_equalsIgnoreCase(firstTrauma, drg.getManSdx()[sdxIndex].getTrauma())) {
                                    traumaConflict = 1;
                                    break;
                                }
                            }
                        }
                    }
                }
                else {
                    // Any other principal value must parse as an integer; Integer.parseInt throws
                    // NumberFormatException otherwise. A zero or negative result skips the
                    // secondary scan, so no conflict is raised.
                    if ((java.lang.Integer.parseInt(drg.getManPdx().getTrauma()) > 0)) {
                        if (((drg.getManSdx() != null) 
                                    && (drg.getManSdx().Length > 0))) {
                            for (int sdxIndex = 0; (sdxIndex < drg.getManSdx().Length); sdxIndex = ((short)((sdxIndex + 1)))) {
                                // Here each secondary value is compared with the principal value
                                // instead: a single non-empty, non-N, non-0 value that differs
                                // from it is a conflict. Example: principal 3 with secondaries 3
                                // and 0 gives none, while a secondary 4 gives one.
                                if ((!com.drg5.model.util.Condition.isEmpty(drg.getManSdx()[sdxIndex].getTrauma()) 
                                            && (!java.lang.String.instancehelper_equalsIgnoreCase(drg.getManSdx()[sdxIndex].getTrauma(), "N") 
                                                && (!java.lang.String.instancehelper_equalsIgnoreCase(drg.getManSdx()[sdxIndex].getTrauma(), "0") && !java.lang.String.instancehelper_equalsIgnoreCase(drg.getManSdx()[sdxIndex].getTrauma(), drg.getManPdx().getTrauma()))))) {
                                    traumaConflict = 1;
                                    break;
                                }
                            }
                        }
                    }
                }
                // Looked for only when no trauma conflict was found: walks procedures with a
                // positive group and a site listed in Constant.bodySite, remembering the last
                // matched site as a string.
                string lastSite = null;
                if (((traumaConflict == 0) 
                            && ((drg.getManProc() != null) && (drg.getManProc().Length > 0)))) {
                    int siteHits = 0;
                    for (int procIndex = 0; ((procIndex < drg.getManProc().Length) 
                                && !(multipleSites != 0)); procIndex = ((short)((procIndex + 1)))) {
                        if (((drg.getManProc()[procIndex] != null) && (drg.getManProc()[procIndex].getProcGr() > 0))) {
                            for (int siteIndex = 0; (siteIndex < Constant.bodySite.Length); siteIndex = ((short)((siteIndex + 1)))) {
                                if ((drg.getManProc()[procIndex].getSite() == Constant.bodySite[siteIndex])) {
                                    // A later match on a site different from the remembered one
                                    // sets multipleSites. The break ends the site loop, and the
                                    // outer loop condition then stops the procedure scan. Example:
                                    // sites X, X, Y raise the hit count to 2 and then flag on Y.
                                    if (((siteHits > 0) 
                                                && ((lastSite != null) 
                                                    && !java.lang.String.instancehelper_equalsIgnoreCase(lastSite, java.lang.String.valueOf(drg.getManProc()[procIndex].getSite()))))) {
                                        multipleSites = 1;
                                        break;
                                    }
                                    siteHits = ((short)((siteHits + 1)));
                                    lastSite = java.lang.String.valueOf(drg.getManProc()[procIndex].getSite());
                                }
                            }
                        }
                    }
                }
                // The coding below runs for either trigger; without one, the DC stays unset here.
                if (((traumaConflict != 0) 
                            || (multipleSites != 0))) {
                    // Names for positions 0 to 8 of Constant.bodySite, used to index siteCounts.
                    int site0 = 0;
                    int site1 = 1;
                    int site2 = 2;
                    int site3 = 3;
                    int site4 = 4;
                    int site5 = 5;
                    int site6 = 6;
                    int site7 = 7;
                    int site8 = 8;
                    // siteCounts[i] counts grouped procedures whose site equals
                    // Constant.bodySite[i]; its nine slots match the nine position names.
                    short[] siteCounts = new short[9];
                    int siteMatched = 0;
                    int hasGroupedProc = 0;
                    if (((drg.getManProc() != null) 
                                && (drg.getManProc().Length > 0))) {
                        for (int procIndex = 0; (procIndex < drg.getManProc().Length); procIndex = ((short)((procIndex + 1)))) {
                            if ((drg.getManProc()[procIndex].getProcGr() > 0)) {
                                for (int siteIndex = 0; (siteIndex < Constant.bodySite.Length); siteIndex = ((short)((siteIndex + 1)))) {
                                    // hasGroupedProc is set inside the site loop, so it becomes 1
                                    // only if a procedure has a positive group and
                                    // Constant.bodySite has at least one entry. siteMatched
                                    // additionally needs an actual site match.
                                    hasGroupedProc = 1;
                                    if ((Constant.bodySite[siteIndex] == drg.getManProc()[procIndex].getSite())) {
                                        siteCounts[siteIndex]++;
                                        siteMatched = 1;
                                    }
                                }
                            }
                        }
                    }
                    if ((((drg.getManProc() != null) 
                                    && ((drg.getManProc().Length > 0) 
                                        && (siteMatched != 0))) 
                                    && (hasGroupedProc != 0))) {
                        // The first matching rule wins. Position 0 together with 4, 7, 3 or 6
                        // gives 2401; position 4 with 7, 3 or 6 gives 2405; then the 24PBX flag
                        // gives 2417 before any of the narrower site rules.
                        if ((((((siteCounts[site0] > 0) 
                                        && (siteCounts[site4] > 0)) 
                                        || ((siteCounts[site0] > 0) 
                                            && (siteCounts[site7] > 0))) 
                                        || ((siteCounts[site0] > 0) 
                                            && (siteCounts[site3] > 0))) || ((siteCounts[site0] > 0) 
                                        && (siteCounts[site6] > 0)))) {
                            drg.setDc("2401");
                        }
                        else if (((((siteCounts[site4] > 0) 
                                        && (siteCounts[site7] > 0)) 
                                        || ((siteCounts[site3] > 0) 
                                            && (siteCounts[site4] > 0))) 
                                        || ((siteCounts[site4] > 0) 
                                            && (siteCounts[site6] > 0)))) {
                            drg.setDc("2405");
                        }
                        else if (flags.isProcAx24PBX()) {
                            drg.setDc("2417");
                        }
                        else if (((siteCounts[site3] > 0) 
                                    && (siteCounts[site6] > 0))) {
                            drg.setDc("2410");
                        }
                        else if ((siteCounts[site4] > 0)) {
                            drg.setDc("2412");
                        }
                        else if ((siteCounts[site0] > 0)) {
                            drg.setDc("2411");
                        }
                        else if ((((siteCounts[site6] > 0) 
                                        && (siteCounts[site7] > 0)) 
                                        || ((siteCounts[site3] > 0) 
                                            && (siteCounts[site7] > 0)))) {
                            drg.setDc("2408");
                        }
                        else if (((siteCounts[site1] > 0) 
                                    || ((siteCounts[site2] > 0) 
                                        || ((siteCounts[site3] > 0) 
                                            || ((siteCounts[site5] > 0) 
                                                || ((siteCounts[site6] > 0) 
                                                    || ((siteCounts[site7] > 0) 
                                                        || (siteCounts[site8] > 0)))))))) {
                            drg.setDc("2413");
                        }
                        else {
                            drg.setDc("2414");
                        }
                    }
                    else {
                        // No site matched: a grouped procedure still gives 2414; otherwise only a
                        // trauma conflict gives 2450, and the DC may stay unset.
                        if ((hasGroupedProc != 0)) {
                            drg.setDc("2414");
                        }
                        else {
                            if ((traumaConflict != 0)) {
                                drg.setDc("2450");
                            }
                        }
                    }
                }
            }
            // PCCL processes the record only when a DC was assigned here or earlier, as judged by
            // Condition.isEmpty.
            if (!com.drg5.model.util.Condition.isEmpty(drg.getDc())) {
                com.drg51.module.PCCL pccl = new com.drg51.module.PCCL();
                ((com.drg51.module.MasterModule)(pccl)).process(drg);
            }
            return drg;
        }
        
        // Empty; the class keeps no state.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(42)]
        public MDC24() {
        }
        
        // MasterModule entry point; returns the same DRGM object that innerProcess modified.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(237)]
        public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM) {
            return innerProcess(drgM);
        }
    }
}
