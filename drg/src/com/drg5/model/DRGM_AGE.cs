/*
 * Holds an age as three integer parts, age, ageMM and ageDay, with plain getters and setters, and
 * is the type of DRGM's ageM field. Serialization goes through ikvm's Serialization helpers.
 */
using System;

namespace com.drg5.model
{
    [Serializable]
    public class DRGM_AGE : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface
    {
        private const long serialVersionUID = 1L;
        private int age;
        private int ageMM;
        private int ageDay;

        /// <summary>
        /// The first assignments are overwritten at once, so a default-constructed instance has all
        /// three parts at 0, not -1.
        /// </summary>
        public DRGM_AGE() 
        {
		    age = -1;ageMM = -1;ageDay = 0;
		    age = 0;
		    ageMM = 0;
		    ageDay = 0;
	    }

	    /// <summary>
	    /// Stores the three arguments as given, with no range or sign check. The earlier -1 and 0
	    /// assignments never survive.
	    /// </summary>
	    public DRGM_AGE(int age, int ageMM, int ageDay) 
        {
		    this.age = -1;
		    this.ageMM = -1;
		    this.ageDay = 0;
		    this.age = age;
		    this.ageMM = ageMM;
		    this.ageDay = ageDay;
	    }

	    public virtual int getAge()
        {
		    return age;
	    }

	    public virtual void setAge(int age) 
        {
		    this.age = age;
	    }

	    public virtual int getAgeMM() 
        {
		    return ageMM;
	    }

	    public virtual void setAgeMM(int ageMM) 
        {
		    this.ageMM = ageMM;
	    }

	    public virtual int getAgeDay()
        {
		    return ageDay;
	    }

	    public virtual void setAgeDay(int ageDay) 
        {
		    this.ageDay = ageDay;
	    }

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
        /// Does not run either constructor above, so the fields come only from what readObject
        /// restores.
        /// </summary>
        protected DRGM_AGE(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            ikvm.@internal.Serialization.readObject(this, info);
        }
    }
}
