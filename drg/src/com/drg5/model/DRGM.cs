/*
 * Holds the state of one record as the code moves through grouping: values such as dob, sex,
 * admission and discharge dates and times, the pdx, sdxArray and procArray codes and their
 * looked-up ManDxM and ManProcM objects, plus results such as drg, mdc, weights, err, warn and a
 * details log. Several setters transform or accumulate instead of storing: setErr keeps the lowest
 * nonzero code, setWarn adds, setDetails appends, setDrg also derives mdc, and setPdx trims and
 * upper-cases. getDischT is not a pure read, since a failed validity check changes err, drg and
 * nextRecord. Serialization goes through ikvm's Serialization helpers.
 */
using System;
using java.lang;
using java.util;
using com.drg5.model.util;

namespace com.drg5.model
{
    [Serializable]	
    public class DRGM : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface		
    {
        private const long serialVersionUID = 1L;
        /// <summary>
        /// Running text log. setDetails appends to it, and clearDetails swaps in a new buffer.
        /// </summary>
        private StringBuffer details;
        private int code;
        private Date dob;
        private byte sex;
        private string admW;
        private Date dateAdm;
        private Date dateDsc;
        private string timeAdm;
        private string timeDsc;
        private int leaveDay;
        private string dischT;
        private string dischS;
        private float admWt;
        /// <summary>
        /// Starts at -1 in the default constructor. setAge stores any float, with no range check.
        /// </summary>
        private float age;
        private int ageMM;
        private int ageDay;
        private int callos;
        private int los;
        private string result;
        /// <summary>
        /// A running total: setWarn adds its argument instead of replacing this value.
        /// </summary>
        private int warn;
        /// <summary>
        /// Holds the lowest nonzero code passed to setErr. Zero means no error has been recorded.
        /// </summary>
        private int err;
        /// <summary>
        /// Changed both by setMdc and by setDrg, which overwrites it with the first two characters
        /// of drg, so whichever runs last wins.
        /// </summary>
        private string mdc;
        private string mark;
        private string note;
        private string refDc;
        private string refDrg;
        private string drg;
        private string dc;
        private double rw;
        private double adjRw;
        private double wtlos;
        private double ot;
        private double of;
        private string pdx;
        private string[] sdxArray;
        private string[] procArray;
        private ManDxM manPdx;
        /// <summary>
        /// setManSdx(dx, index) replaces this with a new array, so references obtained earlier from
        /// getManSdx keep the old contents.
        /// </summary>
        private ManDxM[] manSdx;
        private ManDxM[] manSdxDesc;
        private ManProcM[] manProc;
        private bool nextRecord;
        /// <summary>
        /// Null until setManSdxUsed is called, and setManSdxUsedTrue quietly does nothing while it
        /// is null.
        /// </summary>
        private bool[] manSdxUsed;
        private bool containCombine;
        private bool containExtension;
        private string ipacc;
        private string realdrg;
        private double realrw;
        private double realadjrw;
        private string tranId;
        /// <summary>
        /// Kept apart from age, ageMM and ageDay above, and no method here keeps the two sets of
        /// values in step.
        /// </summary>
        private DRGM_AGE ageM;
        private int losHrs;
        private ErrObj errObj;

        /// <summary>
        /// Keeps the smallest nonzero code. Zero is ignored, and a new code replaces the stored one
        /// only when nothing is stored yet or it is lower. For example, calls with 30, then 12,
        /// then 40, then 0 leave err at 12. No method shown here clears err once it is set.
        /// </summary>
        public virtual void setErr(int err)
        {
            if (err != 0 && (this.err == 0 || this.err > err))
            {
                this.err = err;
            }
        }

        /// <summary>
        /// Also overwrites mdc with the first two characters, so "26509" gives "26". A drg shorter
        /// than two characters makes Substring throw ArgumentOutOfRangeException, and null throws
        /// NullReferenceException. In both cases drg has already been assigned.
        /// </summary>
        public virtual void setDrg(string drg)
        {
            this.drg = drg;
            mdc = drg.Substring(0, 2);
        }	
	
	    public virtual void setNextRecord(bool nextRecord) 
        {
            int a = nextRecord ? 1 : 0;
            this.nextRecord = a != 0;
	    }

        /// <summary>
        /// age and ageMM start at -1 while ageDay starts at 0. The new ageM has all of its fields
        /// at 0, so it does not match these values until they are set.
        /// </summary>
        public DRGM() 
        {
            details = new StringBuffer();
            age = -1;
            ageMM = -1;
            ageDay = 0;
		    nextRecord = false;
		    containCombine = false;
		    containExtension = false;
		    ageM = new DRGM_AGE();							
		    err = 0;
		    warn = 0;
	    }

