/*
 * Assigns a diagnosis category (DC) and DRG code from the "14" family to a DRGM record, or sends
 * it to error group 26529. process calls innerProcess, which builds a fresh MDC14D flag set from
 * the secondary diagnoses (initSdx) and the procedures (initProc). It then checks the error
 * combinations in isDrg26529, then a long-stay rule, then branches on the principal diagnosis's
 * pdc prefix. Those branches either set codes directly or delegate to path1, path2 or path3; path1
 * picks a category by procedure and path1drg appends a final digit from the 14CX/14DX axes.
 * Secondary diagnoses that decide a result are marked as used on the record.
 */
using System;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
    /// <summary>
    /// Holds no state: all logic is in static methods, and the instance only exposes process
    /// through MasterModule.
    /// </summary>
    public class MDC14 : java.lang.Object, MasterModule
  {
    /// <summary>
    /// Scans the secondary diagnosis descriptors once and records, for each axis of interest,
    /// whether any secondary carries it and, for most axes, the real index of the first one, stored
    /// as a byte. Returns the MDC14D it was given; a null or empty array leaves it unchanged.
    /// </summary>
    internal static MDC14D initSdx(ManDxM[] aSdxDesc, MDC14D mdc14D)
    {
      if (aSdxDesc != null && aSdxDesc.Length > 0)
      {
        for (int iSdx = 0; iSdx < aSdxDesc.Length; iSdx++)
        {
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14BX") && !mdc14D.isSdxAx14BX())
          {
            mdc14D.setSdxAx14BX(true);
            mdc14D.setNumSdxAx14BX((byte)aSdxDesc[iSdx].getRealIndex());
          }
          // The second 14CX slot is tested before the first is filled, so one descriptor cannot
          // fill both: the first 14CX entry goes to slot 1, the second to slot 2, and any later
          // ones are ignored.
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14CX") && mdc14D.isSdxAx14CX_1() && !mdc14D.isSdxAx14CX_2())
          {
            mdc14D.setSdxAx14CX_2(true);
            mdc14D.setNumSdxAx14CX_2((byte)aSdxDesc[iSdx].getRealIndex());
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14CX") && !mdc14D.isSdxAx14CX_1())
          {
            mdc14D.setSdxAx14CX_1(true);
            mdc14D.setNumSdxAx14CX_1((byte)aSdxDesc[iSdx].getRealIndex());
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14DX") && !mdc14D.isSdxAx14DX())
          {
            mdc14D.setSdxAx14DX(true);
            mdc14D.setNumSdxAx14DX((byte)aSdxDesc[iSdx].getRealIndex());
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14EX") && !mdc14D.isSdxAx14EX())
          {
            mdc14D.setSdxAx14EX(true);
            mdc14D.setNumSdxAx14EX((byte)aSdxDesc[iSdx].getRealIndex());
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14FX") && !mdc14D.isSdxAx14FX())
          {
            mdc14D.setSdxAx14FX(true);
            mdc14D.setNumSdxAx14FX((byte)aSdxDesc[iSdx].getRealIndex());
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14KX") && !mdc14D.isSdxAx14KX())
          {
            mdc14D.setSdxAx14KX(true);
            mdc14D.setNumSdxAx14KX((byte)aSdxDesc[iSdx].getRealIndex());
          }
          // For 14GX, 14JX and 14HX only presence is kept, because isDrg26529 uses them as plain
          // flags; no index is stored.
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14GX") && !mdc14D.isSdxAx14GX())
          {
            mdc14D.setSdxAx14GX(true);
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14JX") && !mdc14D.isSdxAx14JX())
          {
            mdc14D.setSdxAx14JX(true);
          }
          if (Condition.chkAxAndPdc(aSdxDesc[iSdx].getAx(), "14HX") && !mdc14D.isSdxAx14HX())
          {
            mdc14D.setSdxAx14HX(true);
          }
          // This flag compares the descriptor's mdc by equality with "14" rather than using the
          // axis check.
          if (Condition.isEquals(aSdxDesc[iSdx].getMdc(), "14") && !mdc14D.isSdxMdc14())
          {
            mdc14D.setSdxMdc14(true);
          }
        }
      }
      return mdc14D;
    }

    /// <summary>
    /// Sets presence flags from the procedures; ProcOrp becomes true when any procedure has a
    /// positive procedure group. Flags only change from false to true, so the order of procedures
    /// does not affect the result.
    /// </summary>
    internal static MDC14D initProc(ManProcM[] aProc, MDC14D mdc14D)
    {
      if (aProc != null && aProc.Length > 0)
      {
        for (int iProc = 0; iProc < aProc.Length; iProc++)
        {
          if (aProc[iProc].getProcGr() > 0 && !mdc14D.isProcOrp())
          {
            mdc14D.setProcOrp(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PBX") && !mdc14D.isProcAx14PBX())
          {
            mdc14D.setProcAx14PBX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PCX") && !mdc14D.isProcAx14PCX())
          {
            mdc14D.setProcAx14PCX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PDX") && !mdc14D.isProcAx14PDX())
          {
            mdc14D.setProcAx14PDX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PEX") && !mdc14D.isProcAx14PEX())
          {
            mdc14D.setProcAx14PEX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PFX") && !mdc14D.isProcAx14PFX())
          {
            mdc14D.setProcAx14PFX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PGX") && !mdc14D.isProcAx14PGX())
          {
            mdc14D.setProcAx14PGX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PHX") && !mdc14D.isProcAx14PHX())
          {
            mdc14D.setProcAx14PHX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "14PJX") && !mdc14D.isProcAx14PJX())
          {
            mdc14D.setProcAx14PJX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "99PCX") && !mdc14D.isProcAx99PCX())
          {
            mdc14D.setProcAx99PCX(true);
          }
          if (Condition.chkAxAndPdc(aProc[iProc].getAx(), "99PDX") && !mdc14D.isProcAx99PDX())
          {
            mdc14D.setProcAx99PDX(true);
          }
        }
      }
      return mdc14D;
    }

    /// <summary>
    /// Returns true when the principal diagnosis and the flags form a combination that innerProcess
    /// sends to error group 26529. Each test stands alone and any single match is enough. Example:
    /// principal pdc 14E with a secondary on axis 14BX matches at the 14E test.
    /// </summary>
    internal static bool isDrg26529(DRGM drgM, MDC14D mdc14D)
    {
      if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14BX") && mdc14D.isSdxMdc14())
        return true;
      // Together with the next test, this makes 14PBX and 14HX depend on each other: a 14PBX
      // procedure with no 14HX diagnosis anywhere, or a 14HX diagnosis without 14PBX, both match.
      if (mdc14D.isProcAx14PBX() && !Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14HX") && !mdc14D.isSdxAx14HX())
        return true;
      if (!mdc14D.isProcAx14PBX() && (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14HX") || mdc14D.isSdxAx14HX()))
        return true;
      // 14GX together with 14HX, on the principal or any secondary, matches unless 14JX is also
      // present on either.
      if ((Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14GX") || mdc14D.isSdxAx14GX())
          && (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14HX") || mdc14D.isSdxAx14HX())
          && !Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14JX") && !mdc14D.isSdxAx14JX())
        return true;
      // From here a secondary 14BX matches with principal pdc 14D, 14E, 14G, 14H, 14K, 14L or 14J;
      // 14A, 14B, 14C and 14F are not among these tests.
      if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14D") && mdc14D.isSdxAx14BX())
        return true;
      if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14E") && mdc14D.isSdxAx14BX())
        return true;
      if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14G") && mdc14D.isSdxAx14BX())
        return true;
      if ((Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14H") || Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14K") || Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14L")) && mdc14D.isSdxAx14BX())
        return true;
      if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14J") && mdc14D.isSdxAx14BX())
        return true;
      return false;
    }

    /// <summary>
    /// True when any procedure has a non-null pdc, a positive procedure group and getDrgUse set; a
    /// null array gives false.
    /// </summary>
    internal static bool isORProc(ManProcM[] aProc)
    {
      if (aProc != null)
      {
        for (int index = 0; index < aProc.Length; index++)
        {
          if (aProc[index].getPdc() != null && aProc[index].getProcGr() > 0 && aProc[index].getDrgUse())
            return true;
        }
      }
      return false;
    }

    /// <summary>
    /// Picks the category by the first procedure flag that matches, in the order 14PBX, 14PCX,
    /// 14PGX, 14PJX, then any grouped procedure (via Condition.calProc26Arr on the current DC),
    /// then 14PHX, falling back to 1450. path1drg then appends the DRG digit.
    /// </summary>
    internal static DRGM path1(DRGM drgM, MDC14D mdc14D)
    {
      if (mdc14D.isProcAx14PBX())
        drgM.setDc("1401");
      else if (mdc14D.isProcAx14PCX())
        drgM.setDc("1402");
      else if (mdc14D.isProcAx14PGX())
        drgM.setDc("1407");
      else if (mdc14D.isProcAx14PJX())
        drgM.setDc("1409");
      else if (mdc14D.isProcOrp())
        drgM.setDc(Condition.calProc26Arr(drgM.getManProc(), drgM.getDc()).getCurDC());
      else if (mdc14D.isProcAx14PHX())
        drgM.setDc("1408");
      else
        drgM.setDc("1450");
      return MDC14.path1drg(drgM, mdc14D);
    }

    /// <summary>
    /// Sets category and full DRG directly with no severity digit: with a grouped procedure, 14PDX
    /// decides between 14049 and 14039; without one the result is 14519.
    /// </summary>
    internal static DRGM path2(DRGM drgM, MDC14D mdc14D)
    {
      if (mdc14D.isProcOrp())
      {
        if (mdc14D.isProcAx14PDX())
        {
          drgM.setDc("1404");
          drgM.setDrg("14049");
        }
        else
        {
          drgM.setDc("1403");
          drgM.setDrg("14039");
        }
      }
      else
      {
        drgM.setDc("1451");
        drgM.setDrg("14519");
      }
      return drgM;
    }

    /// <summary>
    /// 14PDX takes priority; otherwise a 14FX axis on the principal or any secondary gives 14521,
    /// and neither gives 14520.
    /// </summary>
    internal static DRGM path3(DRGM drgM, MDC14D mdc14D)
    {
      if (mdc14D.isProcAx14PDX())
      {
        drgM.setDc("1404");
        drgM.setDrg("14049");
      }
      else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14FX") || mdc14D.isSdxAx14FX())
      {
        drgM.setDc("1452");
        drgM.setDrg("14521");
        // Only a secondary 14FX is marked used, by its stored index; a principal 14FX needs no
        // marking.
        if (mdc14D.isSdxAx14FX())
          drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14FX()));
      }
      else
      {
        drgM.setDc("1452");
        drgM.setDrg("14520");
      }
      return drgM;
    }

    /// <summary>
    /// Each call builds its own MDC14D, so no flags carry over between records. chosenRank stays
    /// zero unless the long-stay rule assigns a group.
    /// </summary>
    private static DRGM innerProcess(DRGM drgM)
    {
      MDC14D mdc14D = new MDC14D();
      int chosenRank = 0;
      mdc14D = MDC14.initSdx(drgM.getManSdxDesc(), mdc14D);
      mdc14D = MDC14.initProc(drgM.getManProc(), mdc14D);
      if (MDC14.isDrg26529(drgM, mdc14D))
      {
        // This condition is always true because chosenRank is still zero here; the group is unconditional
        // once isDrg26529 matches.
        if (chosenRank >= 1 || chosenRank == 0)
        {
          drgM.setDc("2652");
          drgM.setDrg("26529");
          // The error group also sets error code 3 and the next-record flag.
          drgM.setErr(3);
          drgM.setNextRecord(true);
        }
      }
      else
      {
        // Long-stay rule takes priority over the principal-diagnosis branches: with a 99PDX
        // procedure and at least 21 days, chosenRank becomes nonzero and the branches below are skipped.
        if (mdc14D.isProcAx99PDX() && drgM.getLos() >= 21)
        {
          // With 99PCX as well the record gets 14139 and rank 1; without it, 14149 and rank 2.
          if (mdc14D.isProcAx99PCX())
          {
            if (chosenRank >= 1 || chosenRank == 0)
            {
              drgM.setDc("1413");
              drgM.setDrg("14139");
              chosenRank = 1;
            }
          }
          else if (chosenRank >= 2 || chosenRank == 0)
          {
            drgM.setDc("1414");
            drgM.setDrg("14149");
            chosenRank = 2;
          }
        }
        // A null principal pdc skips every branch below, leaving the DC and DRG as the record
        // already had them.
        if (drgM.getManPdx().getPdc() != null && chosenRank == 0)
        {
          if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14A"))
            drgM = MDC14.path1(drgM, mdc14D);
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14B"))
          {
            // For 14B the secondary axes are tried in the order 14BX, 14EX; the secondary that
            // chose the path is then marked used through its stored index cast to sbyte.
            if (mdc14D.isSdxAx14BX())
            {
              drgM = MDC14.path1(drgM, mdc14D);
              drgM.setManSdxUsedTrue((sbyte)mdc14D.getNumSdxAx14BX());
            }
            else if (mdc14D.isSdxAx14EX())
            {
              drgM = MDC14.path2(drgM, mdc14D);
              drgM.setManSdxUsedTrue((sbyte)mdc14D.getNumSdxAx14EX());
            }
            else
              drgM = MDC14.path3(drgM, mdc14D);
          }
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14C"))
          {
            // For 14C a secondary 14BX sends the record through path1 and is marked used;
            // otherwise path2 decides.
            if (mdc14D.isSdxAx14BX())
            {
              drgM = MDC14.path1(drgM, mdc14D);
              drgM.setManSdxUsedTrue((sbyte)mdc14D.getNumSdxAx14BX());
            }
            else
              drgM = MDC14.path2(drgM, mdc14D);
          }
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14D"))
            drgM = MDC14.path2(drgM, mdc14D);
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14E"))
            drgM = MDC14.path3(drgM, mdc14D);
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14F"))
          {
            // For 14F a 14PDX procedure gives category 1412, ending in 1 when a secondary 14KX
            // exists (which is marked used) and 0 otherwise; without 14PDX the result is 14539.
            if (mdc14D.isProcAx14PDX())
            {
              if (mdc14D.isSdxAx14KX())
              {
                drgM.setDc("1412");
                drgM.setDrg("14121");
                drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14KX()));
              }
              else
              {
                drgM.setDc("1412");
                drgM.setDrg("14120");
              }
            }
            else
            {
              drgM.setDc("1453");
              drgM.setDrg("14539");
            }
          }
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14G"))
          {
            drgM.setDc("1454");
            drgM.setDrg("14549");
          }
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14H") || Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14K") || Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14L"))
          {
            // 14PFX overrides all three of 14H, 14K and 14L; otherwise 14PEX chooses the procedure
            // group (1405, 1410, 1411) over the non-procedure one (1455, 1457, 1458).
            if (mdc14D.isProcAx14PFX())
            {
              drgM.setDc("1406");
              drgM.setDrg("14069");
            }
            else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14H"))
            {
              if (mdc14D.isProcAx14PEX())
              {
                drgM.setDc("1405");
                drgM.setDrg("14059");
              }
              else
              {
                drgM.setDc("1455");
                drgM.setDrg("14559");
              }
            }
            else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14K"))
            {
              if (mdc14D.isProcAx14PEX())
              {
                drgM.setDc("1410");
                drgM.setDrg("14109");
              }
              else
              {
                drgM.setDc("1457");
                drgM.setDrg("14579");
              }
            }
            else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14L"))
            {
              if (mdc14D.isProcAx14PEX())
              {
                drgM.setDc("1411");
                drgM.setDrg("14119");
              }
              else
              {
                drgM.setDc("1458");
                drgM.setDrg("14589");
              }
            }
          }
          else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "14J"))
          {
            drgM.setDc("1456");
            drgM.setDrg("14569");
          }
        }
      }
      return drgM;
    }

    /// <summary>
    /// Acts only when the DC is one of 1401, 1402, 1407, 1408, 1409 or 1450; any other DC, such as
    /// one from calProc26Arr, leaves the DRG untouched. The DRG is the DC with one digit appended.
    /// </summary>
    internal static DRGM path1drg(DRGM drgM, MDC14D mdc14D)
    {
      if (Condition.isEquals(drgM.getDc(), "1401") || Condition.isEquals(drgM.getDc(), "1402") || (Condition.isEquals(drgM.getDc(), "1407") || Condition.isEquals(drgM.getDc(), "1408")) || (Condition.isEquals(drgM.getDc(), "1409") || Condition.isEquals(drgM.getDc(), "1450")))
      {
        // Digit 3 needs 14CX on the principal plus a secondary 14CX, or two secondary 14CX, or
        // 14CX together with 14DX; 14CX alone gives 2, 14DX alone gives 1, neither gives 0.
        // Example: DC 1401, principal axis 14CX, no secondary 14CX, a secondary 14DX leads to
        // 14013.
        if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14CX") && mdc14D.isSdxAx14CX_1())
        {
          drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "3");
          drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14CX_1()));
        }
        else if (mdc14D.isSdxAx14CX_1() && mdc14D.isSdxAx14CX_2())
        {
          drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "3");
          drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14CX_1(), mdc14D.getNumSdxAx14CX_2()));
        }
        else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14CX") || mdc14D.isSdxAx14CX_1())
        {
          if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14DX") || mdc14D.isSdxAx14DX())
          {
            drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "3");
            if (mdc14D.isSdxAx14DX())
              drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14DX()));
          }
          else
            drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "2");
          // After the digit is chosen, a first secondary 14CX, if any, is passed to setSdxUsed as
          // well.
          if (mdc14D.isSdxAx14CX_1())
            drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14CX_1()));
        }
        else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "14DX") || mdc14D.isSdxAx14DX())
        {
          drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "1");
          if (mdc14D.isSdxAx14DX())
            drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), mdc14D.getNumSdxAx14DX()));
        }
        else
          drgM.setDrg(global::java.lang.String.valueOf(drgM.getDc()) + "0");
      }
      return drgM;
    }

    public MDC14()
    {
    }

    /// <summary>
    /// Entry point for MasterModule; returns the record after innerProcess has grouped it.
    /// </summary>
    public virtual DRGM process(DRGM drgM)
    {
      return MDC14.innerProcess(drgM);
    }
  }
}
