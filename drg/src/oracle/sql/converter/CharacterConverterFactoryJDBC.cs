/*
 * Factory whose make passes the integer straight to CharacterConverterJDBC.getInstance and returns
 * the CharacterConverters that call yields.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using ikvm.lang;

namespace oracle.sql.converter
{
	public class CharacterConverterFactoryJDBC : CharacterConverterFactory
	{
		[LineNumberTable(45)]
		public override CharacterConverters make(int i)
		{
			return CharacterConverterJDBC.getInstance(i);
		}

		[LineNumberTable(41)]
		public CharacterConverterFactoryJDBC()
		{
		}
	}
}