	    public virtual int getLos() 
        {			
		    return los;
	    }

	    public virtual void setLos(int los)
        {
		    this.los = los;
	    }

	    public virtual int getLosHrs()
        {
		    return losHrs;
	    }

	    public virtual void setLosHrs(int losHrs)
        {
		    this.losHrs = losHrs;
	    }

	    public virtual DRGM_AGE getAgeM() 
        {
		    return ageM;
	    }

	    public virtual void setAgeM(DRGM_AGE ageM) 
        {
		    this.ageM = ageM;
	    }

	    public virtual string getTranId() 
        {
		    return tranId;
	    }

	    public virtual void setTranId(string tranId)
        {
		    this.tranId = tranId;
	    }

	    public virtual string getRealdrg() 
        {
		    return realdrg;
	    }

	    public virtual void setRealdrg(string realdrg) 
        {
		    this.realdrg = realdrg;
	    }

	    public virtual double getRealrw() 
        {
		    return realrw;
	    }

	    public virtual void setRealrw(double realrw) 
        {
		    this.realrw = (double) realrw;
	    }

	    public virtual double getRealadjrw() 
        {
		    return realadjrw;
	    }

	    public virtual void setRealadjrw(double realadjrw) 
        {
		    this.realadjrw = (double) realadjrw;
	    }

	    public virtual string getIpacc() 
        {
		    return ipacc;
	    }

	    public virtual void setIpacc(string ipacc) 
        {
		    this.ipacc = ipacc;
	    }

	    public virtual double getOf()
        {
		    return of;
	    }

	    public virtual void setOf(double of) 
        {
		    this.of = (double) of;
	    }

	    public virtual bool isContainCombine()
        {
		    return containCombine;
	    }

	    public virtual void setContainCombine(bool containCombine) 
        {
            int a = containCombine ? 1 : 0;
            this.containCombine = a != 0;
	    }

	    public virtual bool isContainExtension() 
        {
		    return containExtension;
	    }
	
	    public virtual void setContainExtension(bool containExtension) 
        {
            int a = containExtension ? 1 : 0;
            this.containExtension = a != 0;
	    }

	    public virtual bool[] getManSdxUsed() 
        {
		    return manSdxUsed;
	    }

	    public virtual void setManSdxUsed(bool[] manSdxUsed) 
        {
		    this.manSdxUsed = manSdxUsed;
	    }

	    /// <summary>
	    /// Silently does nothing when manSdxUsed is null or index falls outside it, so the caller
	    /// gets no sign that the mark was not stored.
	    /// </summary>
	    public virtual void setManSdxUsedTrue(int index) 
        {
		    if (manSdxUsed != null && index >= 0 && index < manSdxUsed.Length) 
            {
			    manSdxUsed[index] = true;
		    }
	    }

	    /// <summary>
	    /// Replaces one slot by copying into an ArrayList, setting the entry and copying back into
	    /// a new array of the same length. A null array or an out-of-range index leaves everything
	    /// unchanged. The array given to setManSdx(ManDxM[]) is not modified.
	    /// </summary>
	    public virtual void setManSdx(ManDxM dx, int index)
        {
		    if (manSdx != null && index >= 0 && index < manSdx.Length) 
            {
                ArrayList a = new ArrayList(Arrays.asList((object[])manSdx));
			    a.set(index, (object)dx);
			    manSdx = (ManDxM[]) a.toArray(new ManDxM[a.size()]);
		    }
	    }

	    public virtual ManDxM getManPdx() 
        {
		    return manPdx;
	    }

	    public virtual void setManPdx(ManDxM manPdx) 
        {
		    this.manPdx = manPdx;
	    }

	    /// <summary>
	    /// Returns the stored array itself, so writing into it changes this record.
	    /// </summary>
	    public virtual ManDxM[] getManSdx()
        {
		    return manSdx;
	    }

	    public virtual void setManSdx(ManDxM[] manSdx)
        {
		    this.manSdx = manSdx;
	    }

	    public virtual ManProcM[] getManProc() 
        {
		    return manProc;
	    }

	    public virtual void setManProc(ManProcM[] manProc) 
        {
		    this.manProc = manProc;
	    }

	    public virtual int getCode() 
        {
		    return code;
	    }

	    public virtual void setCode(int code) 
        {
		    this.code = code;
	    }

	    public virtual string[] getSdxArray() 
        {
		    return sdxArray;
	    }

	    public virtual void setSdxArray(string[] sdxArray) 
        {
		    this.sdxArray = sdxArray;
	    }

