/*
 * Converter variant that sets group id 12 and encodes strings by passing mode argument 2 to the
 * inherited toISO2022JPStringFWHW routine, with its serial version id read from runtime metadata
 * when the type initializes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

using IKVM.Attributes;

using oracle.i18n.util;

namespace oracle.i18n.text.converter
{
	[Serializable]
	public class CharacterConverterMSOLISO2022JPHW : CharacterConverterMSOLISO2022JPBase
	{
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterMSOLISO2022JPHW()
		{
			m_groupId = 12;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override byte[] toISO2022JPStringMain(string str, CharacterConverterBehavior ccmsolisojpbccb)
		{
			// The FW converter passes 1 to this same base routine, and that argument is all that
			// separates their encoding.
			return toISO2022JPStringFWHW(str, ccmsolisojpbccb, 2);
		}

		static CharacterConverterMSOLISO2022JPHW()
		{
			serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		[HideFromJava]
		protected CharacterConverterMSOLISO2022JPHW(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
