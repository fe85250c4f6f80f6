/*
 * Fills a web row set from XML text by choosing a JAXP parser style from system properties and
 * passing the parsed content to a handler bound to that row set. readXML is the entry point. It
 * takes the streaming SAX path when the SAX factory property is set, the DOM path when only the
 * document builder property is set, and otherwise fails. Both paths build a namespace-aware,
 * validating parser that checks against the web row set XML Schema and tries to turn off document
 * type declarations or external entities. Parser and configuration failures are printed and then
 * rethrown as a SQLException that carries only a message.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;


namespace oracle.jdbc.rowset{
/// <summary>
/// Only two fields carry over between readXML calls: the last parser property value and the last
/// DOM tree.
/// </summary>
[Implements(new string[]{"oracle.jdbc.rowset.OracleWebRowSetXmlReader"})]
internal sealed class OracleWebRowSetXmlReaderImpl : global::java.lang.Object, global::javax.sql.RowSetReader, global::javax.sql.rowset.spi.XmlReader, oracle.jdbc.rowset.OracleWebRowSetXmlReader{
		// The values of these names are the system properties whose presence selects the SAX or
		// DOM path in readXML.
		private const string JAVA_SAXPARSER_PROPERTY = "javax.xml.parsers.SAXParserFactory";

		private const string JAVA_DOMPARSER_PROPERTY = "javax.xml.parsers.DocumentBuilderFactory";

		private const string ORACLE_JAXP_SAXPARSER_FACTORY = "oracle.xml.jaxp.JXSAXParserFactory";

		private const string ORACLE_JAXP_DOMPARSER_FACTORY = "oracle.xml.jaxp.JXDocumentBuilderFactory";

		private const string JAXP_SCHEMA_LANGUAGE = "http://java.sun.com/xml/jaxp/properties/schemaLanguage";

		private const string JAXP_SCHEMA_SOURCE = "http://java.sun.com/xml/jaxp/properties/schemaSource";

		private const string W3C_XML_SCHEMA = "http://www.w3.org/2001/XMLSchema";

		private const string WEBROWSET_SCHEMA = "http://java.sun.com/xml/ns/jdbc/webrowset.xsd";

		// Both read paths try this feature first, which rejects any DOCTYPE. If the factory
		// refuses it, they fall back to disabling external entities.
		private const string DISALLOW_DOCTYPE_FEATURE = "http://apache.org/xml/features/disallow-doctype-decl";

		// Only the DOM path assigns this, so after a SAX read it still holds null or a tree from
		// an earlier DOM read.
		private global::org.w3c.dom.Document document;

		// Holds the property value that selected the path; readXML only tests it for null.
		private string parserStr;

		internal OracleWebRowSetXmlReaderImpl()
		{
			document = null;
			parserStr = null;
		}

		// Returns null both when the property is unset and when a security manager denies access,
		// so readXML treats a denied property as absent.
		private string getSystemProperty(string propertyName)
		{
			try
			{
				return global::java.lang.System.getProperty(propertyName);
			}
			catch (global::java.lang.SecurityException)
			{
				return null;
			}
		}

		// The content handler built around rowSet receives the parse events as the input streams
		// through, so no tree is kept on this path.
		[Throws(new string[]{"java.sql.SQLException"})]
		private void readXMLSax(OracleWebRowSet rowSet, global::java.io.Reader reader)
		{
			global::org.xml.sax.InputSource inputSource;
			OracleWebRowSetXmlReaderContHandler oracleWebRowSetXmlReaderContHandler;
			global::javax.xml.parsers.SAXParserFactory sAXParserFactory;
			global::javax.xml.parsers.SAXParser sAXParser;
			global::org.xml.sax.XMLReader xMLReader;
			try
			{
				inputSource = new global::org.xml.sax.InputSource(reader);
				oracleWebRowSetXmlReaderContHandler = new OracleWebRowSetXmlReaderContHandler(rowSet);
				sAXParserFactory = global::javax.xml.parsers.SAXParserFactory.newInstance();
				sAXParserFactory.setNamespaceAware(true);
				sAXParserFactory.setValidating(true);
				// If the factory rejects the DOCTYPE ban, external general and parameter entities
				// are disabled instead. If that also fails, the parse goes ahead with the factory
				// defaults.
				try
				{
					sAXParserFactory.setFeature(DISALLOW_DOCTYPE_FEATURE, true);
				}
				catch (global::java.lang.Exception)
				{
					// A parser without these features still reads the document.
					try
					{
						sAXParserFactory.setFeature("http://xml.org/sax/features/external-general-entities", false);
						sAXParserFactory.setFeature("http://xml.org/sax/features/external-parameter-entities", false);
					}
					catch (global::java.lang.Exception)
					{
					}
				}
				sAXParser = sAXParserFactory.newSAXParser();
				// With validation on, these two properties make the parser check against the web
				// row set XML Schema rather than a DTD. They are parser properties, so they can
				// only be set after newSAXParser.
				sAXParser.setProperty("http://java.sun.com/xml/jaxp/properties/schemaLanguage", "http://www.w3.org/2001/XMLSchema");
				sAXParser.setProperty("http://java.sun.com/xml/jaxp/properties/schemaSource", "http://java.sun.com/xml/ns/jdbc/webrowset.xsd");
				xMLReader = sAXParser.getXMLReader();
				xMLReader.setContentHandler(oracleWebRowSetXmlReaderContHandler);
				// Nothing is returned; the parse drives the content handler, which was attached on
				// the line above and must be set before this call.
				xMLReader.parse(inputSource);
			}
			catch (global::org.xml.sax.SAXParseException sAXParseException)
			{
				// SAXParseException and SAXNotRecognizedException are subclasses of SAXException,
				// so their catch blocks must come before the general one to be reached. The line
				// number and system id go only to standard output, and the SQLException gets just
				// the message.
				global::java.lang.System.@out.println(new global::java.lang.StringBuffer().append("** Parsing error, line ").append(sAXParseException.getLineNumber()).append(", uri ").append(sAXParseException.getSystemId()).toString());
				global::java.lang.System.@out.println(new global::java.lang.StringBuffer().append("   ").append(sAXParseException.getMessage()).toString());
				global::java.lang.Throwable.instancehelper_printStackTrace(sAXParseException);
				string message = sAXParseException.getMessage();
				throw new global::java.sql.SQLException(message);
			}
			catch (global::org.xml.sax.SAXNotRecognizedException sAXNotRecognizedException)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(sAXNotRecognizedException);
				string message2 = new global::java.lang.StringBuffer().append("readXMLSax: SAXNotRecognizedException: ").append(sAXNotRecognizedException.getMessage()).toString();
				throw new global::java.sql.SQLException(message2);
			}
			catch (global::org.xml.sax.SAXException sAXException)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(sAXException);
				string message3 = new global::java.lang.StringBuffer().append("readXMLSax: SAXException: ").append(sAXException.getMessage()).toString();
				throw new global::java.sql.SQLException(message3);
			}
			catch (global::javax.xml.parsers.FactoryConfigurationError factoryConfigurationError)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(factoryConfigurationError);
				string message4 = new global::java.lang.StringBuffer().append("readXMLSax: Parser factory config: ").append(factoryConfigurationError.getMessage()).toString();
				throw new global::java.sql.SQLException(message4);
			}
			catch (global::javax.xml.parsers.ParserConfigurationException parserConfigurationException)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(parserConfigurationException);
				string message5 = new global::java.lang.StringBuffer().append("readXMLSax: Parser config: ").append(global::java.lang.Throwable.instancehelper_getMessage(parserConfigurationException)).toString();
				throw new global::java.sql.SQLException(message5);
			}
			catch (global::System.Exception ex)
			{
				// Any other throwable is first converted to its Java form. If that is not a
				// java.lang.Exception, the mapping yields null and the original is rethrown
				// unchanged; otherwise it is wrapped with only its message.
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				global::java.lang.Throwable.instancehelper_printStackTrace(ex2);
				string message6 = new global::java.lang.StringBuffer().append("readXMLSax: ").append(global::java.lang.Throwable.instancehelper_getMessage(ex2)).toString();
				throw new global::java.sql.SQLException(message6);
			}
		}

		// Parses the whole input into a DOM tree first and only then hands the tree to the DOM
		// handler bound to rowSet, so the handler sees nothing if parsing fails.
		[Throws(new string[]{"java.sql.SQLException"})]
		private void readXMLDom(OracleWebRowSet rowSet, global::java.io.Reader reader)
		{
			global::org.xml.sax.InputSource inputSource;
			OracleWebRowSetXmlReaderDomHandler oracleWebRowSetXmlReaderDomHandler;
			global::javax.xml.parsers.DocumentBuilderFactory documentBuilderFactory;
			global::javax.xml.parsers.DocumentBuilder documentBuilder;
			try
			{
				inputSource = new global::org.xml.sax.InputSource(reader);
				oracleWebRowSetXmlReaderDomHandler = new OracleWebRowSetXmlReaderDomHandler(rowSet);
				documentBuilderFactory = global::javax.xml.parsers.DocumentBuilderFactory.newInstance();
				documentBuilderFactory.setNamespaceAware(true);
				documentBuilderFactory.setValidating(true);
				try
				{
					documentBuilderFactory.setFeature(DISALLOW_DOCTYPE_FEATURE, true);
				}
				catch (global::java.lang.Exception)
				{
					// A parser without these features still reads the document.
					try
					{
						documentBuilderFactory.setFeature("http://xml.org/sax/features/external-general-entities", false);
						documentBuilderFactory.setFeature("http://xml.org/sax/features/external-parameter-entities", false);
					}
					catch (global::java.lang.Exception)
					{
					}
				}
				// On this path the schema settings are factory attributes, so they must be set
				// before newDocumentBuilder for the builder to be created with them.
				documentBuilderFactory.setAttribute("http://java.sun.com/xml/jaxp/properties/schemaLanguage", "http://www.w3.org/2001/XMLSchema");
				documentBuilderFactory.setAttribute("http://java.sun.com/xml/jaxp/properties/schemaSource", "http://java.sun.com/xml/ns/jdbc/webrowset.xsd");
				documentBuilder = documentBuilderFactory.newDocumentBuilder();
				// The tree is stored in the field before the handler reads it, so it stays
				// available even if readXMLDocument throws.
				this.document = documentBuilder.parse(inputSource);
				oracleWebRowSetXmlReaderDomHandler.readXMLDocument(this.document);
			}
			catch (global::org.xml.sax.SAXException sAXException)
			{
				// This path has no narrower SAX catch, so a SAXParseException from the builder
				// lands here too and its line number is not reported.
				global::java.lang.Throwable.instancehelper_printStackTrace(sAXException);
				string message = new global::java.lang.StringBuffer().append("readXMLDom: SAXException: ").append(sAXException.getMessage()).toString();
				throw new global::java.sql.SQLException(message);
			}
			catch (global::javax.xml.parsers.FactoryConfigurationError factoryConfigurationError)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(factoryConfigurationError);
				string message2 = new global::java.lang.StringBuffer().append("readXMLDom: Parser factory config: ").append(factoryConfigurationError.getMessage()).toString();
				throw new global::java.sql.SQLException(message2);
			}
			catch (global::javax.xml.parsers.ParserConfigurationException parserConfigurationException)
			{
				global::java.lang.Throwable.instancehelper_printStackTrace(parserConfigurationException);
				string message3 = new global::java.lang.StringBuffer().append("readXMLDom: Parser config: ").append(global::java.lang.Throwable.instancehelper_getMessage(parserConfigurationException)).toString();
				throw new global::java.sql.SQLException(message3);
			}
			catch (global::System.Exception ex)
			{
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				global::java.lang.Throwable.instancehelper_printStackTrace(ex2);
				string message4 = new global::java.lang.StringBuffer().append("readXMLDom: ").append(global::java.lang.Throwable.instancehelper_getMessage(ex2)).toString();
				throw new global::java.sql.SQLException(message4);
			}
		}

		// The parser path is chosen by system property, and when both are set the SAX property
		// wins. For example, with only the document builder property set, the first lookup gives
		// null, the second gives a value, and readXMLDom runs. The cast to OracleWebRowSet happens
		// before parsing starts and fails for any other WebRowSet implementation.
		[Throws(new string[]{"java.sql.SQLException"})]
		public void readXML(global::javax.sql.rowset.WebRowSet webRowSet, global::java.io.Reader reader)
		{
			parserStr = getSystemProperty("javax.xml.parsers.SAXParserFactory");
			if (parserStr != null)
			{
				readXMLSax((OracleWebRowSet)webRowSet, reader);
				return;
			}
			parserStr = getSystemProperty("javax.xml.parsers.DocumentBuilderFactory");
			if (parserStr != null)
			{
				readXMLDom((OracleWebRowSet)webRowSet, reader);
				return;
			}
			// This point is reached when neither property is set or readable; the reader never
			// falls back to the platform's default factories.
			string message = "No valid JAXP parser property specified";
			throw new global::java.sql.SQLException(message);
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public void readData(global::javax.sql.RowSetInternal rowSet)
		{
		}
	}
}
