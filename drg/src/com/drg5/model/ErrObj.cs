/*
 * Holds two id and message pairs, progErrId with progErrMsg and usrErrId with usrErrMsg. The
 * constructor sets all four together, and each can then be read or replaced on its own through the
 * virtual getters and setters.
 */
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model
{
	public class ErrObj : java.lang.Object
	{
		private string progErrId;

		private string progErrMsg;

		private string usrErrId;

		private string usrErrMsg;

		/// <summary>
		/// Arguments are stored exactly as given: nulls are kept, and no field is checked or
		/// trimmed.
		/// </summary>
		public ErrObj(string progErrId, string progErrMsg, string usrErrId, string usrErrMsg)
		{
			this.progErrId = progErrId;
			this.progErrMsg = progErrMsg;
			this.usrErrId = usrErrId;
			this.usrErrMsg = usrErrMsg;
		}

		public virtual string getProgErrId()
		{
			return progErrId;
		}

		public virtual void setProgErrId(string progErrId)
		{
			this.progErrId = progErrId;
		}

		public virtual string getProgErrMsg()
		{
			return progErrMsg;
		}

		public virtual void setProgErrMsg(string progErrMsg)
		{
			this.progErrMsg = progErrMsg;
		}

		public virtual string getUsrErrId()
		{
			return usrErrId;
		}

		public virtual void setUsrErrId(string usrErrId)
		{
			this.usrErrId = usrErrId;
		}

		public virtual string getUsrErrMsg()
		{
			return usrErrMsg;
		}

		public virtual void setUsrErrMsg(string usrErrMsg)
		{
			this.usrErrMsg = usrErrMsg;
		}
	}
}
