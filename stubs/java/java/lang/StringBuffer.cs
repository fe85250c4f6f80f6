// Stand-in for java.lang.StringBuffer and java.lang.StringBuilder over System.Text.StringBuilder,
// appending values in Java's printed form.
namespace java.lang
{
	public abstract class AbstractStringBuilder : Object
	{
		internal readonly global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();

		internal void put(string s)
		{
			this.sb.Append(s);
		}

		public virtual int length()
		{
			return this.sb.Length;
		}

		public virtual char charAt(int index)
		{
			if (index < 0 || index >= this.sb.Length) throw new StringIndexOutOfBoundsException(index);
			return this.sb[index];
		}

		public virtual void setLength(int newLength)
		{
			// A negative length throws ArgumentOutOfRangeException here rather than Java's
			// StringIndexOutOfBoundsException.
			this.sb.Length = newLength;
		}

		public override string toString()
		{
			return this.sb.ToString();
		}
	}

	public sealed class StringBuffer : AbstractStringBuilder
	{
		public StringBuffer() { }
		public StringBuffer(string s) { this.put(String.instancehelper_toString(s)); }

		public StringBuffer append(string s) { this.put(s ?? "null"); return this; }
		public StringBuffer append(object o) { this.put(String.valueOf(o)); return this; }
		public StringBuffer append(int i) { this.put(String.valueOf(i)); return this; }
		public StringBuffer append(long l) { this.put(String.valueOf(l)); return this; }
		public StringBuffer append(char c) { this.put(String.valueOf(c)); return this; }
		public StringBuffer append(bool b) { this.put(String.valueOf(b)); return this; }
		public StringBuffer append(float f) { this.put(String.valueOf(f)); return this; }
		public StringBuffer append(double d) { this.put(String.valueOf(d)); return this; }

		public StringBuffer insert(int offset, string s)
		{
			this.sb.Insert(offset, s ?? "null");
			return this;
		}

		public StringBuffer delete(int start, int end)
		{
			if (end > this.sb.Length) end = this.sb.Length;
			// A start that is negative or past end throws .NET's ArgumentOutOfRangeException here,
			// not Java's StringIndexOutOfBoundsException.
			this.sb.Remove(start, end - start);
			return this;
		}
	}

	public sealed class StringBuilder : AbstractStringBuilder
	{
		public StringBuilder() { }
		/// <summary>
		/// The capacity is ignored, so a negative one does not throw NegativeArraySizeException as
		/// it does in Java.
		/// </summary>
		public StringBuilder(int capacity) { }
		public StringBuilder(string s) { this.put(String.instancehelper_toString(s)); }

		public StringBuilder append(string s) { this.put(s ?? "null"); return this; }
		public StringBuilder append(object o) { this.put(String.valueOf(o)); return this; }
		public StringBuilder append(int i) { this.put(String.valueOf(i)); return this; }
		public StringBuilder append(long l) { this.put(String.valueOf(l)); return this; }
		public StringBuilder append(char c) { this.put(String.valueOf(c)); return this; }
		public StringBuilder append(bool b) { this.put(String.valueOf(b)); return this; }
		public StringBuilder append(float f) { this.put(String.valueOf(f)); return this; }
		public StringBuilder append(double d) { this.put(String.valueOf(d)); return this; }

		public StringBuilder insert(int offset, string s)
		{
			this.sb.Insert(offset, s ?? "null");
			return this;
		}
	}
}
