/*
 * Validates an XML file against a schema by reading it to the end, appending each validation
 * message and any exception message to ErroriXML and clearing IsValid. Both results are static
 * properties reset at the start of each Valida call, so a later call overwrites what an earlier
 * one collected.
 */
using System;
using System.IO;
using System.Linq;
using System.Xml;
using System.Xml.Schema;
using System.Text;
using System.Xml.XPath;
using System.Xml.Xsl;



namespace Libreria
{
    public static class ValidatoreXML
    {


        public static bool IsValid { get; private set; }

        public static StringBuilder ErroriXML { get; private set; }

        public static void Valida(string filexml, XmlSchema filexsd)
        {
            IsValid = true;
            ErroriXML = new StringBuilder();

            XmlTextReader sr = new XmlTextReader(filexml);


            // Create the validating reader.
            XmlValidatingReader vreader = new XmlValidatingReader(sr);
            XmlSchemaCollection xsc = new XmlSchemaCollection();
            xsc.Add(filexsd);
            vreader.Schemas.Add(xsc);

            // With this handler attached, schema errors arrive as events instead of exceptions, so
            // reading continues and every error is collected.
            vreader.ValidationEventHandler +=
                new ValidationEventHandler(vreader_ValidationEventHandler);

            //Read the XML data.
            try
            {
                while (vreader.Read()) ;
            }
            catch (Exception e)
            {
                IsValid = false;
                ErroriXML.Append(e.Message + Environment.NewLine);

            }

            // Close the reader. 
            vreader.Close();


        }


        private static void vreader_ValidationEventHandler(object sender, ValidationEventArgs e)
        {
            IsValid = false;
            ErroriXML.Append(e.Message + Environment.NewLine);


        }


        public static void Valida(string filexml, XmlReaderSettings xsdSetting)
        {

            IsValid = true;
            ErroriXML = new StringBuilder();

            XmlReaderSettings settings = xsdSetting;
            // The handler is added to the caller's settings object itself, so reusing the same
            // settings for several calls attaches one more handler each time and repeats every
            // message.
            settings.ValidationEventHandler += new ValidationEventHandler((sender, vargs) =>
            {
                IsValid = false;
                ErroriXML.Append(vargs.Message + Environment.NewLine);
            });


            // The using block disposes the reader even when reading stops with an exception.
            using (XmlReader reader = XmlReader.Create(filexml, settings))
            {
                try
                {

                    while (reader.Read())
                    {
                    }
                }
                catch (Exception e)
                {

                    IsValid = false;
                    ErroriXML.Append(e.Message + Environment.NewLine);
                }
            }

        }
    }
}
