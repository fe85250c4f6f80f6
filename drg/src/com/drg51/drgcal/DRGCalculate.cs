/*
 * Groups one hospital case. The field-based overload puts the caller's values into a new case
 * object, turning the "HHMM" time strings into admission and discharge instants. It then hands
 * that object to the case-based overload. That overload fills null code slots, runs the fixed
 * chain of steps, and writes the relative-weight trace. The two overloads share no instance state,
 * so calls need no set order.
 */
namespace com.drg51.drgcal
{
    /// <summary>
    /// Runs the grouping steps over one case and appends a readable trace of the result to the case
    /// details.
    /// </summary>
    public class DRGCalculate : global::java.lang.Object
    {
        /// <summary>
        /// Each step's return value replaces the case reference, and the caller gets whichever
        /// object the last step returned. If an exception occurs, the trace lines are never
        /// appended. Only the error object is added to the case as it stood when the exception was
        /// thrown.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            62, 102, 140, 104, 100, 106, 13, 238,
            72, 104, 100, 106, 13, 238, 72, 103,
            73, 112, 120, 127, 2, 255, 2, 61,
            193, 100, 107, 104, 226, 61, 233, 70,
            107, 127, 11, 107, 127, 11, 159, 7,
            98, 159, 4
        })]
        public virtual global::com.drg5.model.DRGM DRGCal(global::com.drg5.model.DRGM drgM)
        {
            global::com.drg5.model.ManPdxM manPdx;
            try
            {
                // This fresh principal-diagnosis holder is stored on the case after the code slots
                // are filled. It replaces any holder already there, including the one the
                // field-based overload builds.
                manPdx = new global::com.drg5.model.ManPdxM();
                manPdx.setCode(drgM.getPdx());
                // Null diagnosis and procedure slots become "" so later steps can read every slot
                // without null checks.
                if (!object.ReferenceEquals(drgM.getSdxArray(), null))
                {
                    for (global::System.Int32 i = 0; i < drgM.getSdxArray().Length; i++)
                    {
                        if (object.ReferenceEquals(drgM.getSdxArray()[i], null))
                        {
                            drgM.getSdxArray()[i] = "";
                        }
                    }
                }
                if (!object.ReferenceEquals(drgM.getProcArray(), null))
                {
                    for (global::System.Int32 i = 0; i < drgM.getProcArray().Length; i++)
                    {
                        if (object.ReferenceEquals(drgM.getProcArray()[i], null))
                        {
                            drgM.getProcArray()[i] = "";
                        }
                    }
                }
                drgM.setManPdx(manPdx);
                // The steps run in this fixed order, and each one reads fields set by the steps
                // before it, such as age and dates before the diagnoses. A step that sets
                // nextRecord stops the chain.
                foreach (global::com.drg51.module.MasterModule master in (global::com.drg51.module.MasterModule[])new global::com.drg51.module.MasterModule[]
                    {
                        new global::com.drg51.module.ManAge(), new global::com.drg51.module.ManDate(), new global::com.drg51.module.ManSex(), new global::com.drg51.module.ManDischt(), new global::com.drg51.module.ManAdmwt(), new global::com.drg51.module.ManPdx(), new global::com.drg51.module.ManSdx(), new global::com.drg51.module.ManProc(),
                        new global::com.drg51.module.ManDa(), new global::com.drg51.module.ManU2(), new global::com.drg51.module.PREMDC(), new global::com.drg51.module.RWReader(), new global::com.drg51.module.RWWriter()
                    })
                {
                    // Every step takes and returns the whole case, so a step sees all fields
                    // written by earlier steps.
                    drgM = master.process(drgM);
                    // The flag is tested after every step, including the last. If it is already
                    // true when the case arrives, the age step still runs and then the loop ends.
                    // For example, an age of 130 with no birth date makes the age step set the
                    // flag, so the date step and every later step are skipped.
                    if (drgM.isNextRecord())
                    {
                        break;
                    }
                }
                // These trace lines are appended even after an early stop, so they show whatever
                // Rw and AdjRw hold at that point.
                drgM.setDetails("7. Rw ASSIGNMENT\n");
                // Each setDetails call adds another piece of text to the case details, so the
                // trace reads in the order of these calls.
                drgM.setDetails(
                    new global::java.lang.StringBuilder("\t==> Rw ").append(drgM.getRw()).append("\n").toString());
                drgM.setDetails("8. AdjRw ASSIGNMENT\n");
                drgM.setDetails(new global::java.lang.StringBuilder("\t==> AdjRw ").append(drgM.getAdjRw()).append("\n")
                    .toString());
                drgM.setDetails("\n\t\t-----------  END  ----------\n\n");
            }
            catch (global::System.Exception ex)
            {
                global::java.lang.Exception e = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex,
                    global::IKVM.Runtime.ByteCodeHelper.MapFlags.None);
                // Only Java-mappable exceptions are caught and stored on the case as an error
                // object; any other exception is rethrown to the caller.
                if (object.ReferenceEquals(e, null))
                {
                    // A plain throw keeps the original stack trace for the caller.
                    throw;
                }
                // The Java message fills both the second and fourth fields, and the other two are
                // left empty.
                drgM.setErrObj(new global::com.drg5.model.ErrObj("", global::java.lang.Throwable.instancehelper_getMessage(e), "",
                    global::java.lang.Throwable.instancehelper_getMessage(e)));
            }
            // On success, this is the object returned by the last step that ran.
            return drgM;
        }

        /// <summary>
        /// The class has no fields, so one instance can group any number of cases one after
        /// another.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(23)]
        public DRGCalculate()
        {
        }

        /// <summary>
        /// Unlike the case-based overload, this one has no outer catch. A failure while it builds
        /// the case, such as a null Calendar, goes straight to the caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 135, 100, 134, 103, 105, 104, 104,
            232, 71, 106, 111, 145, 99, 157, 97,
            99, 162, 106, 112, 146, 100, 158, 97,
            100, 163, 127, 3, 127, 3, 191, 5,
            109, 109, 109, 104, 136, 103, 103, 104,
            100, 101, 103, 10, 237, 70, 136, 100,
            101, 103, 10, 237, 69, 168, 136
        })]
        public virtual global::com.drg5.model.DRGM DRGCal(global::System.String Pdx, global::System.Byte sex,
            global::System.Int32 age, global::System.Single admwt, global::System.String discht, global::java.util.Calendar dob, global::java.util.Calendar admitDate,
            global::java.util.Calendar dscDate, global::System.String timeAdm, global::System.String timeDsc, global::System.String[] SDx, global::System.String[] Proc,
            global::System.Int32 leaveDay)
        {
            global::System.Int32 sexByte = sex;
            global::com.drg5.model.DRGM data = new global::com.drg5.model.DRGM();
            data.setSex((global::System.Byte)sexByte);
            data.setAdmWt(admwt);
            data.setDischT(discht);
            data.setAge((global::System.Int32)age);
            // The date step later subtracts these leave days from both the day count and the
            // minute count of the stay.
            data.setLeaveDay(leaveDay);
            global::System.Int32 h;
            global::System.Int32 m;
            try
            {
                // Admission time is "HHMM". Any other length, or digits that fail to parse, falls
                // back to 12:00. For example "0930" gives 9:30 and "930" gives 12:00.
                if (global::java.lang.String.instancehelper_length(timeAdm) == 4)
                {
                    // Hours and minutes are not range-checked. A value such as "2599" passes 25
                    // and 99 straight into Calendar.set below.
                    h = global::java.lang.Integer.parseInt(global::java.lang.String.instancehelper_substring(timeAdm, 0, 2));
                    m = global::java.lang.Integer.parseInt(global::java.lang.String.instancehelper_substring(timeAdm, 2, 4));
                }
                else
                {
                    h = 12;
                    m = 0;
                }
            }
            catch (global::System.Exception ex) when (global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex,
                                                          global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) != null)
            {
                // A null time string also ends up here, because taking its length throws, so it
                // gets 12:00 as well.
                h = 12;
                m = 0;
            }

            global::System.Int32 h2;
            global::System.Int32 m2;
            try
            {
                // The discharge time follows the same rules as the admission time, with its own
                // 12:00 fallback.
                if (global::java.lang.String.instancehelper_length(timeDsc) == 4)
                {
                    h2 = global::java.lang.Integer.parseInt(global::java.lang.String.instancehelper_substring(timeDsc, 0, 2));
                    m2 = global::java.lang.Integer.parseInt(global::java.lang.String.instancehelper_substring(timeDsc, 2, 4));
                }
                else
                {
                    h2 = 12;
                    m2 = 0;
                }
            }
            catch (global::System.Exception ex) when (global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex,
                                                          global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) != null)
            {
                h2 = 12;
                m2 = 0;
            }

            // The date of birth is cut to midnight, and admission and discharge keep their dates
            // with the parsed times. These calls change the caller's Calendar objects.
            dob.set(dob.get(global::java.util.Calendar.YEAR), dob.get(global::java.util.Calendar.MONTH), dob.get(global::java.util.Calendar.DAY_OF_MONTH), 0, 0, 0);
            // The six-argument Calendar.set leaves the millisecond field as the caller had it, so
            // the stored instants can carry leftover milliseconds.
            admitDate.set(admitDate.get(global::java.util.Calendar.YEAR), admitDate.get(global::java.util.Calendar.MONTH), admitDate.get(global::java.util.Calendar.DAY_OF_MONTH), h, m, 0);
            dscDate.set(dscDate.get(global::java.util.Calendar.YEAR), dscDate.get(global::java.util.Calendar.MONTH), dscDate.get(global::java.util.Calendar.DAY_OF_MONTH), h2, m2, 0);
            data.setDob(dob.getTime());
            data.setDateAdm(admitDate.getTime());
            data.setDateDsc(dscDate.getTime());
            // The raw strings are stored as given, even when the instant fell back to 12:00. The
            // date step only checks that these strings are non-null and non-empty, so "930" passes
            // that check while its time becomes noon.
            data.setTimeAdm(timeAdm);
            data.setTimeDsc(timeDsc);
            data.setPdx(Pdx);
            // This holder only lasts until the case-based overload replaces it with its own.
            global::com.drg5.model.ManPdxM manPdx = new global::com.drg5.model.ManPdxM();
            manPdx.setCode(Pdx);
            // A null diagnosis or procedure array is left unset on the case. Otherwise the
            // caller's array is changed in place, with its null entries replaced by "".
            if (!object.ReferenceEquals(SDx, null))
            {
                for (global::System.Int32 i = 0; i < SDx.Length; i++)
                {
                    if (object.ReferenceEquals(SDx[i], null))
                    {
                        SDx[i] = "";
                    }
                }
                data.setSdxArray(SDx);
            }
            if (!object.ReferenceEquals(Proc, null))
            {
                for (global::System.Int32 i = 0; i < Proc.Length; i++)
                {
                    if (object.ReferenceEquals(Proc[i], null))
                    {
                        Proc[i] = "";
                    }
                }
                data.setProcArray(Proc);
            }
            data.setManPdx(manPdx);
            // The returned object is the one the steps produced from the case built here. It is
            // never one of the caller's own objects.
            return this.DRGCal(data);
        }
    }
}
