/*
 * Assigns a case record a group code from the 05xx range, or failing that a fixed DRG, and then
 * hands the record on for further grading. The public process entry calls innerProcess.
 * innerProcess first condenses the secondary diagnoses and the procedures into an MDC5D set of
 * flags through initSdx and initProc. It then tries four stages in a fixed order: a long-stay
 * rule, a rule for principal diagnoses in class 5A, a pass over the procedures, and a fallback on
 * the principal diagnosis alone. A local rank, hierarchy, starts at 0 and each later stage runs
 * only while it is still 0; when a group code results and the record is not flagged as a next
 * record, a PCCL module processes the same DRGM.
 */
using System;
using IKVM.Attributes;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module{
    
    /// <summary>
    /// Module with no fields of its own: every call builds a fresh MDC5D and writes all results
    /// into the DRGM it is given, so nothing carries over from one record to the next.
    /// </summary>
    [IKVM.Attributes.ImplementsAttribute(new string[] { "com.drg51.module.MasterModule" })]
    public class MDC5 : java.lang.Object, MasterModule
    {
        #region Methods
        // Records, for each of the classes 5CX and 5DX, whether some secondary diagnosis falls in
        // it, and which one has the highest cc. A null or empty array leaves mdc5D exactly as the
        // caller built it. The two classes are checked independently, so one diagnosis can be
        // recorded under both. The object passed in is changed and returned, not copied.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(new byte[] { 160, 96, 110, 103, 116, 112, 103, 111, 142, 
        116, 112, 103, 111, 238, 53, 237, 79 })]
        internal static MDC5D initSdx(ManDxM[] diagnoses, MDC5D mdc5D)
        {
            if (diagnoses != null && diagnoses.Length > 0)
            {
                for (int i = 0; i < diagnoses.Length; i = (short)(i + 1))
                {
                    // Strict greater-than keeps the first of equal cc values: with cc 2, 3, 3 at
                    // real indexes 4, 5, 6 and a starting count below 2, index 5 with cc 3 is what
                    // remains recorded.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(diagnoses[i].getAx(), "5CX") && diagnoses[i].getCc() > mdc5D.getNumSdxCc5CX())
                    {
                        mdc5D.setSdxAx5CX(true);
                        // Stores the diagnosis's own real index, not the loop position i. This
                        // matters because the array scanned here comes from getManSdxDesc, while
                        // the used-flags are later set against getManSdx.
                        mdc5D.setNumSdxAx5CX((byte)(sbyte)diagnoses[i].getRealIndex());
                        mdc5D.setNumSdxCc5CX(diagnoses[i].getCc());
                    }
                    // Same rule as the 5CX test, with its own count, so the highest-cc 5DX
                    // diagnosis is tracked separately from the 5CX one.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(diagnoses[i].getAx(), "5DX") && diagnoses[i].getCc() > mdc5D.getNumSdxCc5DX())
                    {
                        mdc5D.setSdxAx5DX(true);
                        mdc5D.setNumSdxAx5DX((byte)(sbyte)diagnoses[i].getRealIndex());
                        mdc5D.setNumSdxCc5DX(diagnoses[i].getCc());
                    }
                }
            }
            // Returns the same instance that was passed in, now holding the 5CX and 5DX results.
            return mdc5D;
        }


        // Sets one flag for each procedure class found on any procedure: 5PK and 5PT are tested
        // against getPdc, all others against getAx. Flags only ever go from false to true, so the
        // order of procedures and repeated codes do not change the outcome. A null or empty array
        // leaves every flag as the caller had it.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(new byte[] { 160, 116, 110, 103, 116, 104, 135, 116, 104, 135, 
        116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 
        104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 
        135, 116, 104, 135, 116, 104, 231, 5, 237, 127 })]
        internal static MDC5D initProc(ManProcM[] procedures, MDC5D mdc5D)
        {
            if (procedures != null && procedures.Length > 0)
            {
                for (int i = 0; i < procedures.Length; ++i)
                {
                    // The negated flag test only skips setting a flag that is already true;
                    // dropping it would give the same result.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getPdc(), "5PK") && !mdc5D.isProcPdc5PK())
                    {
                        mdc5D.setProcPdc5PK(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getPdc(), "5PT") && !mdc5D.isProcPdc5PT())
                    {
                        mdc5D.setProcPdc5PT(true);
                    }
                    // Each 5P?X flag answers whether any procedure on the case carries that class,
                    // not whether the procedure being graded in innerProcess does.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PBX") && !mdc5D.isProcAx5PBX())
                    {
                        mdc5D.setProcAx5PBX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PCX") && !mdc5D.isProcAx5PCX())
                    {
                        mdc5D.setProcAx5PCX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PDX") && !mdc5D.isProcAx5PDX())
                    {
                        mdc5D.setProcAx5PDX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PEX") && !mdc5D.isProcAx5PEX())
                    {
                        mdc5D.setProcAx5PEX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PFX") && !mdc5D.isProcAx5PFX())
                    {
                        mdc5D.setProcAx5PFX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PGX") && !mdc5D.isProcAx5PGX())
                    {
                        mdc5D.setProcAx5PGX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PHX") && !mdc5D.isProcAx5PHX())
                    {
                        mdc5D.setProcAx5PHX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "5PJX") && !mdc5D.isProcAx5PJX())
                    {
                        mdc5D.setProcAx5PJX(true);
                    }
                    // The 99P classes are gathered in the same pass; innerProcess reads 99PDX and
                    // 99PCX for its long-stay rule.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "99PBX") && !mdc5D.isProcAx99PBX())
                    {
                        mdc5D.setProcAx99PBX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "99PCX") && !mdc5D.isProcAx99PCX())
                    {
                        mdc5D.setProcAx99PCX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "99PDX") && !mdc5D.isProcAx99PDX())
                    {
                        mdc5D.setProcAx99PDX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "99PEX") && !mdc5D.isProcAx99PEX())
                    {
                        mdc5D.setProcAx99PEX(true);
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[i].getAx(), "99PFX") && !mdc5D.isProcAx99PFX())
                    {
                        mdc5D.setProcAx99PFX(true);
                    }
                }
            }
            // Returns the same instance, changed in place.
            return mdc5D;
        }


        // Runs the staged grouping for one record and returns the same DRGM after setting its
        // group code, used-diagnosis marks or DRG. Ranks are smaller-is-better: a guard of the
        // form hierarchy >= n || hierarchy == 0 lets rank n replace the current result only if
        // nothing is set yet or the current rank is n or larger. So across several matches the
        // smallest rank reached wins, and an equal rank overwrites.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(new byte[] 
        { 160, 184, 102, 98, 109, 109, 104, 106, 104, 103, 107, 164, 
        103, 107, 226, 70, 122, 166, 104, 104, 106, 107, 167, 106, 107, 167, 
        104, 106, 107, 167, 104, 104, 106, 107, 167, 106, 107, 167, 104, 104, 
        106, 107, 167, 107, 107, 168, 107, 104, 107, 107, 98, 44, 138, 200, 
        107, 107, 168, 114, 107, 107, 133, 104, 104, 107, 103, 39, 138, 165, 
        104, 107, 227, 70, 113, 98, 103, 114, 114, 109, 37, 135, 106, 107, 
        130, 101, 109, 37, 138, 104, 106, 107, 167, 104, 106, 107, 167, 106, 
        107, 194, 101, 109, 37, 135, 104, 106, 107, 167, 106, 107, 162, 101, 
        109, 37, 135, 106, 107, 130, 101, 109, 37, 135, 104, 106, 107, 167, 
        107, 107, 163, 101, 109, 37, 135, 107, 107, 131, 101, 109, 37, 135, 
        107, 107, 131, 101, 109, 37, 135, 107, 107, 131, 101, 109, 37, 135, 
        107, 107, 131, 101, 109, 37, 135, 104, 107, 107, 168, 107, 107, 163, 
        101, 109, 37, 135, 104, 107, 107, 168, 107, 107, 163, 101, 109, 37, 
        135, 107, 107, 131, 101, 109, 37, 135, 107, 37, 135, 107, 107, 168, 
        107, 107, 163, 101, 109, 37, 135, 107, 107, 131, 101, 109, 37, 135, 
        107, 107, 131, 101, 109, 37, 135, 107, 107, 131, 101, 109, 37, 135, 
        107, 107, 131, 101, 109, 37, 135, 107, 107, 131, 101, 109, 37, 138, 
        107, 37, 135, 104, 139, 48, 135, 98, 44, 170, 107, 168, 107, 107, 
        163, 101, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 104, 107, 
        99, 162, 102, 105, 40, 134, 108, 232, 159, 37, 242, 160, 223, 102, 
        107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 
        135, 112, 107, 37, 135, 114, 112, 112, 144, 107, 37, 135, 112, 107, 
        37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 
        112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 
        37, 135, 109, 107, 37, 135, 109, 107, 37, 135, 141, 203, 117, 103, 
        137 })]
        private static DRGM innerProcess(DRGM drgM)
        {
            MDC5D mdc5D;
            // A new flags object for each call, so flags from a previous record can never leak
            // into this one.
            mdc5D = new MDC5D();
            int hierarchy = 0;

            // Diagnosis flags must be filled before the stages below read them; the order of these
            // two calls does not matter, because they set different flags.
            mdc5D = initSdx(drgM.getManSdxDesc(), mdc5D);
            mdc5D = initProc(drgM.getManProc(), mdc5D);

            // Stage 1, long stay: needs a 99PDX procedure and a length of stay of at least 21. For
            // example, a stay of 21 with both 99PDX and 99PCX gives 0534 at rank 1, and without
            // 99PCX it gives 0535 at rank 2; a stay of 20 skips the stage. The inner rank guards
            // always pass here, because hierarchy is still 0.
            if (mdc5D.isProcAx99PDX() && drgM.getLos() >= 21)
            {
                if (mdc5D.isProcAx99PCX())
                {
                    if (hierarchy >= 1 || hierarchy == 0)
                    {
                        drgM.setDc("0534");
                        hierarchy = 1;
                    }
                }
                else if (hierarchy >= 2 || hierarchy == 0)
                {
                    drgM.setDc("0535");
                    hierarchy = 2;
                }
            }

            // Stage 2: only a principal diagnosis in 5A with nothing assigned yet. The else-if
            // order is the priority, and every branch ends in an assignment, because hierarchy is
            // 0 throughout, so each inner guard passes. Once this stage runs, hierarchy is nonzero
            // (3 to 14), and the procedure pass and the fallback are both skipped.
            if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5A") && hierarchy == 0)
            {
                // 5PEX outranks every other flag here: a case with both 5PEX and 5PFX gets 0525 or
                // 0526, never 0527 or 0528.
                if (mdc5D.isProcAx5PEX())
                {
                    if (mdc5D.isProcAx5PCX())
                    {
                        if (hierarchy >= 3 || hierarchy == 0)
                        {
                            drgM.setDc("0525");
                            hierarchy = 3;
                        }
                    }
                    else if (hierarchy >= 4 || hierarchy == 0)
                    {
                        drgM.setDc("0526");
                        hierarchy = 4;
                    }
                }
                else if (mdc5D.isProcPdc5PK())
                {
                    if (hierarchy >= 5 || hierarchy == 0)
                    {
                        drgM.setDc("0510");
                        hierarchy = 5;
                    }
                }
                else if (mdc5D.isProcAx5PFX())
                {
                    if (mdc5D.isProcAx5PDX())
                    {
                        if (hierarchy >= 6 || hierarchy == 0)
                        {
                            drgM.setDc("0527");
                            hierarchy = 6;
                        }
                    }
                    else if (hierarchy >= 7 || hierarchy == 0)
                    {
                        drgM.setDc("0528");
                        hierarchy = 7;
                    }
                }
                else if (mdc5D.isProcAx5PGX())
                {
                    if (mdc5D.isProcAx5PDX())
                    {
                        if (hierarchy >= 8 || hierarchy == 0)
                        {
                            drgM.setDc("0529");
                            hierarchy = 8;
                        }
                    }
                    else if (hierarchy >= 9 || hierarchy == 0)
                    {
                        drgM.setDc("0530");
                        hierarchy = 9;
                    }
                }
                else if (mdc5D.isProcAx5PHX())
                {
                    if (mdc5D.isSdxAx5CX())
                    {
                        if (hierarchy >= 10 || hierarchy == 0)
                        {
                            drgM.setDc("0550");
                            // Marks as used the highest-cc 5CX secondary diagnosis that initSdx
                            // recorded; the array returned by setSdxUsed replaces the record's
                            // used-flags.
                            drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc5D.getNumSdxAx5CX()));
                            hierarchy = 10;
                        }
                    }
                    else if (hierarchy >= 11 || hierarchy == 0)
                    {
                        drgM.setDc("0551");
                        hierarchy = 11;
                    }
                }
                else if (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4"))
                {
                    // Reached only when none of the procedure flags above matched. Discharge type
                    // "4" is tested before the 5CX diagnosis, so a case with both gets 0569 rather
                    // than 0552.
                    if (hierarchy >= 12 || hierarchy == 0)
                    {
                        drgM.setDc("0569");
                        hierarchy = 12;
                    }
                }
                else if (mdc5D.isSdxAx5CX())
                {
                    if (hierarchy >= 13 || hierarchy == 0)
                    {
                        drgM.setDc("0552");
                        // Same mark as for 0550, again using the 5CX index kept by initSdx.
                        drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc5D.getNumSdxAx5CX()));
                        hierarchy = 13;
                    }
                }
                else if (hierarchy >= 14 || hierarchy == 0)
                {
                    // Catch-all for 5A, so stage 2 never leaves the rank at 0.
                    drgM.setDc("0553");
                    hierarchy = 14;
                }
            }

            // Stage 3 runs only when neither earlier stage assigned a rank. Because it cannot
            // follow stage 2, resetting the used-flags below never wipes marks made for 0550 or
            // 0552. A null array skips the stage; an empty one runs no iterations; both leave
            // hierarchy at 0 for the fallback.
            if (drgM.getManProc() != null && hierarchy == 0)
            {
                hierarchy = 0;
                // Procedures are graded in array order against one running rank. For example, a
                // 5PW procedure (rank 18, 0536) followed by a 5PD one (rank 10) ends at 0506,
                // because 18 >= 10. In the reverse order 5PW is refused, since 10 is below 18.
                for (sbyte i = 0; i < drgM.getManProc().Length; i = (sbyte)(i + 1))
                {
                    if (i == 0 && drgM.getManSdx() != null && drgM.getManSdx().Length > 0)
                    {

                        // Replaces the used-flags array with a fresh all-false array once, before
                        // the first procedure is checked. The mark for 0521 is made after the
                        // loop, once the group the procedures leave is known.
                        drgM.setManSdxUsed(new bool[drgM.getManSdx().Length]);
                    }
                    // 5PE is tested apart from the else-if chain below, and the loop ends whether
                    // or not 0507 is set, so no procedure after it is examined.
                    if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PE"))
                    {
                        if (hierarchy < 1 && hierarchy != 0)
                        {
                            break;
                        }
                        drgM.setDc("0507");
                        hierarchy = 1;
                        break;
                    }
                    if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PC"))
                    {
                        // The sub-choice uses the case-wide flags from initProc: 5PCX and 5PT may
                        // come from any procedure on the record, not only this one.
                        if (mdc5D.isProcAx5PCX())
                        {
                            if (hierarchy >= 2 || hierarchy == 0)
                            {
                                drgM.setDc("0503");
                                hierarchy = 2;
                            }
                        }
                        else if (mdc5D.isProcPdc5PT())
                        {
                            if (hierarchy >= 3 || hierarchy == 0)
                            {
                                drgM.setDc("0504");
                                hierarchy = 3;
                            }
                        }
                        else if (hierarchy >= 4 || hierarchy == 0)
                        {
                            drgM.setDc("0505");
                            hierarchy = 4;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PV"))
                    {
                        // 5PBX is also a case-wide flag; the same flag splits the 5PA branch below
                        // into 0501 and 0502.
                        if (mdc5D.isProcAx5PBX())
                        {
                            if (hierarchy >= 5 || hierarchy == 0)
                            {
                                drgM.setDc("0532");
                                hierarchy = 5;
                            }
                        }
                        else if (hierarchy >= 6 || hierarchy == 0)
                        {
                            drgM.setDc("0533");
                            hierarchy = 6;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PX"))
                    {
                        if (hierarchy >= 7 || hierarchy == 0)
                        {
                            drgM.setDc("0537");
                            hierarchy = 7;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PA"))
                    {
                        if (mdc5D.isProcAx5PBX())
                        {
                            if (hierarchy >= 8 || hierarchy == 0)
                            {
                                drgM.setDc("0501");
                                hierarchy = 8;
                            }
                        }
                        else if (hierarchy >= 9 || hierarchy == 0)
                        {
                            drgM.setDc("0502");
                            hierarchy = 9;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PD"))
                    {
                        if (hierarchy >= 10 || hierarchy == 0)
                        {
                            drgM.setDc("0506");
                            hierarchy = 10;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PF"))
                    {
                        if (hierarchy >= 11 || hierarchy == 0)
                        {
                            drgM.setDc("0508");
                            hierarchy = 11;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PU"))
                    {
                        if (hierarchy >= 12 || hierarchy == 0)
                        {
                            drgM.setDc("0513");
                            hierarchy = 12;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PH"))
                    {
                        if (hierarchy >= 13 || hierarchy == 0)
                        {
                            drgM.setDc("0514");
                            hierarchy = 13;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PG"))
                    {
                        // Choosing between 0523 and 0524 depends on whether any procedure carries
                        // 5PDX, the same flag stage 2 uses for 0527 and 0529.
                        if (mdc5D.isProcAx5PDX())
                        {
                            if (hierarchy >= 14 || hierarchy == 0)
                            {
                                drgM.setDc("0523");
                                hierarchy = 14;
                            }
                        }
                        else if (hierarchy >= 15 || hierarchy == 0)
                        {
                            drgM.setDc("0524");
                            hierarchy = 15;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PS"))
                    {
                        // 5PS splits on the case-wide 5PJX flag: 0531 at rank 16, otherwise 0515
                        // at rank 17.
                        if (mdc5D.isProcAx5PJX())
                        {
                            if (hierarchy >= 16 || hierarchy == 0)
                            {
                                drgM.setDc("0531");
                                hierarchy = 16;
                            }
                        }
                        else if (hierarchy >= 17 || hierarchy == 0)
                        {
                            drgM.setDc("0515");
                            hierarchy = 17;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PW"))
                    {
                        if (hierarchy >= 18 || hierarchy == 0)
                        {
                            drgM.setDc("0536");
                            hierarchy = 18;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PK"))
                    {
                        // The split is on the principal diagnosis's Ax class 5BX, not on a
                        // procedure flag. 0510 here has rank 19, while stage 2 can give the same
                        // code for 5PK on a 5A principal diagnosis.
                        if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "5BX"))
                        {
                            if (hierarchy >= 19 || hierarchy == 0)
                            {
                                drgM.setDc("0510");
                                hierarchy = 19;
                            }
                        }
                        else if (hierarchy >= 20 || hierarchy == 0)
                        {
                            drgM.setDc("0511");
                            hierarchy = 20;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PJ"))
                    {
                        if (hierarchy >= 21 || hierarchy == 0)
                        {
                            drgM.setDc("0509");
                            hierarchy = 21;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PM"))
                    {
                        if (hierarchy >= 22 || hierarchy == 0)
                        {
                            drgM.setDc("0512");
                            hierarchy = 22;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PP"))
                    {
                        if (hierarchy >= 23 || hierarchy == 0)
                        {
                            drgM.setDc("0518");
                            hierarchy = 23;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PN"))
                    {
                        if (hierarchy >= 24 || hierarchy == 0)
                        {
                            drgM.setDc("0517");
                            hierarchy = 24;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PR"))
                    {
                        if (hierarchy >= 25 || hierarchy == 0)
                        {
                            drgM.setDc("0520");
                            hierarchy = 25;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PT"))
                    {
                        // The match can come from the principal diagnosis or from a secondary one.
                        // A secondary diagnosis is marked as used after the loop, only when the
                        // principal does not carry 5DX on its own.
                        if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "5DX") || mdc5D.isSdxAx5DX())
                        {
                            if (hierarchy >= 26 || hierarchy == 0)
                            {
                                drgM.setDc("0521");
                                hierarchy = 26;
                            }
                        }
                        else if (hierarchy >= 27 || hierarchy == 0)
                        {
                            drgM.setDc("0522");
                            hierarchy = 27;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PL"))
                    {
                        if (hierarchy >= 28 || hierarchy == 0)
                        {
                            drgM.setDc("0516");
                            hierarchy = 28;
                        }
                    }
                    else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "5PQ"))
                    {
                        if (hierarchy >= 29 || hierarchy == 0)
                        {
                            drgM.setDc("0519");
                            hierarchy = 29;
                        }
                    }
                    else
                    {
                        // Any other procedure is passed to calProc26 with the current rank
                        // (narrowed to byte), 29 (the largest rank this loop assigns itself) and
                        // the current group. Its group and rank replace both locals without a
                        // guard, so the rank it returns is what later procedures are compared
                        // against, and a returned 0 lets the fallback stage run.
                        Result26 result = com.drg5.model.util.Condition.calProc26(drgM.getManProc()[i], (byte)hierarchy, 29, drgM.getDc());
                        drgM.setDc(result.getCurDC());
                        hierarchy = (sbyte)result.getCurHierar();
                    }
                }
                // Marked only when 0521 is still the group after every procedure, so a later
                // procedure with a smaller rank leaves no mark behind.
                if (hierarchy == 26 && !com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "5DX"))
                {
                    // Uses the index of the highest-cc 5DX secondary diagnosis that initSdx
                    // recorded.
                    drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc5D.getNumSdxAx5DX()));
                }
            }

            // Stage 4 is reached when no earlier stage left a rank: no long stay, no 5A principal
            // diagnosis, and either no procedures or none that produced a nonzero rank. Groups
            // here are picked by the principal diagnosis's class alone, with no rank.
            if (hierarchy == 0)
            {

                if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5B"))
                {
                    drgM.setDc("0554");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5C"))
                {
                    drgM.setDc("0555");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5D"))
                {
                    drgM.setDc("0556");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5E"))
                {
                    drgM.setDc("0557");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5F"))
                {
                    // Discharge type "4" gives 0570, and any other type that isValidDischT accepts
                    // gives 0558. Otherwise no group is set for 5F, and dc keeps whatever value it
                    // already had.
                    if (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4"))
                    {
                        drgM.setDc("0570");
                    }
                    else if (com.drg5.model.util.Condition.isValidDischT(drgM.getDischT()))
                    {
                        drgM.setDc("0558");
                    }
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5G"))
                {
                    drgM.setDc("0559");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5H"))
                {
                    drgM.setDc("0560");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5J"))
                {
                    drgM.setDc("0561");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5K"))
                {
                    drgM.setDc("0562");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5L"))
                {
                    drgM.setDc("0563");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5M"))
                {
                    drgM.setDc("0564");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5N"))
                {
                    drgM.setDc("0565");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5P"))
                {
                    drgM.setDc("0566");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5Q"))
                {
                    drgM.setDc("0567");
                }
                else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "5R"))
                {
                    drgM.setDc("0568");
                }
                else
                {
                    // An unmatched principal diagnosis sets the DRG itself rather than a group
                    // code. dc is left as it was, so the PCCL step below runs only if dc already
                    // held a value.
                    drgM.setDrg("26509");
                }
            }
            // PCCL runs only when a group code is present and the record is not marked as a next
            // record. Its return value is discarded and drgM is returned, so PCCL's results reach
            // the caller only through changes it makes to the same drgM.
            if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
            {

                PCCL pccl = new PCCL();
                ((MasterModule)pccl).process(drgM);
            }
            
            return drgM;
        }
        
        // Nothing to set up, because the module keeps no state between calls.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(207)]
        public MDC5()
        {

        }
            
        // Entry point through the MasterModule interface; it is virtual, so a subclass can replace
        // it, and it adds nothing beyond calling innerProcess.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(688)]
        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }
        #endregion
    }
}
