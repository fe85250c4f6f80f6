/*
 * Carries the attributes attached to one code string: three single-character values (sex, accPdx,
 * agedUse), three age bounds, cc values, strings such as ax, trauma, pdc and mdc, a 64-bit
 * sdxheirar and a byte realIndex. DRGM holds one of these as manPdx and arrays of them as manSdx
 * and manSdxDesc. The getters and setters store and return values unchanged. toString prints only
 * part of the state.
 */
using System;
using System.Text;

namespace com.drg5.model
{
    [Serializable]
    public class ManDxM : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
    {
        private const long serialVersionUID = 1L;
        private string code;
        /// <summary>
        /// The char fields read as '\0' until their setters run, because the constructor assigns
        /// only the three age bounds.
        /// </summary>
        private char sex;
        private char accPdx;
        private char agedUse;
        private int agedMin;
        private int ageMin;
        private int ageMax;
        private string ax;
        private string trauma;
        private int cc;
        private string mainCC;
        private int ccRow;
        private string pdc;
        private string mdc;
        private Int64 sdxheirar;
        /// <summary>
        /// A byte, so only 0 to 255 can be held. A caller converting a larger index must narrow it
        /// before calling setRealIndex.
        /// </summary>
        private byte realIndex;

        public virtual string getCode()
        {
            return code;
        }

        public virtual char getSex()
        {
            return sex;
        }

        public virtual char getAccPdx()
        {
            return accPdx;
        }

        public virtual char getAgedUse()
        {
            return agedUse;
        }

        public virtual int getAgedMin() 
        {
		    return agedMin;
	    }

	    public virtual int getAgeMin()
        {
		    return ageMin;
	    }

	    public virtual int getAgeMax()
        {
		    return ageMax;
	    }

	    /// <summary>
	    /// Only the age bounds are assigned, which matches their default of 0. The strings stay
	    /// null, the chars '\0', and the other numbers 0.
	    /// </summary>
	    public ManDxM() 
        {
		    agedMin = 0;ageMin = 0;ageMax = 0;
	    }

	    public virtual Int64 getSdxheirar()
        {
		    return sdxheirar;
	    }

	    public virtual void setSdxheirar(Int64 sdxheirar) 
        {
		    this.sdxheirar = sdxheirar;
	    }

	    public virtual string getPdc()
        {
		    return pdc;
	    }

	    public virtual void setPdc(string pdc) 
        {
		    this.pdc = pdc;
	    }

	    public virtual int getCc()
        {
		    return cc;
	    }

	    public virtual void setCc(int cc) 
        {
		    this.cc = cc;
	    }

	    public virtual string getMainCC() 
        {
		    return mainCC;
	    }

	    public virtual void setMainCC(string mainCC) 
        {
		    this.mainCC = mainCC;
	    }

	    public virtual int getCcRow() 
        {
		    return ccRow;
	    }

	    public virtual void setCcRow(int ccRow) 
        {
		    this.ccRow = ccRow;
	    }

	    public virtual string getTrauma() 
        {
		    return trauma;
	    }

	    public virtual void setTrauma(string trauma) 
        {
		    this.trauma = trauma;
	    }

        public virtual void setCode(string code) 
        {
		    this.code = code;
	    }

	    public virtual void setSex(char sex) 
        {
		    int a = sex;
		    this.sex = (char)a;
	    }

	    public virtual void setAccPdx(char accPdx) 
        {
		    int a = accPdx;
		    this.accPdx = (char)a;
	    }

	    public virtual void setAgedUse(char agedUse) 
        {
		    int a = agedUse;
		    this.agedUse = (char)a;
	    }

	    public virtual void setAgedMin(int agedMin) 
        {
		    this.agedMin = agedMin;
	    }

	    public virtual void setAgeMin(int ageMin) 
        {
		    this.ageMin = ageMin;
	    }

	    public virtual void setAgeMax(int ageMax) 
        {
		    this.ageMax = ageMax;
	    }

	    /// <summary>
	    /// Builds a multi-line listing that starts with a newline and puts each value in brackets
	    /// after its label. ax, trauma, cc, mainCC, ccRow, pdc, mdc, sdxheirar and realIndex are
	    /// left out. A null code appends nothing between its brackets, and an unset char prints as
	    /// the '\0' character.
	    /// </summary>
	    public override String toString() 
        {
		    return new StringBuilder("\nCode = [").Append(getCode()).Append("]\n")
		    .Append("Sex = [").Append(getSex()).Append("]\n").Append("AccPdx = [")
		    .Append(getAccPdx()).Append("]\n").Append("AgedUse = [").Append(getAgedUse())
		    .Append("]\n").Append("AgedMin = [").Append(getAgedMin()).Append("]\n")
		    .Append("AgeMin = [").Append(getAgeMin()).Append("]\n").Append("AgeMax = [")
		    .Append(getAgeMax()).Append("]\n").ToString();
	    }

	    public virtual string getAx()
        {
		    return ax;
	    }

	    public virtual void setAx(string ax) 
        {
		    this.ax = ax;
	    }

	    public virtual string getMdc()
        {
		    return mdc;
	    }

	    public virtual void setMdc(string mdc) 
        {
		    this.mdc = mdc;
	    }

	    public virtual byte getRealIndex()
        {
		    return realIndex;
	    }

	    public virtual void setRealIndex(byte realIndex)
        {
		    int a = realIndex;
		    this.realIndex = (byte)a;
	    }

        /// <summary>
        /// Hands the object to ikvm's Serialization.writeObject. The explicit interface method
        /// below forwards here, so a subclass override is the one that runs.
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
        /// Deserialization constructor. The default constructor's zeroing does not run, so the
        /// fields come from readObject alone.
        /// </summary>
        protected ManDxM(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            ikvm.@internal.Serialization.readObject(this, info);
        }
    }
}
