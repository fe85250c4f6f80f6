/*
 * Adds explicit implementations of several java.sql.ResultSet and java.sql.Wrapper methods to the
 * partial ResultSet class. Each of them throws java.lang.AbstractMethodError, with a message
 * giving the class, method name and JVM type descriptor. IDisposable.Dispose forwards to close().
 * Warning 1591 is suppressed for the file and restored at its end.
 */
#pragma warning disable 1591

namespace com.mysql.jdbc
{
	[global::IKVM.Attributes.ImplementsAttribute(new string[] { "java.sql.ResultSet" })]
	public partial class ResultSet : global::java.lang.Object, global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable{
		// The descriptor in the message reads as taking a String and an InputStream and returning
		// void (V).
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBlob(string a, global::java.io.InputStream b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V"); }
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(int a, global::java.io.Reader b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.updateClob(ILjava.io.Reader;)V"); }
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(string a, global::java.io.Reader b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V"); }
		// The NClob overloads follow the same pattern as the Clob ones, keyed by column index (I)
		// or by name.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(int a, global::java.io.Reader b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.updateNClob(ILjava.io.Reader;)V"); }
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(string a, global::java.io.Reader b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V"); }
		// Being explicit interface members, these overloads are reachable only through a
		// java.sql.ResultSet reference, and the call throws instead of converting the column.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.ResultSet.getObject(int a, global::java.lang.Class b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;"); }
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.ResultSet.getObject(string a, global::java.lang.Class b) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;"); }
		// The Wrapper methods throw too, so unwrap and isWrapperFor give no answer through this
		// interface.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class a) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;"); }
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class a) { throw new global::java.lang.AbstractMethodError("com.mysql.jdbc.ResultSet.isWrapperFor(Ljava.lang.Class;)Z"); }
		// Lets a C# using block close the result set; anything close() throws leaves Dispose
		// unchanged.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::System.IDisposable.Dispose(){ close(); }
	}
}

#pragma warning restore 1591