	    /// <summary>
	    /// Unlike the bounds-checked setters above, this indexes sdxArray directly, so a null array
	    /// or an index outside it throws. A null entry stays null, and ToUpper follows the current
	    /// culture.
	    /// </summary>
	    public virtual void setSdxArrayToUpperCase(short index) 
        {
		    sdxArray[index] = (sdxArray[index] == null) ? null : sdxArray[index].ToUpper();
	    }

	    /// <summary>
	    /// No bounds or null check, so a bad index or an unset array throws.
	    /// </summary>
	    public virtual void setSdxArrayNullByIndex(short index) 
        {
		    sdxArray[index] = null;
        }

	    public virtual string[] getProcArray()
        {
		    return procArray;
	    }

        public virtual void setProcArray(string[] procArray) 
        {
		    this.procArray = procArray;
	    }

	    public virtual string getDc() 
        {
		    return dc;
	    }

	    public virtual void setDc(string dc) 
        {
		    this.dc = dc;
	    }

	    public virtual bool isNextRecord() 
        {
		    return nextRecord;
	    }

	    public virtual Date getDob()
        {
		    return dob;
	    }

	    public virtual void setDob(Date dob)
        {
		    this.dob = dob;
	    }

	    public virtual byte getSex() 
        {
		    return sex;
	    }

	    /// <summary>
	    /// Reads the same field as getSex, and neither one performs a check.
	    /// </summary>
	    public virtual byte getSexNC() 
        {
		    return sex;
	    }

	    public virtual void setSex(byte sex) 
        {
		    int a = sex;
		    this.sex = (byte) a;
	    }

	    public virtual string getAdmW() 
        {
		    return admW;
	    }

	    public virtual void setAdmW(string admW) 
        {
		    this.admW = admW;
	    }

	    public virtual Date getDateAdm() 
        {
		    return dateAdm;
	    }

	    public virtual void setDateAdm(Date dateAdm) 
        {
		    this.dateAdm = dateAdm;
	    }

	    public virtual Date getDateDsc() 
        {
		    return dateDsc;
	    }

	    public virtual void setDateDsc(Date dateDsc) 
        {
		    this.dateDsc = dateDsc;
	    }

	    public virtual string getTimeAdm() 
        {
		    return timeAdm;
	    }

	    public virtual void setTimeAdm(string timeAdm) 
        {
		    this.timeAdm = timeAdm;
	    }

	    public virtual string getTimeDsc() 
        {
		    return timeDsc;
	    }

	    public virtual void setTimeDsc(string timeDsc) 
        {
		    this.timeDsc = timeDsc;
	    }

	    public virtual int getLeaveDay() 
        {
		    return leaveDay;
	    }

	    public virtual void setLeaveDay(int leaveDay) 
        {
		    this.leaveDay = leaveDay;
	    }

	    /// <summary>
	    /// Reading has side effects. If Condition.isValidDischT rejects the stored value,
	    /// E_UNGROUP_DISCHT goes through setErr, so a lower error already stored is kept. drg then
	    /// becomes "26509" with mdc "26", and nextRecord is set. The value is returned unchanged
	    /// either way, and calling this again repeats the same steps.
	    /// </summary>
	    public virtual string getDischT() 
        {
		    if (!Condition.isValidDischT(dischT)) 
            {
			    setErr(com.drg5.model.constant.Constant.E_UNGROUP_DISCHT);
			    setDrg("26509");
			    setNextRecord(true);
		    }
		    return dischT;
	    }

	    /// <summary>
	    /// Plain read with none of the validation side effects of getDischT.
	    /// </summary>
	    public virtual string getDischTNC() 
        {
		    return dischT;
	    }

	    public virtual void setDischT(string dischT) 
        {
		    this.dischT = dischT;
	    }

	    public virtual string getDischS() 
        {
		    return dischS;
	    }

	    public virtual void setDischS(string dischS) 
        {
		    this.dischS = dischS;
	    }

	    public virtual float getAdmWt() 
        {
		    return admWt;
	    }

	    public virtual void setAdmWt(float admWt) 
        {
		    this.admWt = (float) admWt;
	    }

	    public virtual float getAge() 
        {
		    return age;
	    }

	    public virtual void setAge(float age) 
        {
		    this.age = (float) age;
	    }

	    public virtual int getAgeDay() 
        {
		    return ageDay;
	    }

	    public virtual void setAgeDay(int ageDay) 
        {
		    this.ageDay = ageDay;
	    }

	    public virtual int getCallos() 
        {
		    return callos;
	    }

	    public virtual void setCallos(int callos) 
        {
		    this.callos = callos;
	    }

	    public virtual string getResult() 
        {
		    return result;
	    }

