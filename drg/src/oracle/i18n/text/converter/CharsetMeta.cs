/*
 * Provides one shared instance of character set metadata that is read from a serialized resource
 * rather than built in code. getInstance builds the resource path from the data path, FILENAME and
 * a .glb extension. readObj resolves this class, finds the resource relative to it and
 * deserializes a single object, which becomes the cached instance. The lookup methods only read
 * the array and two maps restored by that deserialization. The .NET serialization members forward
 * to the Java serialization helpers, so the same fields are carried by either route.
 */
using System;
using System.Runtime.Serialization;

namespace oracle.i18n.text.converter
{
	[global::System.Serializable]
	[global::IKVM.Attributes.ImplementsAttribute(new string[] {
	"java.io.Serializable"})]
	public class CharsetMeta : global::java.lang.Object, global::System.Runtime.Serialization.ISerializable, global::java.io.Serializable.__Interface
	{
		// Set in the static constructor from the metadata version ID rather than from a literal;
		// Java serialization compares it with the value recorded in the stream.
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		internal 
		static 
		long serialVersionUID;
		
		// Stays null until getInstance loads it; if the resource is missing it stays null, so a
		// later call tries the load again.
		private static global::oracle.i18n.text.converter.CharsetMeta m_instance;
		
		public const string FILENAME = "charsetMeta";
		
		// Character set names, returned as is by getAvailableCharacterSets; filled in by
		// deserializing the resource.
		protected internal string[] m_aveCharsets;
		
		// Looked up with an upper-cased name in getCharSetId, so the keys are expected in upper
		// case.
		protected internal global::java.util.Map m_charSetIdMap;
		
		// Keyed by boxed Integer IDs with int array values; read by getContainsCharset.
		protected internal global::java.util.Map m_containsCharset;

		// Cached Class object for this type, filled on the first readObj call.
		internal static global::java.lang.Class classCharsetMeta;
		
		private static global::ikvm.@internal.CallerID callerId;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private static object readObj(string name) {
			global::java.lang.Class metaClass;
			// Resolve the class once and reuse it; getResource then looks the name up relative to
			// that class.
			if (classCharsetMeta == null) {
				metaClass = classForName("oracle.i18n.text.converter.CharsetMeta");
				classCharsetMeta = metaClass;
			} else {
				metaClass = classCharsetMeta;
			}
			global::java.net.URL resource = metaClass.getResource(name);
			// A missing resource gives null rather than an exception, and getInstance stores that
			// null.
			if (resource == null)
				return null;
			try {
				global::java.io.InputStream input = resource.openStream();
				global::java.io.ObjectInputStream objectInput = new global::java.io.ObjectInputStream(input);
				object result = objectInput.readObject();
				objectInput.close();
				input.close();
				return result;
			} catch (global::System.Exception ex) {
				// If the failure maps to a Java exception, it is rewrapped as a RuntimeException
				// whose message is the exception class name, ": " and its message; otherwise the
				// original is rethrown.
				global::java.lang.Exception mapped = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.None);
				if (mapped == null)
					throw;
				string message = new global::java.lang.StringBuffer().append(global::java.lang.Object.instancehelper_getClass(mapped).getName()).append(": ").append(global::java.lang.Throwable.instancehelper_getMessage(mapped)).toString();
				throw new global::java.lang.RuntimeException(message);
			}
		}
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal static global::java.lang.Class classForName(string className) {
			try {
				// The caller ID from getCallerId supplies the calling context;
				// ClassNotFoundException is turned into the unchecked NoClassDefFoundError.
				return global::java.lang.Class.forName(className, getCallerId());
			} catch (global::java.lang.ClassNotFoundException ex) {
				throw new global::java.lang.NoClassDefFoundError(global::java.lang.Throwable.instancehelper_getMessage(ex));
			}
		}
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public CharsetMeta()
		{
		}
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Public | global::IKVM.Attributes.Modifiers.Synchronized | global::IKVM.Attributes.Modifiers.Static)]
		public 
		static 
		global::oracle.i18n.text.converter.CharsetMeta getInstance() {
			// Locking on the class literal matches a Java synchronized static method, so
			// concurrent first calls deserialize the resource only once.
			lock (global::ikvm.@internal.ClassLiteral<CharsetMeta>.Value) {
				if (m_instance == null) {
					// Example path: data path + "charsetMeta" + ".glb"; the cast needs the
					// resource to hold a CharsetMeta.
					m_instance = (global::oracle.i18n.text.converter.CharsetMeta)readObj(new global::java.lang.StringBuffer().append(global::oracle.i18n.util.GDKOracleMetaData.getDataPath()).append(FILENAME).append(".glb").toString());
				}
				
				return m_instance;
			}
		}
		
		public virtual string[] getAvailableCharacterSets() {
			return m_aveCharsets;
		}
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public virtual string getCharSetId(string str) {
			// Locale.US keeps upper-casing independent of the default locale, e.g. "utf8" becomes
			// "UTF8" before lookup; a name with no entry returns null.
			return (string)m_charSetIdMap.get(global::java.lang.String.instancehelper_toUpperCase(str, global::java.util.Locale.US));
		}
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public virtual int[] getContainsCharset(int i) {
			// The int is boxed to Integer so it can equal the map's keys; an ID with no entry
			// returns null.
			return (int[])m_containsCharset.get(new global::java.lang.Integer(i));
		}
		
		static CharsetMeta() {
			serialVersionUID = global::oracle.i18n.util.GDKOracleMetaData.getOracleVersionID();
			m_instance = null;
		}
		
		// Creates the caller ID on first use and reuses it afterwards.
		private static global::ikvm.@internal.CallerID getCallerId() {
			if (callerId == null) {
				callerId = new ClassCallerId();
			}
			return callerId;
		}
		
		// Writes the Java serializable fields into the .NET SerializationInfo through the runtime
		// helper.
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Security.SecurityCritical]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) {
			global::ikvm.@internal.Serialization.writeObject(this, info);
		}
		
		// Explicit interface entry that forwards to the virtual method, so subclasses can override
		// the behaviour.
		void System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) {
			this.GetObjectData(info, context);
		}
		
		// Deserialization constructor; the counterpart of GetObjectData, it restores the fields
		// from the SerializationInfo.
		[global::IKVM.Attributes.HideFromJava]
		protected CharsetMeta(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) {
			global::ikvm.@internal.Serialization.readObject(this, info);
		}
		
		// Marker type whose instance, from getCallerId, serves as the caller identity passed to
		// Class.forName.
		private sealed class ClassCallerId : global::ikvm.@internal.CallerID
		{
			internal ClassCallerId()
			{
			}
		}
	}
}
