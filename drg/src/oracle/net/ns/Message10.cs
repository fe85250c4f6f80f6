/*
 * Maps numeric network error codes to symbolic error names with an optional suffix. getMessage
 * delegates to number2string. number2string formats any code above 12000 as an ORA- message and
 * looks every other code up in a fixed switch. Codes not in the switch get a generic name.
 */
using System;
using System.Runtime.CompilerServices;
/* IKVM.NET.ANNOTATIONS */
using IKVM.Attributes;
using java.io;
using java.lang;
using java.util;
namespace oracle.net.ns
{
[SourceFile(null)]
[Implements(new string[]{"oracle.net.ns.Message"})]
public class Message10:java.lang.Object, Message
{
	[MethodImpl(MethodImplOptions.NoInlining)]
	public Message10()
	{
	}

	[MethodImpl(MethodImplOptions.NoInlining)]
	virtual public string getMessage(int i, string str)
	{
		// A null str is treated as empty, and codes above 12000 ignore str entirely.
		return number2string(i, str);
	}

	[MethodImpl(MethodImplOptions.NoInlining)]
	private string number2string(int i, string str)
	{
		// Only codes strictly above 12000 take this path: 12001 yields "Oracle Error: ORA-12001",
		// while 12000 falls through to the switch and gets UNDEFINED_ERROR.
		if (i > 12000)
		{
			return new StringBuffer().append("Oracle Error: ORA-").append(i).toString();
		}
		// A null suffix becomes empty, so code 202 with null gives "DATA_EOF" and with ": x" gives
		// "DATA_EOF: x".
		string str1 = str != null?str:"";
		switch (i)
		{

			// Codes come in separate ranges (0-21, 100-124, 200-208, 300-323, 500-506). The gaps
			// between them all reach the default case.
			case 0:
				return "GOT_MINUS_ONE" + str1;

			case 1:
				return "ASSERTION_FAILED" + str1;

			case 20:
				return "NT_CONNECTION_FAILED" + str1;

			case 21:
				return "INVALID_NT_ADAPTER" + str1;

			// 100-124 cover connect-string parsing, address and naming lookup errors.
			case 100:
				return "PROTOCOL_NOT_SPECIFIED" + str1;

			case 101:
				return "CSTRING_PARSING" + str1;

			case 102:
				return "INVALID_CONNECT_DATA" + str1;

			case 103:
				return "HOSTNAME_NOT_SPECIFIED" + str1;

			case 104:
				return "PORT_NOT_SPECIFIED" + str1;

			case 105:
				return "CONNECT_DATA_MISSING" + str1;

			case 106:
				return "SID_INFORMATION_MISSING" + str1;

			case 107:
				return "ADDRESS_NOT_DEFINED" + str1;

			case 108:
				return "JNDI_THREW_EXCEPTION" + str1;

			case 109:
				return "JNDI_NOT_INITIALIZED" + str1;

			case 110:
				return "JNDI_CLASSES_NOT_FOUND" + str1;

			case 111:
				return "USER_PROPERTIES_NOT_DEFINED" + str1;

			case 112:
				return "NAMING_FACTORY_NOT_DEFINED" + str1;

			case 113:
				return "NAMING_PROVIDER_NOT_DEFINED" + str1;

			case 114:
				return "PROFILE_NAME_NOT_DEFINED" + str1;

			case 115:
				return "HOST_PORT_SID_EXPECTED" + str1;

			case 116:
				return "PORT_NUMBER_ERROR" + str1;

			case 117:
				return "EZ_CONNECT_FORMAT_EXPECTED" + str1;

			case 118:
				return "EZ_CONNECT_UNKNOWN_HOST" + str1;

			// Case 121 sits before 119 and 120; the order of cases does not affect which one
			// matches.
			case 121:
				return "INVALID_READ_PATH" + str1;

			case 119:
				return "TNS_ADMIN_EMPTY" + str1;

			case 120:
				return "CONNECT_STRING_EMPTY" + str1;

			case 122:
				return "NAMELOOKUP_FAILED" + str1;

			case 123:
				return "NAMELOOKUP_FILE_ERROR" + str1;

			case 124:
				return "INVALID_LDAP_URL" + str1;

			// 200-208 cover connection state and packet errors such as bad type or length.
			case 200:
				return "NOT_CONNECTED" + str1;

			case 201:
				return "CONNECTED_ALREADY" + str1;

			case 202:
				return "DATA_EOF" + str1;

			case 203:
				return "SDU_MISMATCH" + str1;

			case 204:
				return "BAD_PKT_TYPE" + str1;

			case 205:
				return "UNEXPECTED_PKT" + str1;

			case 206:
				return "REFUSED_CONNECT" + str1;

			case 207:
				return "INVALID_PKT_LENGTH" + str1;

			case 208:
				return "CONNECTION_STRING_NULL" + str1;

			// 300-323 cover encryption, data integrity and NA packet handling failures.
			case 300:
				return "FAILED_TO_TURN_ENCRYPTION_ON" + str1;

			case 301:
				return "WRONG_BYTES_IN_NAPACKET" + str1;

			case 302:
				return "WRONG_MAGIC_NUMBER" + str1;

			case 303:
				return "UNKNOWN_ALGORITHM_12649" + str1;

			case 304:
				return "INVALID_ENCRYPTION_PARAMETER" + str1;

			case 305:
				return "WRONG_SERVICE_SUBPACKETS" + str1;

			case 306:
				return "SUPERVISOR_STATUS_FAILURE" + str1;

			case 307:
				return "AUTHENTICATION_STATUS_FAILURE" + str1;

			case 308:
				return "SERVICE_CLASSES_NOT_INSTALLED" + str1;

			case 309:
				return "INVALID_DRIVER" + str1;

			case 310:
				return "ARRAY_HEADER_ERROR" + str1;

			case 311:
				return "RECEIVED_UNEXPECTED_LENGTH_FOR_TYPE" + str1;

			case 312:
				return "INVALID_NA_PACKET_TYPE_LENGTH" + str1;

			case 313:
				return "INVALID_NA_PACKET_TYPE" + str1;

			case 314:
				return "UNEXPECTED_NA_PACKET_TYPE_RECEIVED" + str1;

			case 315:
				return "UNKNOWN_ENC_OR_DATAINT_ALGORITHM" + str1;

			case 316:
				return "INVALID_ENCRYPTION_ALGORITHM_FROM_SERVER" + str1;

			case 317:
				return "ENCRYPTION_CLASS_NOT_INSTALLED" + str1;

			case 318:
				return "DATAINTEGRITY_CLASS_NOT_INSTALLED" + str1;

			case 319:
				return "INVALID_DATAINTEGRITY_ALGORITHM_FROM_SERVER" + str1;

			case 320:
				return "INVALID_SERVICES_FROM_SERVER" + str1;

			case 321:
				return "INCOMPLETE_SERVICES_FROM_SERVER" + str1;

			case 322:
				return "INVALID_LEVEL" + str1;

			case 323:
				return "INVALID_SERVICE" + str1;

			// 500-506 cover breaks, socket exceptions, timeouts and invalid timeout settings.
			case 500:
				return "NS_BREAK" + str1;

			case 501:
				return "NL_EXCEPTION" + str1;

			case 502:
				return "SO_EXCEPTION" + str1;

			case 503:
				return "SO_CONNECTTIMEDOUT" + str1;

			case 504:
				return "SO_READTIMEDOUT" + str1;

			case 505:
				return "INVALID_CONNECTTIMEOUT" + str1;

			case 506:
				return "INVALID_READTIMEOUT" + str1;

			// Any unlisted code up to 12000, including negative values and gaps such as 22-99,
			// ends here with the suffix still appended.
			default: return "UNDEFINED_ERROR" + str1;

		}
	}
}
}
