/*
 * Static helpers that fill AcroForm fields of a template embedded in LibreriaPDF.dll and save the
 * result to a path, and that convert a text file to a PDF in Courier. The field methods find the
 * assembly through the same working-directory or debug-path rule as ClonePdf. Both pass every
 * value through AggiornaCampo, which turns the strings "True" and "False" into checkbox appearance
 * states and sets anything else as plain text.
 */
using iTextSharp.text;
using iTextSharp.text.pdf;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace LibreriaPDF
{
    public static class Varie
    {
        /// <summary>
        /// Creates or overwrites pathdestinazione; the filled form is written when the stamper
        /// closes.
        /// </summary>
        public static void ImpostaCampo(string modello, string pathdestinazione, string nomecampo, string valore)
        {
            string assemblydir = Environment.CurrentDirectory.ToString() + "\\LibreriaPDF.dll";

            if (Libreria.InfoGlobali.ModalitaDebug)
            {
                string Percorso = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaPDF\\bin\\debug\\" + Libreria.InfoGlobali.Framework + "LibreriaPDF.dll";
                assemblydir = Percorso;
            }

            System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(assemblydir);
            var stream = assembly.GetManifestResourceStream("LibreriaPDF.Modelli." + modello + ".PDF");
            PdfStamper pdfStamper = new PdfStamper(new PdfReader(stream), new System.IO.FileStream(pathdestinazione, System.IO.FileMode.Create));
            AcroFields pdfFormFields = pdfStamper.AcroFields;
            AggiornaCampo(pdfFormFields, nomecampo, valore);
            pdfStamper.Close();
        }

        /// <summary>
        /// Each dictionary entry is set in turn on the same form, and the file is written once,
        /// when the stamper closes after the loop.
        /// </summary>
        public static void ImpostaCampi(string modello, string pathdestinazione, Dictionary<string, string> listadati)
        {
            string assemblydir = Environment.CurrentDirectory.ToString() + "\\LibreriaPDF.dll";

            if (Libreria.InfoGlobali.ModalitaDebug)
            {
                string Percorso = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaPDF\\bin\\debug\\" + Libreria.InfoGlobali.Framework + "LibreriaPDF.dll";
                assemblydir = Percorso;
            }

            System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(assemblydir);
            var stream = assembly.GetManifestResourceStream("LibreriaPDF.Modelli." + modello + ".PDF");
            PdfStamper pdfStamper = new PdfStamper(new PdfReader(stream), new System.IO.FileStream(pathdestinazione, System.IO.FileMode.Create));
            AcroFields pdfFormFields = pdfStamper.AcroFields;
            // Aggiorno Campi e valori
            foreach (var d in listadati)
                AggiornaCampo(pdfFormFields, d.Key, d.Value);
            pdfStamper.Close();
        }

        /// <summary>
        /// "True" selects the appearance state named "0" and "False" the one named "1"; First
        /// throws InvalidOperationException if the field has no such state. Any other string,
        /// including lowercase "true", is set as a text value.
        /// </summary>
        private static void AggiornaCampo(AcroFields pdfFormFields, string key, string value)
        {
            if (value == "True" || value == "False")
            {
                string[] aStates = pdfFormFields.GetAppearanceStates(key);
                if (value == "True")
                    pdfFormFields.SetField(key, aStates.First(x => x == "0"));
                else if (value == "False")
                    pdfFormFields.SetField(key, aStates.First(x => x == "1"));
            }
            else
                pdfFormFields.SetField(key, value);
        }

        /// <summary>
        /// Returns without doing anything if the source file is missing. An existing destination is
        /// deleted first because FileMode.CreateNew below would throw if the file existed. A font
        /// size of 0 becomes 10. The whole text goes into one Paragraph, so page breaks follow the
        /// document's normal flow at the default page size.
        /// </summary>
        public static void ConvertiTXT2PDF(string nomefileorigine, string nomefiledestinazione, int fontsize, bool swvisualizza)
        {
            if (!File.Exists(nomefileorigine)) return;
            if (File.Exists(nomefiledestinazione)) File.Delete(nomefiledestinazione);

            if (fontsize == 0) fontsize = 10;

            StreamReader myStreamReader = new StreamReader(nomefileorigine);
            string nomefilefile = myStreamReader.ReadToEnd();
            myStreamReader.Close();

            BaseFont bf = BaseFont.CreateFont(BaseFont.COURIER, BaseFont.CP1252, false);

            iTextSharp.text.Font font = new iTextSharp.text.Font(bf, fontsize);

            Document document = new Document();
            PdfWriter writer = PdfWriter.GetInstance(document, new FileStream(nomefiledestinazione, FileMode.CreateNew));

            document.Open();
            document.Add(new Paragraph(nomefilefile, font));
            document.Close();

            // When requested, the new file's path is passed to Libreria.Varie.ProcessStart.
            if (swvisualizza)
                Libreria.Varie.ProcessStart(nomefiledestinazione);
        }
    }
}
