using System;
using oracle.net.ns;
using oracle.net.aso;

namespace oracle.net.ano
{
	using System.Runtime.CompilerServices;
	
	/// <summary> The class <code>CryptoDataPacket</code> defines all
	/// necessary methods for managing an encrypted packets that are sent to the server. It
	/// assumes the key(s) have been exchanged with the server.
	/// Both client and server are assumed to use the same encryption algorithm.
	/// The class <code>CryptoDataPacket</code> extends the <code>DataPacket</code> adding
	/// features to perform encryption and decryption.
	/// </summary>
	public class CryptoDataPacket:DataPacket, SQLnetDef
	{
		private DataIntegrityAlgorithm dataCheckSum;
		private Ano ano;
		private int availableSpace;
		private int nCryptoState;
		private EncryptionAlgorithm encryptor;
		
		public CryptoDataPacket(SessionAtts sa):base(sa)
		{
			encryptor = null;
			dataCheckSum = null;
			nCryptoState = 0;
			availableSpace = 0;
			// This is the space reserved at the end of the buffer for encryption overhead,
			// checksum and the trailing crypto-state byte.
			ano = null;
			ano = sa.ano;
			if (sa.ano.encryptionAlg != null)
			{
				encryptor = sa.ano.encryptionAlg;
				availableSpace += encryptor.availableSpace();
			}
			if (sa.ano.dataIntegrityAlg != null)
			{
				dataCheckSum = sa.ano.dataIntegrityAlg;
				availableSpace += dataCheckSum.size();
			}
			//* This last byte holds the crypto state
			availableSpace++;
		}
		
		/// <summary> This method is used to decrypt the data received
		/// and validate the checksum.
		/// </summary>
		protected internal virtual void  decryptAndChecksum()
		{
			bool fail = true;
			// The last payload byte is the crypto-state byte, so it is dropped before decrypting.
			byte[] rtemp = new byte[dataLen - 1];
			dataLen--;
			System.Array.Copy(buffer, dataOff, rtemp, 0, dataLen);
			byte[] rtempEncrypt;
			if (encryptor != null)
			{
				rtempEncrypt = encryptor.decrypt(rtemp);
			}
			else
			{
				rtempEncrypt = rtemp;
			}
			if (rtempEncrypt == null)
			{
				throw new java.io.IOException("Bad buffer - Fail to decrypt buffer");
			}
			dataLen = rtempEncrypt.Length;
			if (dataCheckSum != null)
			{
				byte[] sent = new byte[dataCheckSum.size()];
				// The checksum is the trailing size() bytes of the decrypted data, and the bytes
				// in front of it are the payload.
				dataLen-= dataCheckSum.size();
				System.Array.Copy(rtempEncrypt, dataLen, sent, 0, dataCheckSum.size());
				byte[] recieved = new byte[dataLen];
				System.Array.Copy(rtempEncrypt, 0, recieved, 0, dataLen);
				// If the digest of the sent string does not equal the recieved string
				if (dataCheckSum.compare(recieved, sent) == fail)
				{ // This is tough luck!
					
					throw new java.io.IOException("Checksum fail");
				}
				System.Array.Copy(recieved, 0, buffer, dataOff, dataLen);
			}
			else
			{
				System.Array.Copy(rtempEncrypt, 0, buffer, dataOff, dataLen);
			}
			// The length and read position are reset so that getDataFromBuffer returns only the
			// plain payload.
			length = dataOff + dataLen;
			pktOffset = 10;
		}
		
		/// <summary>This method is used to compute the checksum, encrypt the data and send it
		/// packed with checksum.
		/// The typical TNS data packet looks like:
		/// <dl>
		/// <dd>|Encrypted DATA Packet ----|</dd>
		/// <dd>+------------------------+</dd>
		/// <dd>|TNS_Header         | Eoff|</dd>
		/// <dd>|   8 bytes         | 2 lu|</dd>
		/// <dd>+------------------------+</dd>
		/// <dd>|Encrypted Data          |</dd>
		/// <dd>| + Opt Chk + Term Byte  |</dd>
		/// <dd>|-----------------Oracle-|</dd>
		/// </dl>
		/// </summary>
		protected internal virtual void  checksumAndEncrypt()
		{
			// Copy the data to be encrypted within
			byte[] temp = new byte[availableBytesToSend];
			System.Array.Copy(this.buffer, dataOff, temp, 0, temp.Length);
			byte[] tempSum = null;
			dataLen = availableBytesToSend;
			if (dataCheckSum != null)
			{
				// Computes the parameter for the checksum
				tempSum = dataCheckSum.compute(temp, temp.Length);
				// Checks whether the algorithm of the checksum has returned null
				if (tempSum != null)
				{
					dataLen += tempSum.Length;
				}
			}
			byte[] tempEncrypt = new byte[dataLen];
			// The checksum is appended after the plain data and is encrypted along with it.
			System.Array.Copy(temp, 0, tempEncrypt, 0, temp.Length);
			if (tempSum != null)
			{
				System.Array.Copy(tempSum, 0, tempEncrypt, temp.Length, tempSum.Length);
			}
			if (encryptor != null)
			{
				byte[] tempEncryptedBuffer = encryptor.encrypt(tempEncrypt);
				if (tempEncryptedBuffer == null)
				{
					throw new java.io.IOException("Fail to encrypt buffer");
				}
				dataLen = tempEncryptedBuffer.Length;
				System.Array.Copy(tempEncryptedBuffer, 0, this.buffer, dataOff, dataLen);
			}
			else
			{
				// With neither an encryptor nor a checksum, the plain data is already in place in
				// the buffer.
				if (dataCheckSum != null)
				{
					System.Array.Copy(tempEncrypt, 0, this.buffer, dataOff, dataLen);
				}
			}
			// The trailing byte is 1 once keys are established (state 2 or more), and 0 otherwise.
			this.buffer[dataOff + dataLen] = (byte) ((nCryptoState >= 2)?1:0);
			dataLen++;
			pktOffset = 10 + dataLen;
			length = 10 + dataLen;
		}
		
