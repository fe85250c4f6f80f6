/*
 * Gives a builder write access to the CharsetMeta tables. Each setter stores the passed array or
 * map by reference into the inherited field, so later changes the caller makes to it show through.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using java.util;
using oracle.i18n.text.converter;

namespace oracle.i18n.util.builder
{
	[Serializable]
	[Modifiers(Modifiers.Super)]
	internal sealed class CharsetMetaSetter : CharsetMeta
	{
		[LineNumberTable(new byte[]
		{
			159,
			166,
			102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal CharsetMetaSetter()
		{
		}

		internal void setAvailableCharacterSets(string[] susCharsets)
		{
			this.m_aveCharsets = susCharsets;
		}

		internal void setCharSetNameToId(Map charSetNameToId)
		{
			this.m_charSetIdMap = charSetNameToId;
		}

		internal void setContainsCharset(Map containsCharset)
		{
			this.m_containsCharset = containsCharset;
		}

		[LineNumberTable(21)]
		static CharsetMetaSetter()
		{
			// The serialization version follows GDKOracleMetaData.getOracleVersionID() and is
			// fixed once, when the type initializes.
			CharsetMetaSetter.serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		/// <summary>
		/// Lets .NET serialization rebuild the object through the base constructor.
		/// </summary>
		[HideFromJava]
		protected CharsetMetaSetter(SerializationInfo A_1, StreamingContext A_2) : base(A_1, A_2)
		{
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;
	}
}
