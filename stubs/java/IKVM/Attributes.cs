// Stand-in for IKVM.Attributes: the metadata attributes IKVM's compiler puts on ported classes.
// They carry Java metadata (line tables, modifiers, throws clauses, generic signatures) and do
// nothing at run time.
using Attribute = global::System.Attribute;
using AttributeUsage = global::System.AttributeUsageAttribute;
using AttributeTargets = global::System.AttributeTargets;

namespace IKVM.Attributes
{
	public enum Modifiers : ushort
	{
		Public = 0x0001,
		Private = 0x0002,
		Protected = 0x0004,
		AccessMask = 0x0007,
		Static = 0x0008,
		Final = 0x0010,
		Super = 0x0020,
		Synchronized = 0x0020,
		Volatile = 0x0040,
		Bridge = 0x0040,
		Transient = 0x0080,
		VarArgs = 0x0080,
		Native = 0x0100,
		Interface = 0x0200,
		Abstract = 0x0400,
		Strictfp = 0x0800,
		Synthetic = 0x1000,
		Annotation = 0x2000,
		Enum = 0x4000
	}

	[AttributeUsage(AttributeTargets.All, AllowMultiple = true)]
	public sealed class ModifiersAttribute : Attribute
	{
		public ModifiersAttribute(Modifiers modifiers) { this.Modifiers = modifiers; }
		/// <summary>
		/// Unlike IKVM's attribute, which keeps the isInternal flag, this stub drops it.
		/// </summary>
		public ModifiersAttribute(Modifiers modifiers, bool isInternal) { this.Modifiers = modifiers; }
		public Modifiers Modifiers { get; private set; }
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class LineNumberTableAttribute : Attribute
	{
		/// <summary>
		/// Every constructor drops its argument, so no line number can be read back, unlike IKVM,
		/// which keeps the table to map code offsets to source lines.
		/// </summary>
		public LineNumberTableAttribute(byte[] table) { }
		public LineNumberTableAttribute(ushort line) { }
		public LineNumberTableAttribute(int line) { }
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class ThrowsAttribute : Attribute
	{
		public ThrowsAttribute(string[] classes) { this.classes = classes; }
		public readonly string[] classes;
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class ImplementsAttribute : Attribute
	{
		public ImplementsAttribute(string[] interfaces) { this.Interfaces = interfaces; }
		public string[] Interfaces { get; private set; }
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class SignatureAttribute : Attribute
	{
		public SignatureAttribute(string signature) { this.Signature = signature; }
		public string Signature { get; private set; }
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class SourceFileAttribute : Attribute
	{
		public SourceFileAttribute(string file) { this.SourceFile = file; }
		public string SourceFile { get; private set; }
	}

	[AttributeUsage(AttributeTargets.All)]
	public sealed class HideFromJavaAttribute : Attribute
	{
		public HideFromJavaAttribute() { }
	}
}
