/*
 * Carries the attributes attached to one code string: three char values (orp, site, sex), integers
 * procGr, pcPart, extLv and unit, strings pdc and ax, and a drgUse flag. DRGM holds an array of
 * these in manProc. Apart from serialization, every member is a getter or a setter that stores its
 * argument unchanged. Serialization goes through ikvm's Serialization helpers.
 */
using System;

namespace com.drg5.model
{
    [Serializable]
    public class ManProcM : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
    {
        private const long serialVersionUID = 1L;
        private string code;
        private char orp;
        private char site;
        private int procGr;
        private char sex;
        private int pcPart;
        private int extLv;
        private string pdc;
        private string ax;
        /// <summary>
        /// False until setDrgUse is called. The getter is named getDrgUse rather than following the
        /// is-prefix used for booleans in DRGM.
        /// </summary>
        private bool drgUse;
        private int unit;

        /// <summary>
        /// Leaves every field at its type default: strings null, chars '\0', ints 0 and drgUse
        /// false. Callers must fill it through the setters.
        /// </summary>
        public ManProcM()
        {
        }

        public virtual int getUnit() 
        {
		    return unit;
	    }

	    public virtual void setUnit(int unit) 
        {
		    this.unit = unit;
	    }

	    public virtual bool getDrgUse() 
        {
		    return drgUse;
	    }

	    public virtual void setDrgUse(bool drgUse) 
        {
            int a = drgUse ? 1 : 0;
            this.drgUse = a != 0;
	    }

	    public virtual string getPdc() 
        {
		    return pdc;
	    }

	    public virtual void setPdc(string pdc) 
        {
		    this.pdc = pdc;
	    }

	    public virtual string getAx() 
        {
		    return ax;
	    }

	    public virtual void setAx(string ax) 
        {
		    this.ax = ax;
	    }

	    public virtual string getCode() 
        {
		    return code;
	    }

	    public virtual void setCode(string code) 
        {
		    this.code = code;
	    }

	    public virtual char getOrp() 
        {
		    return orp;
	    }

	    public virtual void setOrp(char orp) 
        {
		    int a = orp;
		    this.orp = (char)a;
	    }

	    public virtual char getSite()
        {
		    return site;
	    }

	    public virtual void setSite(char site) 
        {
		    int a = site;
		    this.site = (char)a;
	    }

	    public virtual int getProcGr() 
        {
		    return procGr;
	    }

	    public virtual void setProcGr(int procGr) 
        {
		    this.procGr = procGr;
	    }

	    public virtual char getSex() 
        {
		    return sex;
	    }

	    public virtual void setSex(char sex) 
        {
		    int a = sex;
		    this.sex = (char)a;
	    }

	    public virtual int getPcPart() 
        {
		    return pcPart;
	    }

	    public virtual void setPcPart(int pcPart) 
        {
		    this.pcPart = pcPart;
	    }

	    public virtual int getExtLv() 
        {
		    return extLv;
	    }

	    public virtual void setExtLv(int extLv) 
        {
		    this.extLv = extLv;
	    }

        /// <summary>
        /// Hands the object to ikvm's Serialization.writeObject. The explicit interface method
        /// below forwards here, so a subclass override of this virtual method is used.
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
        /// Deserialization constructor. Fields come only from what readObject restores from the
        /// serialized data.
        /// </summary>
        protected ManProcM(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            ikvm.@internal.Serialization.readObject(this, info);
        }
    }
}
