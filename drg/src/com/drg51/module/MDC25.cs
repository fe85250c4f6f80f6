/*
 * Assigns a code for this diagnosis group by trying three tiers of rules in turn: long stays, then
 * procedure groups, then principal and secondary diagnosis Ax groups. initProc first turns the
 * procedures' Ax values into the 99PCX and 99PDX flags of an MDC25D. innerProcess reads those
 * flags for the long-stay rules, and each later tier runs only while rank, and for diagnoses also
 * procAssigned, is still 0. When the DRGM ends with a non-empty Dc, the same object goes through a
 * new PCCL's process before it is returned. Otherwise it is returned without that step.
 */
namespace com.drg51.module {
    using System;
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using com.drg5.model;
    using com.drg5.model.util;
    using java.lang;
    
    
    /// <summary>
    /// Has no fields; every call builds its own MDC25D, so no state carries from one case to the
    /// next.
    /// </summary>
    [Implements(new string[] {
            "com.drg51.module.MasterModule"})]
    public class MDC25 : java.lang.Object, com.drg51.module.MasterModule {
        
        // Only ever sets flags to true, so a flag that comes in true stays true; a null or empty
        // procs array returns flags as it came in.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                159, 177, 107, 100, 116, 104, 135, 116, 104, 231, 
                57, 234, 75})]
        internal static com.drg51.module.MDC25D initProc(com.drg5.model.ManProcM[] procs, com.drg51.module.MDC25D flags) {
            if (((procs != null) 
                        && (procs.Length > 0))) {
                // The index is narrowed to sbyte on each step, so this scan is meant for arrays of
                // at most 127 procedures.
                for (int index = 0; (index < procs.Length); index = ((sbyte)((index + 1)))) {
                    // Both groups are tested separately for each procedure, so one Ax value can
                    // raise both flags; the inner isProcAx checks only skip setting a flag that is
                    // already true.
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
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                1, 102, 98, 130, 141, 104, 106, 104, 103, 107, 
                164, 103, 107, 226, 70, 113, 115, 103, 112, 106, 
                107, 98, 98, 133, 112, 106, 107, 98, 135, 112, 
                106, 107, 98, 135, 112, 106, 107, 98, 135, 112, 
                103, 107, 98, 132, 112, 103, 107, 98, 226, 28, 
                241, 106, 140, 98, 99, 107, 107, 37, 135, 107, 
                103, 107, 37, 135, 107, 100, 107, 37, 135, 114, 
                107, 100, 109, 107, 164, 107, 194, 114, 109, 104, 
                110, 105, 42, 135, 103, 235, 70, 145, 133, 110, 
                5, 167, 103, 235, 70, 113, 167, 110, 5, 170, 
                102, 37, 135, 103, 107, 130, 105, 38, 196, 109, 
                100, 139, 105, 38, 130, 228, 73, 100, 107, 226, 
                7, 245, 126, 101, 232, 69, 109, 103, 169})]
        private static com.drg5.model.DRGM innerProcess(com.drg5.model.DRGM drg) {
            // A fresh flags object per call keeps one case's procedure flags out of the next.
            MDC25D flags = new MDC25D();
            // rank orders codes, lower being stronger: 1 for 2508 up to 8 for 2501; 0 means
            // nothing assigned yet.
            int rank = 0;
            int procAssigned = 0;
            // initProc returns the object it was given, so this reassignment keeps the same
            // MDC25D.
            flags = initProc(drg.getManProc(), flags);
            // Both long-stay rules need 99PDX and a stay of at least 21 days, and 99PCX chooses
            // between them. For example, a 21-day stay with both flags gives 2508 and rank 1,
            // while a 20-day stay gives neither code.
            if (((flags.isProcAx99PDX() 
                        && (drg.getLos() >= 21)) && !flags.isProcAx99PCX())) {
                // rank is always 0 here, so the test only keeps the shape of the later priority
                // checks.
                if (((rank >= 2) 
                            || (rank == 0))) {
                    drg.setDc("2509");
                    rank = 2;
                }
            }
            if (((flags.isProcAx99PDX() 
                        && (drg.getLos() >= 21)) && flags.isProcAx99PCX())) {
                if (((rank >= 1) 
                            || (rank == 0))) {
                    drg.setDc("2508");
                    rank = 1;
                }
            }
            // The procedure scan runs only if the long-stay rules gave no code.
            if (((drg != null) 
                        && ((drg.getManProc() != null) 
                            && ((drg.getManProc().Length > 0) && (rank == 0))))) {
                // Unlike the flag scan, this index is a plain int, so it has no 127-entry limit.
                for (int procIndex = 0; (procIndex < drg.getManProc().Length); procIndex++) {
                    // Group 6 wins outright and stops the scan; with rank 0 at entry the skip
                    // above it is never taken first.
                    if ((drg.getManProc()[procIndex].getProcGr() == 6)) {
                        if (((rank < 3) 
                                    && (rank != 0))) {
                            continue;
                        }
                        // Rank 3 sits above every group 1 to 5 rank, and the break means later
                        // procedures are never looked at.
                        drg.setDc("2506");
                        rank = 3;
                        procAssigned = 1;
                        break;
                    }
                    // Groups 5 down to 1 keep the strongest seen: e.g. groups 2 then 4 end with
                    // 2504, because rank 7 allows replacement by rank 5, while 4 then 2 also stays
                    // 2504.
                    if ((drg.getManProc()[procIndex].getProcGr() == 5)) {
                        // A procedure group outside 1 to 6 matches no branch and changes nothing.
                        // For example, group 5 then group 3 stays 2505, because rank 4 fails the
                        // rank >= 6 test.
                        if (((rank >= 4) 
                                    || (rank == 0))) {
                            drg.setDc("2505");
                            rank = 4;
                            procAssigned = 1;
                        }
                    }
                    else {
                        if ((drg.getManProc()[procIndex].getProcGr() == 4)) {
                            if (((rank >= 5) 
                                        || (rank == 0))) {
                                drg.setDc("2504");
                                rank = 5;
                                procAssigned = 1;
                            }
                        }
                        else {
                            if ((drg.getManProc()[procIndex].getProcGr() == 3)) {
                                if (((rank >= 6) 
                                            || (rank == 0))) {
                                    drg.setDc("2503");
                                    rank = 6;
                                    procAssigned = 1;
                                }
                            }
                            else {
                                if ((drg.getManProc()[procIndex].getProcGr() == 2)) {
                                    if (((rank >= 7) 
                                                || (rank == 0))) {
                                        drg.setDc("2502");
                                        rank = 7;
                                        procAssigned = 1;
                                    }
                                }
                                else {
                                    if ((drg.getManProc()[procIndex].getProcGr() == 1)) {
                                        if (((rank >= 8) 
                                                    || (rank == 0))) {
                                            drg.setDc("2501");
                                            rank = 8;
                                            procAssigned = 1;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Diagnosis grouping applies only when neither stays nor procedures gave a code.
            if (((procAssigned == 0) 
                        && (rank == 0))) {
                // level orders the diagnosis codes from 5 for 2550 down to 1 for 2553, with 0
                // meaning none yet; usedSdx -1 means no secondary has been chosen.
                int level = 0;
                int usedSdx = -1;
                // With a null principal, level stays 0, so whatever the secondaries give decides
                // the code.
                if ((drg.getManPdx() != null)) {
                    if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManPdx().getAx(), "25BX")) {
                        drg.setDc("2550");
                        level = 5;
                    }
                    else {
                        if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManPdx().getAx(), "25CX")) {
                            drg.setDc("2551");
                            level = 4;
                        }
                        else {
                            if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManPdx().getAx(), "25DX")) {
                                // Discharge type "4" selects 2554; other discharge types need
                                // isValidDischT for 2552, and an invalid one leaves the case
                                // without a code from the principal.
                                if (com.drg5.model.util.Condition.isEquals(drg.getDischT(), "4")) {
                                    drg.setDc("2554");
                                    level = 3;
                                }
                                else {
                                    // If isValidDischT fails, level stays 0 and Dc is unset, so
                                    // the secondary scan below may still give any of the codes.
                                    if (com.drg5.model.util.Condition.isValidDischT(drg.getDischT())) {
                                        drg.setDc("2552");
                                        level = 2;
                                    }
                                }
                            }
                            else {
                                // Any principal not in 25BX, 25CX or 25DX still gets 2553.
                                drg.setDc("2553");
                                level = 1;
                            }
                        }
                    }
                }
                // Secondaries can only raise the level; level 5 from a 25BX principal cannot be
                // beaten, so the scan is skipped.
                if (((level <= 4) 
                            && ((drg.getManSdxDesc() != null) 
                                && (drg.getManSdxDesc().Length > 0)))) {
                    // The loop reads getManSdxDesc, not getManSdx, and marks secondaries through
                    // getRealIndex, so the two arrays can differ in order.
                    for (int sdxIndex = 0; (sdxIndex < drg.getManSdxDesc().Length); sdxIndex = ((short)((sdxIndex + 1)))) {
                        if ((drg.getManSdxDesc()[sdxIndex] != null)) {
                            // A 25BX secondary is the top level and stops the scan.
                            if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManSdxDesc()[sdxIndex].getAx(), "25BX")) {
                                if ((level >= 5)) {
                                    break;
                                }
                                // This path sets 2550 without raising level and then leaves the
                                // loop, so no later secondary can overwrite it.
                                drg.setDc("2550");
                                usedSdx = drg.getManSdxDesc()[sdxIndex].getRealIndex();
                                break;
                            }
                            else {
                                if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManSdxDesc()[sdxIndex].getAx(), "25CX")) {
                                    // For example, a 25DX principal with discharge "4" gives 2554
                                    // at level 3. A 25CX secondary then lifts it to 2551 at level
                                    // 4, and later 25DX secondaries no longer change it.
                                    if ((level < 4)) {
                                        drg.setDc("2551");
                                        usedSdx = drg.getManSdxDesc()[sdxIndex].getRealIndex();
                                        level = 4;
                                    }
                                }
                                else {
                                    if (com.drg5.model.util.Condition.chkAxAndPdc(drg.getManSdxDesc()[sdxIndex].getAx(), "25DX")) {
                                        // The discharge type is the same for every secondary, so
                                        // each 25DX secondary takes the same branch the principal
                                        // would.
                                        if (com.drg5.model.util.Condition.isEquals(drg.getDischT(), "4")) {
                                            if ((level < 3)) {
                                                drg.setDc("2554");
                                                level = 3;
                                                usedSdx = drg.getManSdxDesc()[sdxIndex].getRealIndex();
                                            }
                                        }
                                        else {
                                            // With an invalid discharge type, a 25DX secondary
                                            // gives no code and moves on to the next secondary.
                                            if (com.drg5.model.util.Condition.isValidDischT(drg.getDischT()) && (level < 2)) {
                                                drg.setDc("2552");
                                                usedSdx = drg.getManSdxDesc()[sdxIndex].getRealIndex();
                                                level = 2;
                                            }
                                        }
                                    }
                                    else {
                                        // Unmatched secondaries only fill level 1 and never mark a
                                        // secondary as used.
                                        if ((level < 1)) {
                                            // A non-null principal always reaches level 1 or more
                                            // unless it is 25DX with an invalid discharge type, so
                                            // this fills the code only in that case or when the
                                            // principal is null.
                                            drg.setDc("2553");
                                            level = 1;
                                        }
                                    }
                                }
                            }
                        }
                    }
                    // Only the last secondary that raised the code is marked used, via its real
                    // index rather than its position in the description array.
                    if ((usedSdx >= 0)) {
                        // The chosen secondary is recorded on the DRGM only after the loop, so a
                        // secondary passed over by a later, stronger one is never marked.
                        drg.setManSdxUsedTrue(usedSdx);
                    }
                }
            }
            // This tests Dc rather than rank or level, so a Dc already set on the DRGM before this
            // call would also go through PCCL.
            if (!com.drg5.model.util.Condition.isEmpty(drg.getDc())) {
                // The PCCL step gets the same DRGM object, so any changes it makes appear in the
                // value this method returns.
                com.drg51.module.PCCL pccl = new com.drg51.module.PCCL();
                ((com.drg51.module.MasterModule)(pccl)).process(drg);
            }
            return drg;
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(33)]
        public MDC25() {
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(224)]
        public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM) {
            // The public MasterModule entry point; all the grouping runs in the static
            // innerProcess on the DRGM passed in.
            return innerProcess(drgM);
        }
    }
}
