// Stand-in for the InsertDBService web service, the server that frmExportData2 uploads its .ecd export to
// (the real one can't be had). It answers the SOAP doService call that the program's InsertDBService proxy makes:
// it keeps the uploaded file in a folder, opens it the way the program's own .ecd import does
// (clsFunction.Decrypt, then the zip), counts the claims in M_REGISTERDATA.xml by PERSON_TYPE
// ("1" = OPD, "2" = IPD, as frmExportData2.controlDT counts them) and answers code, message, opd, ipd.
// Code "0" means the file was taken; code "1" comes with the reason when the file can't be read.
//
// Start: mono InsertDBServer.exe [port] [folder]   (port 8090, folder "received" beside the exe by default)
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using ICSharpCode.SharpZipLib.Zip;
using _eClaim.Framework.Common;

namespace InsertDBServer
{
    static class Program
    {
        const string Ns = "http://tempuri.org/";

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8090;
            string folder = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "received");
            Directory.CreateDirectory(folder);

            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("InsertDBService stand-in on http://127.0.0.1:" + port + "/, files kept in " + folder);

            while (true)
            {
                HttpListenerContext context = listener.GetContext();
                string code, message;
                int opd = 0, ipd = 0;
                try
                {
                    var request = new XmlDocument();
                    request.Load(context.Request.InputStream);
                    XmlElement data = Child(request.DocumentElement, "data");
                    byte[] ecd = Convert.FromBase64String(Child(data, "binaryData").InnerText);
                    string fileName = Path.GetFileName(Child(data, "fileName").InnerText);

                    File.WriteAllBytes(Path.Combine(folder, fileName), ecd);
                    CountClaims(ecd, out opd, out ipd);
                    code = "0";
                    message = "Received " + fileName + " (" + ecd.Length + " bytes)";
                }
                catch (Exception ex)
                {
                    code = "1";
                    message = "The file can't be read: " + ex.Message;
                    opd = 0;
                    ipd = 0;
                }
                Console.WriteLine(DateTime.Now + " " + code + " " + message + " opd=" + opd + " ipd=" + ipd);
                Answer(context.Response, code, message, opd, ipd);
            }
        }

        // The first element below parent (at any depth) with this local name.
        static XmlElement Child(XmlElement parent, string localName)
        {
            XmlElement found = parent.GetElementsByTagName(localName, "*").OfType<XmlElement>().FirstOrDefault();
            if (found == null) throw new InvalidDataException("the request has no " + localName);
            return found;
        }

        static void CountClaims(byte[] ecd, out int opd, out int ipd)
        {
            byte[] zip = clsFunction.Decrypt(ecd);
            using (var zipFile = new ZipFile(new MemoryStream(zip)))
            {
                ZipEntry entry = zipFile.GetEntry("M_REGISTERDATA.xml");
                if (entry == null) throw new InvalidDataException("M_REGISTERDATA.xml is not in the file");
                var dataSet = new DataSet();
                dataSet.ReadXml(zipFile.GetInputStream(entry));
                opd = 0;
                ipd = 0;
                if (dataSet.Tables.Count == 0 || !dataSet.Tables[0].Columns.Contains("PERSON_TYPE")) return;
                foreach (DataRow row in dataSet.Tables[0].Rows)
                {
                    string personType = row["PERSON_TYPE"].ToString();
                    if (personType == "1") opd++;
                    else if (personType == "2") ipd++;
                }
            }
        }

        static void Answer(HttpListenerResponse response, string code, string message, int opd, int ipd)
        {
            var settings = new XmlWriterSettings { Encoding = new UTF8Encoding(false) };
            using (var ms = new MemoryStream())
            {
                using (XmlWriter w = XmlWriter.Create(ms, settings))
                {
                    w.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/");
                    w.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/");
                    w.WriteStartElement("doServiceResponse", Ns);
                    w.WriteStartElement("doServiceResult", Ns);
                    w.WriteElementString("code", Ns, code);
                    w.WriteElementString("message", Ns, message);
                    w.WriteElementString("opd", Ns, opd.ToString());
                    w.WriteElementString("ipd", Ns, ipd.ToString());
                    w.WriteEndDocument();
                }
                response.StatusCode = 200;
                response.ContentType = "text/xml; charset=utf-8";
                response.ContentLength64 = ms.Length;
                ms.WriteTo(response.OutputStream);
            }
            response.Close();
        }
    }
}
