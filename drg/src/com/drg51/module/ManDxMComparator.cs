/*
 * Orders ManDxM records by their code, ignoring case, wherever a java.util.Comparator is expected.
 * Calls through the interface reach the object-typed compare, which casts both arguments and
 * passes them to the typed compare.
 */
#pragma warning disable 1591

using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace com.drg51.module
{
	using ManDxM = com.drg5.model.ManDxM;
	using Comparator = java.util.Comparator;

	[SourceFile("PCCL.java")]
	[Modifiers(Modifiers.Super)]
	[Signature("Ljava/lang/Object;Ljava/util/Comparator<Lcom/drg5/model/ManDxM;>;")]
	[Implements(new string[]{"java.util.Comparator"})]
	internal sealed class ManDxMComparator : object, Comparator
	{
		[Modifiers(Modifiers.Public | Modifiers.Synthetic | Modifiers.Bridge)]
		[LineNumberTable(1)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int compare(object manDxM, object manDxM2)
		{
			// A non-ManDxM argument makes the cast throw. A null argument passes the cast but
			// fails when its code is read.
			return this.compare((ManDxM)manDxM, (ManDxM)manDxM2);
		}

		[LineNumberTable(17)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int compare(ManDxM manDxM, ManDxM manDxM2)
		{
			// Codes are ordered case-insensitively, so "a01" and "A01" compare as equal; a null
			// code throws.
			return java.lang.String.instancehelper_compareToIgnoreCase(manDxM.getCode(), manDxM2.getCode());
		}

		[LineNumberTable(15)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ManDxMComparator()
		{
		}

		[HideFromJava]
		bool Comparator.equals(object obj)
		{
			// Uses Java's default reference equality, so only the same instance is equal.
			return java.lang.Object.instancehelper_equals(this, obj);
		}
	}
}
