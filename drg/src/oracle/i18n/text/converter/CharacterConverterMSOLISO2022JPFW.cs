/*
 * Converter variant that sets group id 11 and encodes strings by passing mode argument 1 to the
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
	public class CharacterConverterMSOLISO2022JPFW : CharacterConverterMSOLISO2022JPBase
	{
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterMSOLISO2022JPFW()
		{
			m_groupId = 11;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override byte[] toISO2022JPStringMain(string str, CharacterConverterBehavior ccmsolisojpbccb)
		{
			// The HW converter passes 2 to this same base routine, and that argument is all that
			// separates their encoding.
			return toISO2022JPStringFWHW(str, ccmsolisojpbccb, 1);
		}

		static CharacterConverterMSOLISO2022JPFW()
		{
			serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		[HideFromJava]
		protected CharacterConverterMSOLISO2022JPFW(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
