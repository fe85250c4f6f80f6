/*
 * Runs a two-round password logon over the marshaling engine and then records the session values
 * the server sends back. The constructor stores the user, password and flags, and fills the
 * client-description fields (terminal, machine, OS user, program, process, names, ACL and an ALTER
 * SESSION statement) through setSessionFields. A caller sends marshalOsesskey and reads the reply
 * with receiveOsesskey, which keeps the encrypted key in encryptedSK. That key lets marshalOauth
 * encrypt the password, and receiveOauth then fills connectionValues, which getSessionId and
 * getSerialNumber parse. The second marshalOauth overload builds a proxy logon request from caller
 * properties and an existing session id and serial number.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.jdbc.util;
using oracle.net.ns;
using oracle.security.o3logon;
using oracle.sql.converter;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Holds the per-logon state shared by the marshal and receive methods, so one instance serves
	/// one logon sequence.
	/// </summary>
	[Modifiers(Modifiers.Synchronized)]
	internal sealed class T4CTTIoauthenticate : T4CTTIfun
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			120, 235, 159, 173, 231, 72, 235, 160, 79, 136, 
			135, 114, 103, 103, 104, 104, 136, 136, 223, 1
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal T4CTTIoauthenticate(T4CMAREngine engine, string userName, string userPassword, java.util.Properties sessionProperties, long logonFlag, string resourceManagerId, T4CTTIoer errorHandler, T4CConnection connection)
			 : base(3, 0, 0)
		{
			// setSessionFields, called below, reads isSessionTZ when building the ALTER SESSION
			// text, so the field holds true at that call.
			this.isSessionTZ = true;
			this.connectionValues = new java.util.Properties();
			this.oer = errorHandler;
			this.setMarshalingEngine(engine);
			// The user name is converted once here and reused by every request as both its length
			// and its character payload.
			this.user = engine.conv.StringToCharBytes(userName);
			this.userStr = userName;
			// The plain-text password stays in passwordStr only until marshalOauth trims it and
			// then sets the field to null.
			this.passwordStr = userPassword;
			this.flag = logonFlag;
			this.ressourceManagerId = resourceManagerId;
			this.conn = connection;
			this.setSessionFields(sessionProperties);
			// Replaces the true set earlier with a test of whether the connected server's version
			// number is at least SERVER_VERSION_81.
			this.isSessionTZ = (this.conn.ver.getVersionNumber() >= this.SERVER_VERSION_81);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160, 84, 136, 102, 107, 114, 116, 203, 130, 104, 
			132, 109, 107, 171, 145, 103, 199, 103, 163, 153, 
			176, 136, 153, 208, 121, 176, 121, 176, 121, 144, 
			207
		})]
		internal void marshalOsesskey()
		{
			// Function code 118 selects this first request; marshalOauth uses 115 for the second.
			this.funCode = 118;
			this.marshalFunHeader();
			this.meg.marshalPTR();
			this.meg.marshalSB4(this.user.Length);
			// Bit 1 is always ORed into the caller's logon flag for this request.
			this.meg.marshalUB4(this.flag | 1L);
			this.meg.marshalPTR();
			// Four pairs are always sent (terminal, machine, process id, OS user); the program
			// name adds a fifth when present.
			int num = 4;
			if (this.programName != null)
			{
				num++;
			}
			this.meg.marshalUB4((long)num);
			this.meg.marshalPTR();
			this.meg.marshalPTR();
			this.meg.marshalCHR(this.user);
			// The key, value and flag arrays are sized from the same count passed to
			// marshalKEYVAL, so every optional entry added below must also be counted above.
			byte[][] array = new byte[num][];
			byte[][] array2 = new byte[num][];
			byte[] flags = new byte[num];
			int num2 = 0;
			array[num2] = this.meg.conv.StringToCharBytes(this.AUTH_TERMINAL);
			array2[num2++] = this.terminal;
			if (this.programName != null)
			{
				array[num2] = this.meg.conv.StringToCharBytes(this.AUTH_PROGRAM_NM);
				array2[num2++] = this.programName;
			}
			array[num2] = this.meg.conv.StringToCharBytes(this.AUTH_MACHINE);
			array2[num2++] = this.machine;
			array[num2] = this.meg.conv.StringToCharBytes(this.AUTH_PID);
			array2[num2++] = this.processID;
			array[num2] = this.meg.conv.StringToCharBytes(this.AUTH_SID);
			array2[num2++] = this.sysUserName;
			this.meg.marshalKEYVAL(array, array2, flags, num);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160, 151, 103, 231, 70, 141, 245, 69, 140, 103, 
			135, 143, 162, 107, 204, 251, 69, 251, 61, 130, 
			173, 226, 69, 245, 70, 229, 60, 193, 165, 104, 
			234, 70, 169, 115, 202
		})]
		internal void receiveOsesskey()
		{
			// Stay null unless a key/value message arrives, which the check after the loop turns
			// into error 438.
			byte[][] array = null;
			byte[][] array2 = null;
			// Leaves only through the break after an error message (code 4) or through a thrown
			// exception. A BreakNetException is swallowed and the next code is read.
			for (;;)
			{
				try
				{
					// The reply code arrives as a signed byte and is sign-extended, so a wire byte
					// of 0xFF gives -1 and falls to error 401.
					int num = (int)((sbyte)this.meg.unmarshalSB1());
					if (num == 4)
					{
						this.oer.init();
						this.oer.unmarshal();
						this.oer.processError();
						break;
					}
					if (num == 8)
					{
						// Each code-8 message replaces the arrays, so only the last key/value
						// batch is checked below.
						int num3 = this.meg.unmarshalUB2();
						array = new byte[num3][];
						array2 = new byte[num3][];
						this.meg.unmarshalKEYVAL(array, array2, num3);
					}
					else
					{
						DatabaseError.throwSqlException(401);
					}
				}
				catch (BreakNetException)
				{
				}
			}
			if (array == null || array.Length < 1)
			{
				DatabaseError.throwSqlException(438);
			}
			// Only the value of the first pair is used as the encrypted session key; its key name
			// is not checked.
			this.encryptedSK = array2[0];
			// The key must have exactly KPZ_LOGON_MIGRATE bytes, which marshalOauth also relies
			// on.
			if (this.encryptedSK == null || this.encryptedSK.Length != this.KPZ_LOGON_MIGRATE)
			{
				DatabaseError.throwSqlException(438);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160, 224, 232, 73, 107, 234, 73, 108, 140, 135, 
			98, 130, 122, 136, 122, 232, 71, 151, 241, 71, 
			179, 113, 149, 131, 141, 238, 69, 173, 178, 110, 
			138, 173, 216, 102, 107, 114, 155, 139, 131, 114, 
			227, 70, 131, 100, 134, 134, 104, 134, 104, 134, 
			110, 107, 171, 145, 105, 105, 105, 227, 71, 122, 
			177, 191, 1, 200, 154, 209, 136, 154, 209, 122, 
			177, 122, 145, 199, 250, 69, 111, 177, 154, 111, 
			209, 122, 177, 154, 107, 140, 154, 191, 1, 211
		})]
		internal void marshalOauth()
		{
			this.funCode = 115;
			// encryptedSK must already be set by receiveOsesskey; a key longer than
			// KPZ_LOGON_MIGRATE fails with error 413 before anything is sent.
			if (this.encryptedSK.Length > this.KPZ_LOGON_MIGRATE)
			{
				DatabaseError.throwSqlException(413);
			}
			string text = java.lang.String.instancehelper_trim(this.userStr);
			string text2 = java.lang.String.instancehelper_trim(this.passwordStr);
			// Cleared as soon as it has been read, so this overload works only once per instance
			// without resetting the password.
			this.passwordStr = null;
			string username = text;
			string password = text2;
			// A value that starts or ends with a double quote has all leading and trailing quotes
			// stripped. Surrounding whitespace was already trimmed, so " \"pw\" " becomes pw.
			if (java.lang.String.instancehelper_startsWith(text, "\"") || java.lang.String.instancehelper_endsWith(text, "\""))
			{
				username = this.removeQuotes(text);
			}
			if (java.lang.String.instancehelper_startsWith(text2, "\"") || java.lang.String.instancehelper_endsWith(text2, "\""))
			{
				password = this.removeQuotes(text2);
			}
			O3LoginClientHelper o3LoginClientHelper = new O3LoginClientHelper(this.meg.conv.isServerCSMultiByte);
			// The session key is derived from the unquoted user name, the password and the
			// encrypted key sent by the server.
			byte[] sessionKey = o3LoginClientHelper.getSessionKey(username, password, this.encryptedSK);
			byte[] array = this.meg.conv.StringToCharBytes(password);
			// Pads the password bytes with zeros up to a multiple of 8. For 13 bytes, num is 5 and
			// the pad is 3, giving a 16-byte buffer.
			int num = array.Length % 8;
			int num4 = (num > 0) ? (int)((sbyte)(8 - num)) : 0;
			byte[] array2 = new byte[array.Length + num4];
			ByteCodeHelper.arraycopy_primitive_1(array, 0, array2, 0, array.Length);
			byte[] ePasswd = o3LoginClientHelper.getEPasswd(sessionKey, array2);
			// Sized at two bytes per padded input byte plus one trailing byte; 16 padded bytes
			// give 33. The check below fails with 413 if the encrypted result needs more than
			// that.
			this.password = new byte[2 * array2.Length + 1];
			if (this.password.Length < 2 * ePasswd.Length)
			{
				DatabaseError.throwSqlException(413);
			}
			RepConversion.bArray2Nibbles(ePasswd, this.password);
			// The last byte records how many pad bytes were added, converted with nibbleToHex;
			// with the 3-byte pad above, the count passed is 3.
			this.password[this.password.Length - 1] = (byte)RepConversion.nibbleToHex((byte)num4);
			this.marshalFunHeader();
			this.meg.marshalPTR();
			this.meg.marshalSB4(this.user.Length);
			// Bits 1 and 256 are both ORed into the caller's flag for the second request.
			this.meg.marshalUB4(this.flag | 1L | 256L);
			this.meg.marshalPTR();
			int num9 = 0;
			// Internal and external names are sent only when the resource manager id differs from
			// "0000", which adds two pairs to the count.
			if (!java.lang.String.instancehelper_equals(this.ressourceManagerId, "0000"))
			{
				num9 = 1;
			}
			int num10 = 6;
			if (num9 != 0)
			{
				num10 += 2;
			}
			num10++;
			if (this.programName != null)
			{
				num10++;
			}
			if (this.clientname != null)
			{
				num10++;
			}
			this.meg.marshalUB4((long)num10);
			this.meg.marshalPTR();
			this.meg.marshalPTR();
			this.meg.marshalCHR(this.user);
			byte[][] array3 = new byte[num10][];
			byte[][] array4 = new byte[num10][];
			byte[] flags = new byte[num10];
			int num11 = 0;
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_PASSWORD);
			array4[num11++] = this.password;
			// The terminal key is placed here with no value set in array4, so its value slot stays
			// null.
			array3[num11++] = this.meg.conv.StringToCharBytes(this.AUTH_TERMINAL);
			if (this.programName != null)
			{
				array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_PROGRAM_NM);
				array4[num11++] = this.programName;
			}
			if (this.clientname != null)
			{
				array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_PROXY_CLIENT_NAME);
				array4[num11++] = this.clientname;
			}
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_MACHINE);
			array4[num11++] = this.machine;
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_PID);
			array4[num11++] = this.processID;
			if (num9 != 0)
			{
				array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_INTERNALNAME);
				// The last byte of each of these two converted key names is overwritten with zero
				// before sending.
				array3[num11][array3[num11].Length - 1] = 0;
				array4[num11++] = this.internalName;
				array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_EXTERNALNAME);
				array3[num11][array3[num11].Length - 1] = 0;
				array4[num11++] = this.externalName;
			}
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_ACL);
			array4[num11++] = this.aclValue;
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_ALTER_SESSION);
			array4[num11] = this.alterSession;
			// The ALTER SESSION entry is the only pair in this request whose flag is set to 1; all
			// other flags stay 0.
			flags[num11++] = 1;
			array3[num11] = this.meg.conv.StringToCharBytes(this.AUTH_COPYRIGHT);
			array4[num11++] = this.meg.conv.StringToCharBytes(this.COPYRIGHT_STR);
			this.meg.marshalKEYVAL(array3, array4, flags, num10);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162, 118, 103, 103, 226, 70, 141, 255, 1, 69, 
			108, 103, 135, 143, 226, 70, 107, 203, 251, 69, 
			255, 5, 61, 130, 189, 177, 107, 204, 251, 69, 
			243, 61, 130, 173, 226, 69, 245, 70, 229, 60, 
			193, 229, 72, 139, 123, 103, 102, 155, 240, 57, 
			235, 76
		})]
		internal void receiveOauth()
		{
			// num stays 0 if no key/value message arrives, in which case connectionValues is left
			// unchanged.
			byte[][] array = null;
			byte[][] array2 = null;
			int num = 0;
			// Same read loop as receiveOsesskey, with one addition: code 15 carries a warning that
			// is chained onto the connection's warnings, and reading continues.
			for (;;)
			{
				try
				{
					int num2 = (int)((sbyte)this.meg.unmarshalSB1());
					if (num2 == 4)
					{
						this.oer.init();
						this.oer.unmarshal();
						this.oer.processError();
						break;
					}
					if (num2 == 8)
					{
						num = this.meg.unmarshalUB2();
						array = new byte[num][];
						array2 = new byte[num][];
						this.meg.unmarshalKEYVAL(array, array2, num);
					}
					else if (num2 == 15)
					{
						this.oer.init();
						this.oer.unmarshalWarning();
						try
						{
							this.oer.processWarning();
						}
						catch (java.sql.SQLWarning w)
						{
							// A warning does not abort the logon; it is added to any warnings the
							// connection already holds.
							this.conn.setWarnings(DatabaseError.addSqlWarning(((PhysicalConnection)this.conn).getWarnings(), w));
						}
					}
					else
					{
						DatabaseError.throwSqlException(401);
					}
				}
				catch (BreakNetException)
				{
				}
			}
			// Only the last received batch is stored. Each key and value is converted back to a
			// string, and a null value is stored as an empty string so the pair is kept.
			for (int i = 0; i < num; i++)
			{
				string key = this.meg.conv.CharBytesToString(array[i], array[i].Length);
				string value = "";
				if (array2[i] != null)
				{
					value = this.meg.conv.CharBytesToString(array2[i], array2[i].Length);
				}
				this.connectionValues.setProperty(key, value);
			}
		}

		[LineNumberTable(new byte[]
		{
			162, 207, 98, 209, 146, 99
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int getSessionId()
		{
			int result = -1;
			// Parses the session id the server returned. A missing or non-numeric value makes
			// parseInt throw NumberFormatException, which yields -1.
			string property = this.connectionValues.getProperty(this.AUTH_SESSION_ID);
			try
			{
				result = java.lang.Integer.parseInt(property);
			}
			catch (java.lang.NumberFormatException)
			{
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			162, 220, 98, 209, 146, 99
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int getSerialNumber()
		{
			int result = -1;
			// Same parsing as getSessionId, applied to the serial number; a missing or non-numeric
			// value also gives -1.
			string property = this.connectionValues.getProperty(this.AUTH_SERIAL_NUM);
			try
			{
				result = java.lang.Integer.parseInt(property);
			}
			catch (java.lang.NumberFormatException)
			{
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			161, 170, 136, 98, 98, 98, 98, 99, 99, 136, 
			132, 141, 120, 135, 132, 173, 116, 231, 70, 146, 
			199, 141, 114, 137, 100, 111, 133, 106, 172, 234, 
			51, 235, 80, 159, 4, 131, 194, 195, 159, 8, 
			131, 132, 138, 106, 58, 168, 194, 134, 131, 107, 
			212, 107, 172, 113, 235, 70, 131, 134, 102, 134, 
			99, 136, 104, 134, 110, 107, 171, 99, 145, 105, 
			105, 137, 163, 131, 138, 154, 106, 230, 59, 232, 
			74, 131, 154, 143, 131, 154, 173, 191, 1, 136, 
			154, 177, 122, 145, 122, 145, 122, 145, 154, 107, 
			140, 154, 191, 2, 154, 191, 3, 154, 191, 1, 
			211
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		internal void marshalOauth(int proxyType, java.util.Properties proxyProperties, int sessionId, int serialNumber)
		{
			// Builds a proxy logon request. It takes a session id and serial number such as those
			// returned by getSessionId and getSerialNumber, and it does not use the password or
			// encryptedSK.
			this.funCode = 115;
			int num = 0;
			int num2 = 0;
			int num3 = 0;
			int num4 = 0;
			byte[] array = null;
			byte[] array2 = null;
			byte[][] array3 = null;
			// proxyType 1 replaces this.user with PROXY_USER_NAME, 2 sends
			// PROXY_DISTINGUISHED_NAME, and any other value sends PROXY_CERTIFICATE.
			if (proxyType == 1)
			{
				string property = proxyProperties.getProperty("PROXY_USER_NAME");
				this.user = this.meg.conv.StringToCharBytes(property);
				num = 1;
			}
			else if (proxyType == 2)
			{
				string property2 = proxyProperties.getProperty("PROXY_DISTINGUISHED_NAME");
				array = this.meg.conv.StringToCharBytes(property2);
				num2 = 1;
			}
			else
			{
				try
				{
					array2 = (byte[])proxyProperties.get("PROXY_CERTIFICATE");
					java.lang.StringBuffer stringBuffer = new java.lang.StringBuffer();
					for (int i = 0; i < array2.Length; i++)
					{
						// Hex-encodes each certificate byte as exactly two lowercase digits. 0x0A
						// gives "a", padded to "0a"; 0xFF gives "ff".
						string text = java.lang.Integer.toHexString(255 & (int)((sbyte)array2[i]));
						int num5 = java.lang.String.instancehelper_length(text);
						if (num5 == 0)
						{
							stringBuffer.append("00");
						}
						else if (num5 == 1)
						{
							stringBuffer.append('0');
							stringBuffer.append(text);
						}
						else
						{
							stringBuffer.append(text);
						}
					}
					array2 = java.lang.String.instancehelper_getBytes(stringBuffer.toString());
				}
				catch (System.Exception ex)
				{
					// Any Java exception here (for example a missing certificate or a value of
					// another type) is swallowed, so array2 may stay null or hold the raw bytes.
					if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
					{
						throw;
					}
				}
				num4 = 1;
			}
			string[] array4 = null;
			try
			{
				// PROXY_ROLES must be a string array; any Java exception from the cast or lookup
				// leaves no roles.
				array4 = (string[])proxyProperties.get("PROXY_ROLES");
			}
			catch (System.Exception ex2)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex2, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
			if (array4 != null)
			{
				array3 = new byte[array4.Length][];
				for (int j = 0; j < array4.Length; j++)
				{
					array3[j] = this.meg.conv.StringToCharBytes(array4[j]);
				}
				num3 = 1;
			}
			this.marshalFunHeader();
			// The user pointer and length are sent only for proxyType 1; otherwise a null pointer
			// and length 0 are written, and the user bytes are omitted below.
			if (num != 0)
			{
				this.meg.marshalPTR();
				this.meg.marshalSB4(this.user.Length);
			}
			else
			{
				this.meg.marshalNULLPTR();
				this.meg.marshalSB4(0);
			}
			// This request always uses the fixed flag 1025 instead of the caller's logon flag.
			this.meg.marshalUB4(1025L);
			this.meg.marshalPTR();
			int num6 = 7;
			num6++;
			if (num2 != 0 || num4 != 0)
			{
				num6++;
			}
			if (num3 != 0)
			{
				num6 += array3.Length;
			}
			if (this.programName != null)
			{
				num6++;
			}
			this.meg.marshalUB4((long)num6);
			this.meg.marshalPTR();
			this.meg.marshalPTR();
			if (num != 0)
			{
				this.meg.marshalCHR(this.user);
			}
			byte[][] array5 = new byte[num6][];
			byte[][] array6 = new byte[num6][];
			byte[] flags = new byte[num6];
			int num7 = 0;
			if (num3 != 0)
			{
				// Every role is sent under the same AUTH_INITIAL_CLIENT_ROLE key, one pair per
				// role.
				for (int k = 0; k < array3.Length; k++)
				{
					array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_INITIAL_CLIENT_ROLE);
					array6[num7++] = array3[k];
				}
			}
			if (num2 != 0)
			{
				array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_CLIENT_DN);
				array6[num7++] = array;
			}
			else if (num4 != 0)
			{
				array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_CLIENT_CERTIFICATE);
				array6[num7++] = array2;
			}
			array5[num7++] = this.meg.conv.StringToCharBytes(this.AUTH_TERMINAL);
			if (this.programName != null)
			{
				array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_PROGRAM_NM);
				array6[num7++] = this.programName;
			}
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_MACHINE);
			array6[num7++] = this.machine;
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_PID);
			array6[num7++] = this.processID;
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_ACL);
			array6[num7++] = this.aclValue;
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_ALTER_SESSION);
			array6[num7] = this.alterSession;
			flags[num7++] = 1;
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_SESSION_ID);
			// Session id and serial number are sent as decimal text, so 42 becomes "42" and the -1
			// error value becomes "-1".
			array6[num7++] = this.meg.conv.StringToCharBytes(java.lang.Integer.toString(sessionId));
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_SERIAL_NUM);
			array6[num7++] = this.meg.conv.StringToCharBytes(java.lang.Integer.toString(serialNumber));
			array5[num7] = this.meg.conv.StringToCharBytes(this.AUTH_COPYRIGHT);
			array6[num7++] = this.meg.conv.StringToCharBytes(this.COPYRIGHT_STR);
			this.meg.marshalKEYVAL(array5, array6, flags, num6);
		}

		[LineNumberTable(new byte[]
		{
			162, 244, 108, 108, 108, 108, 109, 109, 109, 141, 
			163, 134, 227, 70, 255, 1, 71, 226, 59, 193, 
			198, 195, 166, 99, 230, 78, 100, 135, 100, 167, 
			100, 255, 2, 71, 119, 119, 151, 159, 2, 120, 
			120, 152, 132, 184, 103, 105, 106, 150, 119, 134, 
			159, 114, 108, 108, 100, 138, 223, 112, 123, 241, 
			80
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void setSessionFields(java.util.Properties sessionProperties)
		{
			// Reads the client description from the v$session.* properties and fills each missing
			// one with a default.
			string text = sessionProperties.getProperty("v$session.terminal");
			string text2 = sessionProperties.getProperty("v$session.machine");
			string text3 = sessionProperties.getProperty("v$session.osuser");
			string text4 = sessionProperties.getProperty("v$session.program");
			string text5 = sessionProperties.getProperty("v$session.process");
			string text6 = sessionProperties.getProperty("v$session.iname");
			string text7 = sessionProperties.getProperty("v$session.ename");
			string text8 = sessionProperties.getProperty(this.AUTH_PROXY_CLIENT_NAME);
			if (text == null)
			{
				text = "unknown";
			}
			if (text2 == null)
			{
				try
				{
					// Falls back to the local host name, and to "jdbcclient" if that lookup throws
					// a Java exception.
					text2 = java.net.InetAddress.getLocalHost().getHostName();
				}
				catch (System.Exception ex)
				{
					if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
					{
						throw;
					}
					text2 = "jdbcclient";
				}
			}
			if (text3 == null)
			{
				text3 = OracleDriver.getSystemPropertyUserName();
				if (text3 == null)
				{
					text3 = "jdbcuser";
				}
			}
			if (text5 == null)
			{
				text5 = "1234";
			}
			if (text6 == null)
			{
				text6 = "jdbc_ttc_impl";
			}
			if (text7 == null)
			{
				// The default external name is "jdbc_" followed by ressourceManagerId, which must
				// already be set when this runs.
				text7 = new java.lang.StringBuffer().append("jdbc_").append(this.ressourceManagerId).toString();
			}
			this.terminal = this.meg.conv.StringToCharBytes(text);
			this.machine = this.meg.conv.StringToCharBytes(text2);
			this.sysUserName = this.meg.conv.StringToCharBytes(text3);
			// The program name defaults to "JDBC Thin Client", so the marshal methods normally
			// send a program-name pair.
			this.programName = this.meg.conv.StringToCharBytes((text4 == null) ? "JDBC Thin Client" : text4);
			this.processID = this.meg.conv.StringToCharBytes(text5);
			this.internalName = this.meg.conv.StringToCharBytes(text6);
			this.externalName = this.meg.conv.StringToCharBytes(text7);
			// clientname stays unset without the proxy-client-name property, and marshalOauth then
			// omits that pair.
			if (text8 != null)
			{
				this.clientname = this.meg.conv.StringToCharBytes(text8);
			}
			java.util.TimeZone defaultTimeZone = java.util.TimeZone.getDefault();
			int rawOffset = defaultTimeZone.getRawOffset();
			// Integer division truncates toward zero. For a raw offset of -19800000 ms, num is -5,
			// and -330 % 60 is -30, which Abs makes 30.
			int num = rawOffset / 3600000;
			int num5 = Math.Abs(rawOffset / 60000 % 60);
			if (defaultTimeZone.useDaylightTime() && defaultTimeZone.inDaylightTime(new java.util.Date()))
			{
				// Daylight saving adds one hour to the hour part only, so -5 during daylight time
				// becomes -4.
				num++;
			}
			// Formats the offset as a signed hour plus two-digit minutes. Hours are not
			// zero-padded, so +1 hour gives "+1:00" and the example above gives "-5:30".
			string text9 = new java.lang.StringBuffer().append((num >= 0) ? new java.lang.StringBuffer().append("+").append(num).toString() : new java.lang.StringBuffer().append("").append(num).toString()).append((num5 >= 10) ? new java.lang.StringBuffer().append(":").append(num5).toString() : new java.lang.StringBuffer().append(":0").append(num5).toString()).toString();
			string text10 = CharacterSetMetaData.getNLSLanguage(java.util.Locale.getDefault());
			string text11 = CharacterSetMetaData.getNLSTerritory(java.util.Locale.getDefault());
			if (text10 == null)
			{
				// Fails with error 176 when the default locale has no mapped language; a null
				// territory is not checked.
				DatabaseError.throwSqlException(176);
			}
			// The TIME_ZONE clause is included only while isSessionTZ is true. The language and
			// territory clauses are always included.
			this.alterSession = this.meg.conv.StringToCharBytes(new java.lang.StringBuffer().append("ALTER SESSION SET ").append(this.isSessionTZ ? new java.lang.StringBuffer().append("TIME_ZONE='").append(text9).append("'").toString() : "").append(" NLS_LANGUAGE='").append(text10).append("' NLS_TERRITORY='").append(text11).append("' ").toString());
			this.aclValue = this.meg.conv.StringToCharBytes("4400");
			// Overwrites the final byte, the trailing space after the territory value, with zero.
			this.alterSession[this.alterSession.Length - 1] = 0;
		}

		[LineNumberTable(new byte[]
		{
			163, 114, 139, 139, 139, 130, 226, 58, 230, 74, 
			141, 139, 130, 226, 58, 230, 74, 235, 69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal string removeQuotes(string value)
		{
			// Defaults keep the whole string when every character is a quote. For "\"\"", no
			// non-quote is found, so substring(0, 2) returns the input unchanged.
			int num = 0;
			int num2 = java.lang.String.instancehelper_length(value) - 1;
			for (int i = 0; i < java.lang.String.instancehelper_length(value); i++)
			{
				if (java.lang.String.instancehelper_charAt(value, i) != '"')
				{
					num = i;
					break;
				}
			}
			// Only quotes at the two ends are dropped, and inner quotes are kept. For "\"scott\"",
			// the start is 1 and the end is 5, giving scott; an empty string gives an empty
			// result.
			for (int i = java.lang.String.instancehelper_length(value) - 1; i >= 0; i--)
			{
				if (java.lang.String.instancehelper_charAt(value, i) != '"')
				{
					num2 = i;
					break;
				}
			}
			string result = java.lang.String.instancehelper_substring(value, num, num2 + 1);
			return result;
		}

		static T4CTTIoauthenticate()
		{
			T4CTTIoauthenticate._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