		/// <summary> This method receives an encrypted packet of data from the
		/// server.  It reads the entire packet.  It decrypts the data between
		/// the first byte and the checksum byte.  The method assumes the key has
		/// already been exchanged.
		/// </summary>
		protected internal override void  receive()
		{
			base.receive();
			if (type != 6)
			{
				return ;
			}
			// Algorithms are fetched again on each receive so that a key renewal flagged on the
			// session is applied before decrypting.
			ano = sAtts.ano;
			if (ano.encryptionAlg != null)
			{
				//* Encryption exists
				encryptor = ano.encryptionAlg;
				availableSpace += encryptor.availableSpace();
				if (ano.getRenewKey())
				{
					encryptor.setKeySpecParams(null, null);
				}
			}
			if (ano.dataIntegrityAlg != null)
			{
				//* DataChecksum exists
				dataCheckSum = ano.dataIntegrityAlg;
				availableSpace += dataCheckSum.size();
				if (ano.getRenewKey())
				{
					dataCheckSum.renew();
				}
			}
			//* This last byte holds the crypto state
			availableSpace++;
			// The renew flag is cleared so that keys are renewed only once per request.
			ano.setRenewKey(false);
			try
			{
				//*** Ok! full packet with crypto and checksum 
				decryptAndChecksum();
			}
			catch (java.io.IOException e)
			{
				throw e;
			}
		}
		
		/// <summary> This method sends the encrypted data</summary>
		protected internal override void  send(int i)
		{
			// Keys are set up lazily before the first encrypted send.
			if (nCryptoState < 2)
			{
				try
				{
					this.establishCrypto();
				}
				catch (java.io.IOException it)
				{
					throw it;
				}
			}
			try
			{
				//*** Ok! full packet with crypto and checksum 
				checksumAndEncrypt();
			}
			catch (java.io.IOException it)
			{
				throw it;
			}
			base.send(i);
		}
		
		/// <summary> Copies data into the buffer, leaving room for the encryption overhead,
		/// the checksum and the crypto state byte.
		/// </summary>
		protected internal override int putDataInBuffer(byte[] barr, int i1, int i2)
		{
			// Reserves availableSpace bytes at the tail so that the checksum, encryption growth
			// and state byte still fit after checksumAndEncrypt.
			int i = (buffer.Length - availableSpace - pktOffset > i2)?i2:buffer.Length - availableSpace - pktOffset;
			if (i > 0)
			{
				System.Array.Copy(barr, i1, buffer, pktOffset, i);
				pktOffset += i;
				isBufferFull = pktOffset + availableSpace == buffer.Length;
				availableBytesToSend = (dataOff >= pktOffset)?0:pktOffset - dataOff;
			}
			return i;
		}
		
		/// <summary>to exchange key between alg to buff</summary>
		private void  establishCrypto()
		{
			byte[] full;
			int freshKeyLength;
			byte[] threeLog;
			byte[] sessionKey = ano.getSessionKey();
			if ((threeLog = ano.getO3logSessionKey()) != null)
			{
				//*** Server-seeded Key is produced
				full = new byte[System.Math.Max(threeLog.Length, sessionKey.Length)];
				// full starts as a copy of the longer key, and its first 8 bytes are then
				// overwritten by the XOR of both keys.
				byte[] freshKey = (threeLog.Length <= sessionKey.Length)?sessionKey:threeLog;
				freshKeyLength = freshKey.Length;
				System.Array.Copy(freshKey, 0, full, 0, freshKeyLength);
				// Both keys need at least 8 bytes, because the XOR below reads 8 bytes from each.
				if ((threeLog.Length < 8) || (sessionKey.Length < 8))
				{
					throw new java.io.IOException("Key is too small");
				}
				//*** XOR the ThreeLog Key and the Client key.
				for (int i = 0; (i < 8); i++)
				{
					full[i] = (byte) (((sbyte) threeLog[i] ^ (sbyte) sessionKey[i]) & 0x00ff);
				}
				byte[] iv = ano.getInitializationVector();
				if (this.encryptor != null)
				{
					this.encryptor.setKeySpecParams(full, iv);
				}
				if (this.dataCheckSum != null)
				{
					this.dataCheckSum.takeSessionKey(full, iv);
				}
				// State 3 stops any further key setup in send and makes the trailing crypto-state
				// byte 1.
				nCryptoState = 3;
			}
		}
	}
}
