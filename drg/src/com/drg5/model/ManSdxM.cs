/*
 * Has the same shape as ManPdxM: a ManDxM with no added fields, whose serialization constructor
 * only forwards to the base.
 */
using System;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model
{
	[Serializable]
	public class ManSdxM : ManDxM
	{
		private const long serialVersionUID = 1L;

		[HideFromJava]
		protected ManSdxM(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}

		public ManSdxM()
		{
		}
	}
}