	    public virtual void setResult(string result) 
        {
		    this.result = result;
	    }

	    public virtual int getWarn() 
        {
		    return warn;
	    }

	    /// <summary>
	    /// Accumulates: two calls with 1 on a new record give 2, and a negative argument lowers the
	    /// total.
	    /// </summary>
	    public virtual void setWarn(int warn) 
        {
		    this.warn += warn;
	    }

	    public virtual int getErr() 
        {
		    return err;
	    }

	    public virtual string getMdc() 
        {
		    return mdc;
	    }

	    public virtual void setMdc(string mdc) 
        {
		    this.mdc = mdc;
	    }

	    public virtual string getMark() 
        {
		    return mark;
	    }

	    public virtual void setMark(string mark) 
        {
		    this.mark = mark;
	    }

	    public virtual string getNote() 
        {
		    return note;
	    }

	    public virtual void setNote(string note) 
        {
		    this.note = note;
	    }

	    public virtual string getRefDc() 
        {
		    return refDc;
	    }

	    public virtual void setRefDc(string refDc) 
        {
		    this.refDc = refDc;
	    }

	    public virtual string getRefDrg()
        {
		    return refDrg;
	    }

	    public virtual void setRefDrg(string refDrg) 
        {
		    this.refDrg = refDrg;
	    }

	    public virtual string getDrg() 
        {
		    return drg;
	    }

	    public virtual double getRw()
        {
		    return rw;
	    }

	    public virtual void setRw(double rw)
        {
		    this.rw = (double) rw;
	    }

	    public virtual double getAdjRw()
        {
		    return adjRw;
	    }

	    public virtual void setAdjRw(double adjRw) 
        {
		    this.adjRw = (double) adjRw;
	    }

	    public virtual double getWtlos()
        {
		    return wtlos;
	    }

	    public virtual void setWtlos(double wtlos) 
        {
		    this.wtlos = (double) wtlos;
	    }

	    public virtual double getOt() 
        {
		    return ot;
	    }

	    public virtual void setOt(double ot) 
        {
		    this.ot = (double) ot;
	    }

	    public virtual string getPdx() 
        {
		    return pdx;
	    }

	    /// <summary>
	    /// Input that Condition.isEmpty treats as empty is ignored and any earlier pdx is kept.
	    /// Otherwise the value is stored trimmed and upper-cased, so " x1 " becomes "X1".
	    /// </summary>
	    public virtual void setPdx(string pdx)
        {
		    if (!Condition.isEmpty(pdx)) 
            {
			    this.pdx = pdx.Trim().ToUpper();
		    }
	    }

	    /// <summary>
	    /// Returns the live buffer, so text appended through it lands in this record's log until
	    /// clearDetails replaces the buffer.
	    /// </summary>
	    public virtual StringBuffer getDetails() 
        {
		    return details;
	    }

	    /// <summary>
	    /// Buffers obtained earlier from getDetails keep their old contents, because a new buffer
	    /// is assigned here instead of the old one being emptied.
	    /// </summary>
	    public virtual void clearDetails() 
        {
		    details = new StringBuffer();
	    }

	    /// <summary>
	    /// Appends to the existing text rather than replacing it.
	    /// </summary>
	    public virtual void setDetails(string details)
        {
		    this.details.append(details);
	    }

	    public virtual int getAgeMM() 
        {
		    return ageMM;
	    }

	    public virtual void setAgeMM(int ageMM) 
        {
		    this.ageMM = ageMM;
	    }

	    public virtual ErrObj getErrObj() 
        {
		    return errObj;
	    }

	    public virtual void setErrObj(ErrObj errObj) 
        {
		    this.errObj = errObj;
	    }

	    public virtual ManDxM[] getManSdxDesc()
        {
		    return manSdxDesc;
	    }

	    public virtual void setManSdxDesc(ManDxM[] manSdxDesc) 
        {
		    this.manSdxDesc = manSdxDesc;
	    }

        /// <summary>
        /// Hands the whole object to ikvm's Serialization.writeObject. The explicit interface
        /// method below forwards here, so an override of this virtual method in a subclass is the
        /// one that runs.
        /// </summary>
        [System.Security.SecurityCritical]
        protected virtual void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            ikvm.@internal.Serialization.writeObject(this, info);
        }

        void System.Runtime.Serialization.ISerializable.GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            GetObjectData(info, context);
        }

        /// <summary>
        /// Deserialization constructor. It does not chain to the default constructor, so those
        /// initial assignments are skipped and the fields take whatever readObject restores.
        /// </summary>
        protected DRGM(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            ikvm.@internal.Serialization.readObject(this, info);
        }
    }
}
