/*
 * Validates the birth, admission and discharge dates and times on a DRGM record and derives its
 * length-of-stay fields, as one MasterModule step; process forwards to innerProcess. innerProcess
 * runs four checks, each adding a distinct weight (1, 2, 3 or 4) to isChkValue, and some failures
 * set warnings. It then computes the stay lengths from the elapsed milliseconds between admission
 * and discharge. The tally reaches 10 only when all four checks pass; any shortfall assigns the
 * length-of-stay error and a fixed DRG code.
 */
namespace com.drg51.module
{
    [global::IKVM.Attributes.Implements(new global::System.String[] { "com.drg51.module.MasterModule" })]
    public class ManDate : global::java.lang.Object, global::com.drg51.module.MasterModule
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(11)]
        public ManDate()
        {
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 155, 98, 112, 122, 122, 120, 135,
            136, 104, 104, 120, 141, 167, 173, 171,
            105, 165, 106, 47, 166, 106, 47, 198,
            108, 127, 4, 97, 107, 104, 231, 73,
            97, 43, 135, 118, 117, 2, 226, 71,
            108, 62, 165, 118, 147, 105, 112, 206,
            114, 229, 71, 101, 107, 104, 105, 167
        })]
        private static global::com.drg5.model.DRGM innerProcess(global::com.drg5.model.DRGM drgM)
        {
            // Tally of passed checks. The weights 1 to 4 sum to 10, and leaving out any one of
            // them gives at most 9, so isChkValue < 10 means at least one check failed.
            global::System.Int32 isChkValue = 0;
            // First check: birth and admission dates present, admission and discharge time strings
            // non-empty, and admission not before birth. Otherwise warning 32 is set.
            if (!object.ReferenceEquals(drgM.getDob(), null) && !object.ReferenceEquals(drgM.getDateAdm(), null)
                                                             && drgM.getTimeAdm() != null
                                                             && !global::java.lang.String.instancehelper_equals("", drgM.getTimeAdm())
                                                             && drgM.getTimeDsc() != null
                                                             && !global::java.lang.String.instancehelper_equals("", drgM.getTimeDsc())
                                                             && drgM.getDateAdm().getTime() >= drgM.getDob().getTime())
            {
                isChkValue = (global::System.SByte)(isChkValue + 1);
            }
            else
            {
                drgM.setWarn(32);
            }
            // Second check: admission and discharge both present, with admission not later than
            // discharge. A missing or later admission sets the invalid-admission warning; a
            // missing discharge sets the invalid-discharge warning.
            if (!object.ReferenceEquals(drgM.getDateAdm(), null))
            {
                if (!object.ReferenceEquals(drgM.getDateDsc(), null))
                {
                    if (drgM.getDateAdm().getTime() > drgM.getDateDsc().getTime())
                    {
                        drgM.setWarn(global::com.drg51.constant.Constant.W_INVALID_ADM_DATE);
                    }
                    else
                    {
                        isChkValue = (global::System.SByte)(isChkValue + 2);
                    }
                }
                else
                {
                    drgM.setWarn(global::com.drg51.constant.Constant.W_INVALID_DSC_DATE);
                }
            }
            else
            {
                drgM.setWarn(global::com.drg51.constant.Constant.W_INVALID_ADM_DATE);
            }
            // Third check: the leave-day count is not negative.
            if (drgM.getLeaveDay() >= 0)
            {
                isChkValue = (global::System.SByte)(isChkValue + 3);
            }
            // Both calendars use the GMT+7 zone and the Thai locale. The millisecond difference
            // used below does not depend on the zone.
            global::java.util.Calendar dateAdmCal = global::java.util.Calendar.getInstance(global::java.util.TimeZone.getTimeZone("GMT+7"),
                new global::java.util.Locale("th", "TH"));
            global::java.util.Calendar dateDschCal = global::java.util.Calendar.getInstance(global::java.util.TimeZone.getTimeZone("GMT+7"),
                new global::java.util.Locale("th", "TH"));
            try
            {
                // A failure here sets the LOS error, the fixed DRG code and the next-record flag,
                // but the method continues. The stay is then computed from whatever the calendars
                // hold.
                dateAdmCal.setTime(drgM.getDateAdm());
                dateDschCal.setTime(drgM.getDateDsc());
            }
            catch (global::System.Exception ex) when (global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex,
                                                          global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) != null)
            {
                drgM.setDrg("26509");
                drgM.setErr(global::com.drg51.constant.Constant.E_ERROR_LOS);
                drgM.setNextRecord(true);
            }

            global::System.Int16 callos = (global::System.Int16)global::com.drg5.model.util.DateUtil.diffDate(dateAdmCal.getTime(), dateDschCal.getTime());
            // Despite its name, movesec counts whole minutes. Anything under one minute counts as
            // 0, and so does a discharge before admission.
            global::System.Int64 movesec = dateDschCal.getTimeInMillis() - dateAdmCal.getTimeInMillis() < 60000L
                ? 0L
                : (dateDschCal.getTimeInMillis() - dateAdmCal.getTimeInMillis()) / 60000L;
            // Days are whole 1440-minute blocks, plus one more when the remainder exceeds 360
            // minutes. For example, 3300 minutes is 2 days with 420 left over, giving 3; 3180
            // minutes leaves 300, giving 2.
            drgM.setLos((global::System.Int32)(movesec / 60L / 24L) + (movesec - movesec / 60L / 24L * 60L * 24L > 360L
                    ? 1 : 0));
            // losHrs holds minutes rather than hours, less the leave days converted to minutes.
            // The next line then removes the leave days from the day count.
            drgM.setLosHrs((global::System.Int32)movesec - drgM.getLeaveDay() * 24 * 60);
            drgM.setLos(drgM.getLos() - drgM.getLeaveDay());
            // This tests the callos just computed.
            if (callos >= 0 && (int)callos - drgM.getLeaveDay() >= 0)
            {
                // Calendar-day stay from DateUtil.diffDate, net of leave days. It is left
                // unchanged when the result would be negative.
                drgM.setCallos(callos - drgM.getLeaveDay());
            }
            // Fourth check: a positive minute count after leave and a non-negative day count. An
            // admission and discharge in the same minute fail it.
            if (drgM.getLosHrs() > 0 && drgM.getLos() >= 0)
            {
                isChkValue = (global::System.SByte)(isChkValue + 4);
            }
            if (isChkValue < 10)
            {
                drgM.setDrg("26509");
                drgM.setErr(global::com.drg51.constant.Constant.E_ERROR_LOS);
                // Only a negative minute count after leave also sets the next-record flag. A
                // discharge before admission with 1 leave day gives 0 - 1440 and is flagged; with
                // no leave it gives 0, which is an error but is not flagged.
                if (drgM.getLosHrs() < 0)
                {
                    drgM.setNextRecord(true);
                }
            }
            return drgM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(101)]
        public virtual global::com.drg5.model.DRGM process(global::com.drg5.model.DRGM drgM)
        {
            return global::com.drg51.module.ManDate.innerProcess(drgM);
        }
    }
}
