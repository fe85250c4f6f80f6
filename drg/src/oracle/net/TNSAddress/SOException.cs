/*
 * Exception that keeps the message it was built with in the public error field; the parameterless
 * constructor leaves it null, and serialization goes straight to the base.
 */
using System;
using System.Runtime.Serialization;

namespace oracle.net.TNSAddress
{
	[System.Serializable]
	public class SOException : java.lang.Throwable
	{
		public System.String error;
		public SOException()
		{
				this.error = null;
		}
		public SOException(System.String str):base(str)
		{
				this.error = null;
			this.error = str;
		}
		protected SOException(SerializationInfo baseSerliazationInfo, StreamingContext baseStreamingContext) : base(baseSerliazationInfo, baseStreamingContext)
		{
		}
    }
}
