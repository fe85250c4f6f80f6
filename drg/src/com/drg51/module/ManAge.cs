/*
 * Checks and derives the patient age on a DRGM record as one MasterModule step. process hands the
 * record to innerProcess, which changes and returns the same object. A record whose age fields are
 * out of range, and which lacks the dates to rebuild them, gets the age error, a fixed DRG code
 * and the next-record flag. Whenever the admission and birth dates are both present and in order,
 * the age fields are recomputed from them.
 */
namespace com.drg51.module
{
    [global::IKVM.Attributes.Implements(new global::System.String[] { "com.drg51.module.MasterModule" })]
    public class ManAge : global::java.lang.Object, global::com.drg51.module.MasterModule
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(8)]
        public ManAge()
        {
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 152, 127, 5, 108, 144, 103, 107,
            199, 112, 115, 120, 217, 107, 97, 44,
            235, 71
        })]
        private static global::com.drg5.model.DRGM innerProcess(global::com.drg5.model.DRGM drgM)
        {
            // An error needs two things: an unusable age (at most 0 with a negative day count, or
            // below 0, or above 124) and one of the two dates missing. An age of 130 with both
            // dates present is not flagged here; it is recalculated below.
            if ((((global::System.Double)drgM.getAge() <= 0f && drgM.getAgeDay() < 0L) ||
                    ((global::System.Double)drgM.getAge() < 0f || (double)drgM.getAge() > 124f))
                && (object.ReferenceEquals(drgM.getDob(), null) || object.ReferenceEquals(drgM.getDateAdm(), null)))
            {
                drgM.setErr(global::com.drg51.constant.Constant.E_ERROR_AGE);
                drgM.setDrg("26539");
                drgM.setNextRecord(true);
            }
            // A birth date later than the admission date skips the recalculation, leaving the
            // record's age fields as they were.
            if (!object.ReferenceEquals(drgM.getDateAdm(), null) && !object.ReferenceEquals(drgM.getDob(), null)
                                                                  && !drgM.getDob().after(drgM.getDateAdm()))
            {
                if ((global::System.Double)global::com.drg5.model.util.Condition.calAge(drgM.getDateAdm(), drgM.getDob()) > 0f)
                {
                    drgM.setAge(global::com.drg5.model.util.Condition.calAge(drgM.getDateAdm(), drgM.getDob()));
                }
                else
                {
                    // When calAge gives no positive age, the age becomes 0 and the day-count field
                    // takes DateUtil.diffDate(dob, dateAdm), narrowed to a short.
                    drgM.setAge(0f);
                    drgM.setAgeDay((global::System.Int16)global::com.drg5.model.util.DateUtil.diffDate(drgM.getDob(),
                        drgM.getDateAdm()));
                }
            }
            return drgM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(39)]
        public virtual global::com.drg5.model.DRGM process(global::com.drg5.model.DRGM drgM)
        {
            return global::com.drg51.module.ManAge.innerProcess(drgM);
        }
    }
}
