 /*
  * Builds a jar/zip archive of character set data from a command-line style argument list: an
  * optional output file name, then "-charset" and one or more character set names. main first
  * checks that each class resource in GDK_JDBC_PACKAGE_CLASS can be found. It then writes a
  * temporary zip holding a serialized data entry for each requested non-Unicode character set,
  * copies of those class files, a manifest and a generated readme. copyFile does the byte copying.
  * The finished temporary file is renamed to the target name, or copied there if the rename fails.
  */
 using System;
 using java.util;
 using java.io;
 using java.lang;
 using java.util.zip;
 using oracle.i18n.text.converter;

 namespace oracle.i18n.util
 {
     using CharsetMeta = oracle.i18n.text.converter.CharsetMeta;

     public class CharConvRepackage
     {
         private const string M_COMMAND = "-custom-charsets-jar";
         private const string M_CHARSET = "-charset";
         private const string M_DEFAULT_JAR_NAME = "jdbc_orai18n_cs.jar";
         private const string M_RESERVED_NAME = "orai18n";

         /// <summary>
         /// Resource paths of the class files that main copies into the archive; main throws
         /// ClassNotFoundException if any one is missing, before the temporary file is created.
         /// </summary>
         private static string[] GDK_JDBC_PACKAGE_CLASS;

         /// <summary>
         /// Upper-case names that main compares against after upper-casing the arguments. A
         /// requested name in this set is reported as added but gets no data entry.
         /// </summary>
         private static Set UNICODE_CHARSETS;

         /// <summary>
         /// Filled lazily by main on first use and reused afterwards.
         /// </summary>
         static internal Class classCache;

         private static ikvm.@internal.CallerID callerId;

         public static void printUsage()
         {
             java.lang.System.@out.println("  -custom-charsets-jar <jar/zip file name> -charset <character set name> [<character set name> ...] : Generates a custom character set jar/zip file");
			}

         static CharConvRepackage()
         {
				CharConvRepackage.GDK_JDBC_PACKAGE_CLASS = new string[]
				{
					"oracle/i18n/text/converter/CharacterConverterOGS.class",
					"oracle/i18n/text/converter/CharacterConverter12Byte.class",
					"oracle/i18n/text/converter/CharacterConverter1Byte.class",
					"oracle/i18n/text/converter/CharacterConverterGB18030.class",
					"oracle/i18n/text/converter/CharacterConverterJAEUC.class",
					"oracle/i18n/text/converter/CharacterConverterLC.class",
					"oracle/i18n/text/converter/CharacterConverterSJIS.class",
					"oracle/i18n/text/converter/CharacterConverterShift.class",
					"oracle/i18n/text/converter/CharacterConverterZHTEUC.class",
					"oracle/i18n/text/converter/Messages.class",
					"oracle/i18n/text/converter/GDKMessage.class",
					"oracle/i18n/util/GDKOracleMetaData.class",
					"oracle/sql/converter/CharacterConverters.class"
				};
				CharConvRepackage.UNICODE_CHARSETS = new HashSet();
				CharConvRepackage.UNICODE_CHARSETS.add("AL16UTF16");
				CharConvRepackage.UNICODE_CHARSETS.add("AL16UTF16LE");
				CharConvRepackage.UNICODE_CHARSETS.add("AL32UTF8");
				CharConvRepackage.UNICODE_CHARSETS.add("UTF8");
				CharConvRepackage.UNICODE_CHARSETS.add("UTFE");
				CharConvRepackage.UNICODE_CHARSETS.add("AL24UTFFSS");
			}

         public CharConvRepackage()
         {
			}

         public static string getCommand()
         {
             return M_COMMAND;
         }

         static internal Class LoadClass(string forName)
         {
             try
             {
                 return Class.forName(forName, GetCallerId());
             }
             catch (ClassNotFoundException ex)
             {
                 throw new NoClassDefFoundError(ex.getMessage());
             }
         }

         private static ikvm.@internal.CallerID GetCallerId()
         {
             // Created on the first call and then reused, so every class lookup passes the same
             // caller identity.
             return callerId ?? (callerId = new CharConvRepackage.CallerIdImpl());
         }

         public static void main(List args)
         {
				// At least two arguments are needed, because even the shortest form is "-charset"
				// followed by one name.
				if (args.size() < 2)
				{
					CharConvRepackage.printUsage();
					return;
				}
				Class clazz = CharConvRepackage.classCache ?? (CharConvRepackage.classCache = CharConvRepackage.LoadClass("oracle.i18n.util.CharConvRepackage"));
				for (int i = 0; i < CharConvRepackage.GDK_JDBC_PACKAGE_CLASS.Length; i++)
				{
					object resourceAsStream = clazz.getResourceAsStream("/" + CharConvRepackage.GDK_JDBC_PACKAGE_CLASS[i]);
					if (resourceAsStream == null)
					{
						throw new ClassNotFoundException("/" + CharConvRepackage.GDK_JDBC_PACKAGE_CLASS[i]);
					}
				}
				string text = (string)args.get(0);
				File file;
				// When the first argument is already "-charset", the default archive name is used.
				// Otherwise the first argument is the file name and "-charset" must come next.
				if (CharConvRepackage.M_CHARSET.Equals(text))
				{
					file = new File(CharConvRepackage.M_DEFAULT_JAR_NAME);
				}
				else
				{
					file = new File(text);
					// Only the last path component is checked, so a name beginning with the
					// reserved prefix is rejected even when it sits inside another directory.
					if (file.getName().StartsWith(CharConvRepackage.M_RESERVED_NAME))
					{
						throw new IllegalArgumentException("You cannot specify the name for jar/zip file: " + file.getName());
					}
					// Drops the file name so that "-charset" moves to index 0 for the check below
					// and for the shared removal after this block.
					args.remove(0);
					if (!CharConvRepackage.M_CHARSET.Equals(args.get(0)))
					{
						CharConvRepackage.printUsage();
						return;
					}
				}
				// After this removal, args holds only character set names, which both loops below
				// walk.
				args.remove(0);
				// The archive is built in a temporary file, so the target is only replaced once
				// the whole zip has been written. deleteOnExit removes the temporary file if it is
				// left behind.
				File tempFile = File.createTempFile("gdk", null);
				tempFile.deleteOnExit();
				FileOutputStream fileOutputStream = null;
				try
				{
					fileOutputStream = new FileOutputStream(tempFile);
					ZipOutputStream zipOutputStream = new ZipOutputStream(fileOutputStream);
					for (int i = 0; i < args.size(); i++)
					{
						// Upper-casing with the invariant culture lets "utf8" match "UTF8" and
						// gives CharsetMeta a fixed case.
						string text2 = ((string)args.get(i)).ToUpper(System.Globalization.CultureInfo.InvariantCulture);
						if (CharConvRepackage.UNICODE_CHARSETS.contains(text2))
						{
							java.lang.System.@out.println("Added       Character set : " + text2);
						}
						else
						{
							CharsetMeta instance = CharsetMeta.getInstance();
							string charSetId = instance.getCharSetId(text2);
							// An unknown name stops the whole run with the rejected name as the
							// message. Entries already written stay only in the temporary file.
							if (charSetId == null)
							{
								throw new UnsupportedEncodingException(text2);
							}
							// The decimal id is turned into hex and left-padded to four
							// characters, for example "31" becomes "1f" and then "lx2001f".
							// Substring on the padded string keeps its last four characters.
							string string2 = Integer.toHexString(Integer.parseInt(charSetId));
							string text3 = "lx2" + ("0000" + string2).Substring(string2.Length);
							string text4 = "oracle/i18n/data/" + text3 + ".glb";
							InputStream resourceAsStream2 = clazz.getResourceAsStream("/" + text4);
							if (resourceAsStream2 == null)
							{
								throw new UnsupportedEncodingException(text2);
							}
							// The data file is deserialized and then written again as a new
							// serialized object inside its own zip entry under the same resource
							// path.
							ObjectInputStream objectInputStream = new ObjectInputStream(resourceAsStream2);
							object obj = objectInputStream.readObject();
							objectInputStream.close();
							resourceAsStream2.close();
							ZipEntry dataEntry = new ZipEntry(text4);
							zipOutputStream.putNextEntry(dataEntry);
							ObjectOutputStream objectOutputStream = new ObjectOutputStream(zipOutputStream);
							objectOutputStream.writeObject(obj);
							java.lang.System.@out.println("Added       Character set : " + text2);
						}
					}
					for (int i = 0; i < CharConvRepackage.GDK_JDBC_PACKAGE_CLASS.Length; i++)
					{
						ZipEntry classEntry = new ZipEntry(CharConvRepackage.GDK_JDBC_PACKAGE_CLASS[i]);
						zipOutputStream.putNextEntry(classEntry);
						InputStream resourceAsStream3 = clazz.getResourceAsStream("/" + CharConvRepackage.GDK_JDBC_PACKAGE_CLASS[i]);
						CharConvRepackage.copyFile(resourceAsStream3, zipOutputStream);
						resourceAsStream3.close();
					}
					// The manifest is copied from a template resource, which must exist next to
					// this class.
					ZipEntry zipEntry = new ZipEntry("META-INF/MANIFEST.MF");
					zipOutputStream.putNextEntry(zipEntry);
					InputStream resourceAsStream4 = clazz.getResourceAsStream("/oracle/i18n/util/manifest.tmp");
					CharConvRepackage.copyFile(resourceAsStream4, zipOutputStream);
					resourceAsStream4.close();
					ByteArrayOutputStream byteArrayOutputStream = new ByteArrayOutputStream();
					// The readme records the equivalent command line, with the character set names
					// upper-cased, encoded as ISO-8859-1 and stored as the last entry.
					OutputStreamWriter outputStreamWriter = new OutputStreamWriter(byteArrayOutputStream, "iso-8859-1");
					outputStreamWriter.write("\n");
					outputStreamWriter.write("This custom character set jar/zip file was created with the following command:\n");
					outputStreamWriter.write("java -jar orai18n.jar -custom-charsets-jar " + file.getName() + " " + CharConvRepackage.M_CHARSET);
					for (int i = 0; i < args.size(); i++)
					{
						string text2 = ((string)args.get(i)).ToUpper(System.Globalization.CultureInfo.InvariantCulture);
						outputStreamWriter.write(" ");
						outputStreamWriter.write(text2);
					}
					outputStreamWriter.write("\n");
					outputStreamWriter.close();
					byteArrayOutputStream.close();
					ByteArrayInputStream byteArrayInputStream = new ByteArrayInputStream(byteArrayOutputStream.toByteArray());
					zipEntry = new ZipEntry("oracle/i18n/readme.txt");
					zipOutputStream.putNextEntry(zipEntry);
					CharConvRepackage.copyFile(byteArrayInputStream, zipOutputStream);
					byteArrayInputStream.close();
					// The zip is closed first so that its central directory is written, and only
					// then is the underlying file stream closed.
					zipOutputStream.close();
					fileOutputStream.close();
					// Cleared so that the finally block does not close the stream a second time.
					fileOutputStream = null;
					// When renameTo fails, for example across file systems, the bytes are copied
					// into the target. The temporary file is still removed at exit.
					if (!tempFile.renameTo(file))
					{
						FileInputStream fileInputStream = new FileInputStream(tempFile);
						fileOutputStream = new FileOutputStream(file);
						CharConvRepackage.copyFile(fileInputStream, fileOutputStream);
						fileOutputStream.close();
						fileOutputStream = null;
						fileInputStream.close();
					}
				}
				finally
				{
					if (fileOutputStream != null)
					{
						fileOutputStream.close();
					}
				}
			}

         /// <summary>
         /// Copies in 8 KB chunks until read returns -1. Neither stream is closed here, because
         /// callers keep writing further zip entries to the output.
         /// </summary>
         private static void copyFile(InputStream _in, OutputStream _out)
         {
             byte[] array = new byte[8192];
			int num;
			while ((num = _in.read(array)) != -1)
			{
				_out.write(array, 0, num);
			}
		}

         /// <summary>
         /// Holds no state of its own; GetCallerId creates and reuses a single instance.
         /// </summary>
         private sealed class CallerIdImpl : ikvm.@internal.CallerID
         {
             internal CallerIdImpl()
             {

             }
         }
     }
 }
