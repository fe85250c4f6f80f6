/*
 * Sends a version request to the database server through the marshaling engine and keeps the
 * server's reply. The constructor sets three request flags and a buffer length of 256, which
 * marshal writes after the function header. receive reads tagged reply items in a loop, storing
 * the version text and a packed version number until an error or end tag stops it.
 * getVersionNumber turns the packed number into a decimal value, which receive checks before
 * reading an extra sequence number.
 */
namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.ModifiersAttribute((global::IKVM.Attributes.Modifiers)32)]
	internal sealed partial class T4C7Oversion : global::oracle.jdbc.driver.T4CTTIfun
	{
		internal short getVersionNumber()
		{
			int i = 0;
			// Each field of the packed number is scaled into one decimal place. For example,
			// 0x0A200100 gives 10*1000 + 2*100 + 0*10 + 1 = 10201.
			i += (int)(((ulong)retVerNum >> 24 & 255L) * 1000L);
			i += (int)(((ulong)retVerNum >> 20 & 15L) * 100L);
			i += (int)(((ulong)retVerNum >> 12 & 15L) * 10L);
			i += (int)((ulong)retVerNum >> 8 & 15L);
			return (short)i;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 14, 236, 40, 255, 81, 71, 135, 107, 103, 103, 103, 232, 77, 135, 167, 103, 103, 103, 103 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		internal T4C7Oversion(global::oracle.jdbc.driver.T4CMAREngine mare, global::oracle.jdbc.driver.T4CTTIoer oer, global::oracle.jdbc.driver.T4CConnection sConnection)
			: base(3, 0, 59)
		{
			rdbmsVersion = new byte[18]
			{
				78, 111, 116, 32, 100, 101, 116, 101, 114, 109,
				105, 110, 101, 100, 32, 121, 101, 116
			};
			rdbmsVersionO2U = false;
			bufLen = 256;
			retVerLenO2U = false;
			retVerLen = 0;
			retVerNumO2U = false;
			retVerNum = 0L;
			setMarshalingEngine(mare);
			this.oer = oer;
			rdbmsVersionO2U = true;
			retVerLenO2U = true;
			retVerNumO2U = true;
			connection = sConnection;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[]
		{
			51, 226, 77, 237, 70, 255, 4, 70, 99, 202,
			113, 151, 104, 138, 177, 226, 75, 226, 71, 107,
			204, 159, 6, 229, 70, 141, 141, 183, 226, 71,
			245, 70, 229, 60, 193, 229, 69
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal void receive()
		{
			int num = 0;
			while (true)
			{
				try
				{
					int num2 = (sbyte)meg.unmarshalSB1();
					switch (num2)
					{
					case 8:
					{
						// A second version item in the same reply is rejected with error 401.
						if (num != 0)
						{
							global::oracle.jdbc.driver.DatabaseError.throwSqlException(401);
						}
						retVerLen = meg.unmarshalUB2();
						rdbmsVersion = meg.unmarshalCHR(retVerLen);
						if (rdbmsVersion == null)
						{
							global::oracle.jdbc.driver.DatabaseError.throwSqlException(438);
						}
						retVerNum = meg.unmarshalUB4();
						num = 1;
						// Keeps reading after the version item, because more tags can follow.
						continue;
					}
					case 4:
						// An error tag is read in full and processed, then the loop ends.
						oer.init();
						oer.unmarshal();
						oer.processError();
						break;
					case 9:
						// Only a decoded version of 10000 or more, meaning a top byte of at least
						// 10, carries a two-byte sequence number after this tag.
						if (getVersionNumber() >= 10000)
						{
							short num3 = (short)meg.unmarshalUB2();
							connection.endToEndECIDSequenceNumber = num3;
						}
						break;
					default:
						global::oracle.jdbc.driver.DatabaseError.throwSqlException(401);
						continue;
					}
				}
				catch (global::oracle.net.ns.BreakNetException)
				{
					// A network break restarts the read, and the version-seen flag is kept.
					continue;
				}
				break;
			}
		}

		internal byte[] getVersion()
		{
			return rdbmsVersion;
		}

		internal long getVersionNumberasIs()
		{
			return retVerNum;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 160, 143, 166, 113, 113, 113, 241, 69 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.io.IOException" })]
		internal override void marshal()
		{
			// The header comes first, then the flags and buffer length in a fixed order.
			marshalFunHeader();
			meg.marshalO2U(rdbmsVersionO2U);
			meg.marshalSWORD(bufLen);
			meg.marshalO2U(retVerLenO2U);
			meg.marshalO2U(retVerNumO2U);
		}

		static T4C7Oversion()
		{
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
