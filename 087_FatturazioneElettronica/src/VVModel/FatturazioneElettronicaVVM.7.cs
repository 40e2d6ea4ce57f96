/*
 * Converts electronic invoices between their stored JSON form, XML files on disk and typed
 * objects, one class per schema version, and drives sending and receipt downloads.
 * DeserializeFEJSon fills one of seven import fields, chosen by version, and CreaPercorsoXML and
 * CreaAllegato write whichever field matches the version. LeggiVersioneXML inspects an XML file to
 * set the shared VersioneXml, FormatoXml and TipoDocumentoXml, repairing some malformed files
 * through AggiustaXml first. TipoDocumentoXML reduces the document type code to a short category.
 * InvioDocumenti runs sending by origin, then receipt download, rejected-document checks and mail,
 * in that order.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.IO;
using System.Windows;
using System.Windows.Input;
using System.Xml;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Libreria;
using LibreriaContabilita.Model;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.ClasseFE12;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Turns stored JSON back into the typed invoice for the given schema version. It also sets
        /// VersioneXml, FormatoXml and TipoDocumentoXml as side effects. Versions v1.2 to v1.2.3
        /// give format "ORD" and v1.0 to v1.0.2 give "SEM".
        /// </summary>
        public void DeserializeFEJSon(string filejson, string versione, string tipodoc)
        {
            // All seven import fields are cleared first, so after the call at most one of them
            // holds an object, the one matching the version.
            Fe12Import = null;
            Fe121Import = null;
            Fe122Import = null;
            Fe123Import = null;
            Fes10Import = null;
            Fes101Import = null;
            Fes102Import = null;
            ErroreImport = string.Empty;

            // The tipodoc argument is only a starting value: a successful branch replaces it with
            // the code read from the invoice itself.
            VersioneXml = versione;
            TipoDocumentoXml = tipodoc;
            // A version not listed here leaves every import field null, ErroreImport empty and
            // FormatoXml unchanged.
            switch (versione)
            {
                case "v1.2":
                    try
                    {
                        Fe12Import = JsonConvert.DeserializeObject<FatturaElettronicaType>(filejson);
                        FormatoXml = "ORD";
                        // The type code comes from the first body only. If the JSON deserializes
                        // but this path cannot be read, the catch below still nulls the field.
                        TipoDocumentoXml = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                    }
                    catch (Exception Ex)
                    {
                        // Nulling here, rather than leaving a partly read object, tells callers
                        // that the import failed even when DeserializeObject itself succeeded.
                        Fe12Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.2.1":
                    try
                    {
                        Fe121Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFE121.FatturaElettronicaType>(filejson);
                        FormatoXml = "ORD";
                        TipoDocumentoXml = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                    }
                    catch (Exception Ex)
                    {
                        Fe121Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.2.2":
                    try
                    {
                        Fe122Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFE122.FatturaElettronicaType>(filejson);
                        FormatoXml = "ORD";
                        TipoDocumentoXml = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();                        
                    }
                    catch (Exception Ex)
                    {
                        Fe122Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.2.3":
                    try
                    {
                        Fe123Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFE123.FatturaElettronicaType>(filejson);
                        FormatoXml = "ORD";
                        TipoDocumentoXml = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString(); 
                    }
                    catch (Exception Ex)
                    {
                        Fe123Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.0":
                    try
                    {
                        Fes10Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFES10.FatturaElettronicaType>(filejson);
                        FormatoXml = "SEM";
                        TipoDocumentoXml = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                    }
                    catch (Exception Ex)
                    {
                        Fes10Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.0.1":
                    try
                    {
                        Fes101Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFES101.FatturaElettronicaType>(filejson);
                        FormatoXml = "SEM";
                        TipoDocumentoXml = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                    }
                    catch (Exception Ex)
                    {
                        Fes101Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
                case "v1.0.2":
                    try
                    {
                        Fes102Import = JsonConvert.DeserializeObject<FatturazioneElettronica.ClasseFES102.FatturaElettronicaType>(filejson);
                        FormatoXml = "SEM";
                        TipoDocumentoXml = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                    }
                    catch (Exception Ex)
                    {
                        Fes102Import = null;
                        ErroreImport = Ex.InnerException.ToString();
                    }
                    break;
            }


        }

        /// <summary>
        /// Returns the path of an XML file for a table row. When JSON is stored for the row, it is
        /// rebuilt as XML in the temp folder. Otherwise the path points into the working directory,
        /// without writing anything. With no JSON and no file name, it returns an empty string.
        /// </summary>
        public string CreaPercorsoXML(Tabellafe fe)
        {
            string nomefile="";
            string filestr=provider.LeggiJson(fe.Id);

            if (!String.IsNullOrEmpty(filestr))
            {
                // The switch below serializes the import field that matches fe.Versione, so that
                // field must be filled by this call.
                DeserializeFE("",filestr, fe.Versione,fe.TipoDocumento);

                // For example, file name ABC gives the temp path followed by \ABC.xml. The name is
                // reused, so each call overwrites the previous copy.
                nomefile = Path.GetTempPath() + "\\" + fe.NomeFile + ".xml";
                // Each branch creates an XmlSerializer for the runtime type of the matching import
                // field. For a version not listed, no file is written but the path is still
                // returned.
                switch (fe.Versione)
                {
                    case "v1.2":
                        var fee12 = new XmlSerializer(Fe12Import.GetType());
                        {
                            // With append set to false, an existing file of the same name is
                            // replaced rather than extended.
                            var xmlStream = new StreamWriter(nomefile, false);
                            fee12.Serialize(xmlStream, Fe12Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.2.1":
                        var fee121 = new XmlSerializer(Fe121Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fee121.Serialize(xmlStream, Fe121Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.2.2":
                        var fee122 = new XmlSerializer(Fe122Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fee122.Serialize(xmlStream, Fe122Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.2.3":
                        var fee123 = new XmlSerializer(Fe123Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fee123.Serialize(xmlStream, Fe123Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.0":
                        var fes10 = new XmlSerializer(Fes10Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fes10.Serialize(xmlStream, Fes10Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.0.1":
                        var fes101 = new XmlSerializer(Fes101Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fes101.Serialize(xmlStream, Fes101Import);
                            xmlStream.Close();
                        }
                        break;
                    case "v1.0.2":
                        var fes102 = new XmlSerializer(Fes102Import.GetType());
                        {
                            var xmlStream = new StreamWriter(nomefile, false);
                            fes102.Serialize(xmlStream, Fes102Import);
                            xmlStream.Close();
                        }
                        break;
                }

            }
            else
            {
                // The fallback builds the path only. Whether the file exists there is left to the
                // caller, for example TipoDocumentoXML checks it.
                if (!String.IsNullOrEmpty(fe.NomeFile))
                {
                    nomefile = FormazioneDirectory() + "\\" + fe.NomeFile + ".xml";
                }
            }
            return nomefile;

        }


        /// <summary>
        /// Same pattern as CreaPercorsoXML, for receipt rows. Stored JSON is decoded and written to
        /// the temp folder; otherwise a path under the working directory is built, or an empty
        /// string is returned.
        /// </summary>
        private string CreaPercorsoRicevuteXML(Model.Tabellafericevute feric)
        {
            string nomefile = string.Empty;

            if (!String.IsNullOrEmpty(feric.FileJson))
            {
                // Without a target type, Newtonsoft returns a general object for the stored JSON.
                // The text written below is that object's string form.
                object file = Newtonsoft.Json.JsonConvert.DeserializeObject(feric.FileJson);
                nomefile = Path.GetTempPath() + "\\" + feric.NomeFile + ".xml";
                var xmlStream = new StreamWriter(nomefile);
                // StreamWriter.Write(object) writes the object's ToString result, so the stored
                // content is written as text with no XML serialization step.
                xmlStream.Write(file);
                xmlStream.Flush();
                xmlStream.Close();
            }
            else
            {
                if (!String.IsNullOrEmpty(feric.NomeFile))
                {
                    nomefile = FormazioneDirectory() + "\\" + feric.NomeFile + ".xml";
                }
            }
            return nomefile;
        }



        /// <summary>
        /// Maps the document type code in an XML file to a short category. TD04 gives NC, TD05
        /// gives ND, TD07 gives FS and TD08 gives NS. TD20-23 and TD27 give AT, TD24-25 give FD,
        /// and TD01-03, TD06, TD16-19 and TD26 give FT.
        /// </summary>
        private string TipoDocumentoXML(string filenome)
        {
            string tipo = string.Empty;

            if (System.IO.File.Exists(filenome))
            {
                // Called for its side effects: it sets TipoDocumentoXml and may rewrite the file
                // through AggiustaXml. Its return value is ignored.
                LeggiVersioneXML(filenome);

                // A code not listed here, or an empty one when the file could not be read, leaves
                // tipo as an empty string.
                switch (TipoDocumentoXml)
                {
                    case "TD01":
                    case "TD02":
                    case "TD03":
                    case "TD06":
                    case "TD16":
                    case "TD17":
                    case "TD18":
                    case "TD19":
                    case "TD26"
                        :
                        tipo = "FT";
                        break;
                    case "TD05":
                        tipo = "ND";
                        break;
                    case "TD04":
                        tipo = "NC";
                        break;
                    case "TD20":
                    case "TD21":
                    case "TD22":
                    case "TD23":
                    case "TD27"
                        :
                        tipo = "AT";
                        break;
                    case "TD24":
                    case "TD25":
                        tipo = "FD";
                        break;
                    case "TD07":
                        tipo = "FS";
                        break;
                    case "TD08":
                        tipo = "NS";
                        break;

                }
            }
            else
            {
                // A missing file is treated as a plain invoice rather than as an error.
                tipo = "FT";
            }

            return tipo;
        }

        /// <summary>
        /// Detects format, document type and schema version of an XML file and stores them in
        /// FormatoXml, TipoDocumentoXml and VersioneXml. It returns false when the file is missing
        /// or cannot be parsed for an unrecognized reason. Otherwise it returns true, even when
        /// every schema attempt below fails.
        /// </summary>
        internal bool LeggiVersioneXML(string nomefile)
        {

            string vers = string.Empty;
            // TEST VERSIONE
            if (System.IO.File.Exists(nomefile))
            {
                // XmlDataDocument is used only to check that the file parses. The values are read
                // in the second pass further down.
                XmlDataDocument xmldoc = new XmlDataDocument();
                // With XmlResolver null, external references such as a DTD are not fetched while
                // the file is loaded.
                xmldoc.XmlResolver = null;

                System.IO.FileStream fileStream = new System.IO.FileStream(nomefile, System.IO.FileMode.Open, System.IO.FileAccess.Read);

                try
                {
                    // On success the stream is released here; the catch below handles only the
                    // failure path.
                    xmldoc.Load(fileStream);
                    fileStream.Flush();
                    fileStream.Close();
                    fileStream.Dispose();
                }
                catch (Exception ex)
                {
                    string errore = ex.Message;
                    // These parser messages, in English or Italian, are all rewritten to one
                    // Italian text, so a single Contains check below decides whether to attempt
                    // the repair.
                    errore = errore.Replace("Invalid character in the given encoding.", "Rilevati dati non validi al livello radice.");
                    errore = errore.Replace("Data at the root level is invalid.", "Rilevati dati non validi al livello radice.");
                    errore = errore.Replace("Unexpected end tag.", "Rilevati dati non validi al livello radice.");
                    errore = errore.Replace("There are multiple root elements.", "Rilevati dati non validi al livello radice.");
                    errore = errore.Replace("Più elementi radice.", "Rilevati dati non validi al livello radice.");
                    // The parser's "Line N, position M." becomes "Riga N, posizione M.", which is
                    // the exact wording AggiustaXml searches for. These replacements must run
                    // before it is called.
                    errore = errore.Replace("Line ", "Riga ");
                    errore = errore.Replace("position ", "posizione ");
                    if (errore.Contains("Rilevati dati non validi al livello radice."))
                    {
                        // The stream still holds the file open for reading. It is closed before
                        // AggiustaXml rewrites that same file.
                        fileStream.Flush();
                        fileStream.Close();
                        fileStream.Dispose();
                        AggiustaXml(nomefile, errore);
                    }
                    else
                    {
                        // Any other parse error is shown together with the file name and stops
                        // detection.
                        MessageBox.Show(nomefile + Environment.NewLine + ex.Message);
                        return false;
                    }

                }

                // A fresh reader scans the file, now possibly repaired, from the start. The three
                // shared values are reset so stale results from an earlier file do not remain.
                XmlTextReader xmlreader = new XmlTextReader(nomefile);
                xmlreader.XmlResolver = null;
                VersioneXml = String.Empty;
                string vr = string.Empty;
                TipoDocumentoXml = String.Empty;
                FormatoXml = String.Empty;
                while (xmlreader.Read())
                {
                    switch (xmlreader.NodeType)
                    {
                        case XmlNodeType.Element:
                            // The format is decided from the first element: versione FPR12 or
                            // FPA12 gives ORD. Any other value, including a missing attribute,
                            // gives SEM.
                            if (String.IsNullOrEmpty(FormatoXml))
                            {
                                vr = xmlreader.GetAttribute("versione");
                                if (vr == "FPR12" || vr=="FPA12")
                                    FormatoXml = "ORD";
                                else
                                    FormatoXml = "SEM";
                            }
                            else
                            {
                                if (xmlreader.Name == "TipoDocumento")
                                {
                                    // Read moves onto the text node inside TipoDocumento, and bridator
                                    // Value is the document type code, for example "TD01".
                                    xmlreader.Read();
                                    TipoDocumentoXml = xmlreader.Value;
                                }

                            }
                            break;
                    }
                    // The scan stops as soon as a type code is found, so the reader is left just
                    // after that element when deserialization starts below.
                    if (!String.IsNullOrEmpty(TipoDocumentoXml))
                        break;

                }

                // Staying null matters in the SEM branch, where a null serializer is what allows
                // the v1.0.1 attempt.
                XmlSerializer serializer = null;
                switch (FormatoXml)
                {
                    case "ORD":
                        // versioni in validità dal 1/1/2024                        
                        object feSchematipo;
                        // Attempts run from the newest schema to older ones. Each failure lowers
                        // VersioneXml by one step, and the first success stops the chain through
                        // Letto.
                        VersioneXml = "v1.2.2";
                        bool Letto = false;
                        // FE123 dal 1/4/2025
                        if (DateTime.Now >= new DateTime(2025, 4, 1))
                        {
                            // The v1.2.3 attempt is made only once the current date has reached
                            // the cutoff in the code. Before that, detection starts from v1.2.2.
                            VersioneXml = "v1.2.3";
                            serializer = new XmlSerializer(typeof(ClasseFE123.FatturaElettronicaType));
                            try
                            {
                                feSchematipo = (ClasseFE123.FatturaElettronicaType)serializer.Deserialize(xmlreader);
                                Letto = true;
                            }
                            catch (Exception ex)
                            {
                                // A failed v1.2.3 read falls back to v1.2.2, and the next block
                                // tries that schema.
                                VersioneXml = "v1.2.2";
                                //su FE122 
                            }
                        }
                        // XML 1.2.2 da 1/1/2024 al 31/3/2025
                        if (!Letto)
                        {
                            serializer = new XmlSerializer(typeof(ClasseFE122.FatturaElettronicaType));
                            try
                            {
                                feSchematipo = (ClasseFE122.FatturaElettronicaType)serializer.Deserialize(xmlreader);
                                Letto = true;
                            }
                            catch (Exception ex)
                            {
                                // A failed v1.2.2 read leaves v1.2.1 as the candidate for the last
                                // attempt.
                                VersioneXml = "v1.2.1";
                                //su FE121 
                            }
                        }
                        // XML 1.2.1  fino 31/12/2023
                        if (!Letto)
                        {
                            // This is the last attempt. If it fails the version becomes v1.2, with
                            // no further check, so v1.2 is the result of every failure in this
                            // chain.
                            serializer = new XmlSerializer(typeof(ClasseFE121.FatturaElettronicaType));
                            try
                            {
                                feSchematipo = (ClasseFE121.FatturaElettronicaType)serializer.Deserialize(xmlreader);
                            }
                            catch (Exception ex)
                            {
                                // deserializza con errore
                                VersioneXml = "v1.2";
                            }
                        }
                        break;

                    case "SEM":
                        // Before the cutoff, the default is v1.0.1 and only the block at the
                        // serializer null check runs. If that fails, the version becomes v1.0.
                        VersioneXml = "v1.0.1";
                        if (DateTime.Now >= new DateTime(2025, 4, 1))
                        {
                            VersioneXml = "v1.0.2";
                            // Assigning the serializer here makes the null check below false.
                            // After the cutoff, the v1.0.1 attempt is therefore skipped, and a
                            // failure here leaves v1.0.1.
                            serializer = new XmlSerializer(typeof(ClasseFES102.FatturaElettronicaType));
                            try
                            {
                                FatturazioneElettronica.ClasseFES102.FatturaElettronicaType feschecsemplificato102 = (FatturazioneElettronica.ClasseFES102.FatturaElettronicaType)serializer.Deserialize(xmlreader);
                            }
                            catch (Exception ex)
                            {
                                // deserializza con errore
                                VersioneXml = "v1.0.1";
                            }
                        }
                        // Reached with serializer still null only when the cutoff branch above did
                        // not run.
                        if (serializer == null)  // se non ha creato altri stream
                        {
                            serializer = new XmlSerializer(typeof(ClasseFES101.FatturaElettronicaType));
                            try
                            {
                                FatturazioneElettronica.ClasseFES101.FatturaElettronicaType feschecsemplificato101 = (FatturazioneElettronica.ClasseFES101.FatturaElettronicaType)serializer.Deserialize(xmlreader);
                            }
                            catch (Exception ex)
                            {
                                // deserializza con errore
                                VersioneXml = "v1.0";
                            }

                        }
                        break;
                }
                // The reader keeps the file open until this point, so later writes to the same
                // file must come after this method returns.
                xmlreader.Close();
                xmlreader.Dispose();

                // True only means the file was read. The chosen version reflects the schema
                // attempts above, not a confirmed match.
                return true;
            }
            return false;

        }

        /// <summary>
        /// Attempts to repair an XML file whose parse error points to a given place. It keeps all
        /// lines before the error line, cuts the error line just before the reported column, and
        /// drops everything after it. It then removes one trailing "/" and then one trailing "&lt;"
        /// left after trimming.
        /// </summary>
        private void AggiustaXml(string nomefilexml, string errore)
        {
            // Riga
            int x1 = errore.IndexOf("Riga ");
            int x2 = errore.IndexOf(",", x1);
            // For example, "Riga 12, posizione 5." gives x1 at "Riga ", x2 at the comma and riga =
            // 12. The number sits between x1 + 5 and the comma.
            int riga = Convert.ToInt32(errore.Substring(x1 + 5, x2 - x1 - 5));

            // Posizione
            int y1 = errore.IndexOf("posizione ");
            int y2 = errore.IndexOf(".", y1);
            // Same as above for the column: "posizione " has 10 characters, so in the example
            // posizione is 5.
            int posizione = Convert.ToInt32(errore.Substring(y1 + 10, y2 - y1 - 10));

            //legge il file
            StreamReader stream = new StreamReader(nomefilexml);
            // The array holds exactly riga lines, so every line after the error line is discarded
            // on save.
            string[] righe = new string[riga];
            string rigastream;
            int num = 0;
            while ((rigastream = stream.ReadLine()) != null)
            {
                num = num + 1;
                if (num == riga)
                {
                    // sistema la riga
                    rigastream = rigastream.Substring(0, posizione - 1);
                    righe[num - 1] = rigastream;
                    break;
                }
                righe[num - 1] = rigastream;
            }
            stream.Close();
            // salva il file
            using (StreamWriter streamwri = new StreamWriter(nomefilexml))
            {
                // If the file had fewer lines than riga, the unfilled slots are null and are
                // written as empty lines.
                foreach (string rigastreamwrite in righe)
                {
                    streamwri.WriteLine(rigastreamwrite);
                }
            }
            // chiude gli streams
            stream.Close();
            stream.Dispose();
            // The rewritten file is read again in full, so that the trailing characters can be
            // checked after trimming.
            StreamReader streamestrai = new StreamReader(nomefilexml);
            string filecompleto = streamestrai.ReadToEnd();
            bool sw = false;
            if (filecompleto != null)
            {
                filecompleto = filecompleto.Trim();
                // A single "/" at the very end is removed. The check below then looks at the new
                // last character.
                if (filecompleto.Substring(filecompleto.Length - 1, 1) == "/") // spesso scarico occasionale genera "/" duplicato su file
                {
                    filecompleto = filecompleto.Substring(0, filecompleto.Length - 1);
                    sw=true;
                }
                // For example, text ending in "...</FatturaElettronica><" loses the final "<".
                if (filecompleto.Substring(filecompleto.Length - 1, 1) == "<") // ho scaricato files con errore sul tag di chiusura pjt..xml
                {
                    filecompleto = filecompleto.Substring(0, filecompleto.Length - 1);
                    sw = true;
                }
            }
            streamestrai.Close();
            streamestrai.Dispose();
            // The file is rewritten a second time only when one of the two trailing characters was
            // removed.
            if (sw)
                File.WriteAllText(nomefilexml, filecompleto);

        }



        /// <summary>
        /// Saves an attachment record for a document. For "FE", the import field matching versione
        /// is stored as JSON and NomeFile is set to the version string. For "FERC", the XML file's
        /// text is stored as a JSON string. Any other tipo saves the record without file content.
        /// </summary>
        public void CreaAllegato(string tipo, int idfe, string versione, string nomefilexml)
        {
            Documentiallegati doc = new Documentiallegati();
            doc.Provenienza = tipo;
            doc.IdProvenienza = idfe;
            if (tipo == "FE")
            {
                switch (versione)
                {
                    case "v1.2":
                        // The matching import field must already be filled, for example by
                        // DeserializeFEJSon. A null field is stored as the JSON text null.
                        doc.FileAllegato = JsonConvert.SerializeObject(Fe12Import);
                        break;
                    case "v1.2.1":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fe121Import);
                        break;
                    case "v1.2.2":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fe122Import);
                        break;
                    case "v1.2.3":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fe123Import);
                        break;
                    case "v1.0":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fes10Import);
                        break;
                    case "v1.0.1":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fes101Import);
                        break;
                    case "v1.0.2":
                        doc.FileAllegato = JsonConvert.SerializeObject(Fes102Import);
                        break;
                }
                // NomeFile receives the version, such as "v1.2.2", rather than a file name, so
                // DeserializeFEJSon can later be called with it.
                doc.NomeFile = versione;
            }
            if (tipo == "FERC")
                doc.FileAllegato = JsonConvert.SerializeObject(File.ReadAllText(nomefilexml));

            // The record is saved in every case, even when tipo matched neither branch.
            provider.AggiornaAllegato(doc);
        }

        private string CartellaTemp(string nomecartella)
        {
            // For example, server SRV, share DATI, terminal T1 and folder X give
            // \\SRV\DATI\DNRCOPIETEMP\T1\X, so each terminal has bridator own temp copy folder.
            return @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\DNRCOPIETEMP\" + InfoGlobali.NomeTerminale + @"\" + nomecartella;
        }



        /// <summary>
        /// Runs one complete sending session. It checks activation for the year of DallaData, sends
        /// documents for the current Provenienza, warns if the sending limit flag was raised,
        /// downloads receipts and sends mail. Failing the activation check returns before the
        /// cursor or the log are touched.
        /// </summary>
        internal void InvioDocumenti()
        {
            AnnoFE = DallaData.Year;
            // controllo registrazione FE, agenzie entrate e Attivazioni
            if (!ControlloAttivazione(AnnoFE))
                return;

            // The previous cursor is kept so it can be restored at the end instead of being reset
            // to the default.
            Cursor crs = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            // Variabili invio documenti
            this.ElencoMovimenti = "Invio documenti " + Environment.NewLine;
            // These flags and the XML list are reset before each session. The sending step below
            // is what may raise swBloccoInvio.
            swNatura = true;
            this.ListaXML = new ObservableCollection<ListaXML>();
            swBloccoInvio = false;
            // Only MAG, HTL, PAR and CON send anything. Any other value skips sending, but receipt
            // download and mail still run.
            switch (Provenienza)
            {
                case "MAG":
                    // invio documenti da magazzino
                    InvioDocumentiMagazzino();
                    break;
                case "HTL":
                    InvioDocumentiHotel();
                    break;
                case "PAR":
                    InvioDocumentiParcellazione();
                    break;
                case "CON":
                    InvioDocumentiContabilita();
                    break;
            }
            if (swBloccoInvio)
                MessageBox.Show("Superato numero massimo creazione fatture elettroniche." + Environment.NewLine + "Contattare l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);

            // scarico automatico ricevute     
            ScaricoRicevute();


            // invio mail
            InvioEmail("V");

            // The log line is added only after receipts and mail are done, so it marks the end of
            // the whole session.
            this.ElencoMovimenti = ElencoMovimenti + "Fine invio" + Environment.NewLine;
            Mouse.OverrideCursor = crs;

        }

        /// <summary>
        /// Downloads receipts for sent documents and marks documents sent again after their latest
        /// receipt as "NS(Reinviata)". It then checks for rejected documents. Nothing runs in test
        /// mode, without a yearly configuration, or when that configuration is set to produce XML
        /// only.
        /// </summary>
        private void ScaricoRicevute()
        {
            // This check uses the FEAnno in place before the call. Inside the loop it is replaced
            // for each document.
            if (swInvioTest || FEAnno == null || FEAnno.swSoloXml)
                return;

            ElencoMovimenti = ElencoMovimenti + "Scarico ricevute " + Environment.NewLine; ;
            // riprende lista  tabella fe
            ObservableCollection<Tabellafe> ListaFE = provider.LeggiTabellaFE(AziendaCorrente.Id, "V", "", null, null, 1, 999999999, "T", "N", null, null, null, "T", "D", "T", null);

            // Controlla documenti in stato V invio con scarico a buon fine
            foreach (Tabellafe documento in ListaFE)
            {
                // FEAnno is reassigned for each document by bridator fiscal year, so after the loop the
                // field holds the configuration of the last document.
                FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == documento.Esercizio);
                string numerodoc = documento.NumeroDocumento;
                DateTime datadoc = documento.DataDocumento;
                // For portal "EI" on documents of origin "C", the query uses the number and date
                // stored on the journal entry. The date is used only when it is set.
                if (FEAnno.Portale == "EI" && documento.Provenienza == "C")
                {
                    Primanota pn = LibreriaContabilita.MovimentiContabili.GetPN(documento.IdProvenienza);
                    // An Id of 0 means no journal entry was found, and the document's own number
                    // and date are kept.
                    if (pn.Id != 0)
                    {
                        numerodoc = pn.NumeroFEEstero;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(pn.DataFEEstero))
                            datadoc = pn.DataFEEstero.Value;
                    }
                }
                // The portal credentials come from the yearly configuration of the document's
                // fiscal year, so documents of different years can query different accounts.
                ObservableCollection<DatiRicevuta> ListaDatiRicevute = ListaRicevute(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, documento.DocumentGuid, false, datadoc, numerodoc);
                if (ListaDatiRicevute != null && ListaDatiRicevute.Count() > 0)
                {
                    foreach (DatiRicevuta ricevuta in ListaDatiRicevute)
                    {
                        // The row is reloaded by GUID for each receipt, so each ScaricoRicevuta
                        // call starts from the row as stored after the previous one.
                        Model.Tabellafe fe = provider.GetTabellaFe(documento.DocumentGuid);
                        // se trova il documento aggiorna lo scarico
                        if (fe != null)
                            ScaricoRicevuta(fe, ricevuta);
                    }
                }
            }

            // Second phase on a different list: it compares each document's latest receipt with
            // its send time.
            ListaTabellaFE = provider.LeggiTabellaFENS(AziendaCorrente.Id); // rincarico per stato consegna giornaliero
            foreach (Tabellafe fe in ListaTabellaFE) // FirstOrDefault non è permesso da tabellafericevute
            {
                ObservableCollection<Model.Tabellafericevute> ListaRicevute = provider.GetRicevute(fe.Id);
                if (ListaRicevute == null || ListaRicevute.Count() == 0)
                    continue;
                // The latest receipt is the one with the most recent DataScarico. Rows with no
                // receipts were skipped just above.
                Model.Tabellafericevute feric = ListaRicevute.OrderByDescending(x => x.DataScarico).First();
                DateTime dataric = feric.DataScarico;


                // A latest receipt older than the send time means the document was sent again
                // after that receipt. Its state is then marked so CtrDocumentiScartati no longer
                // lists it.
                if (dataric<fe.DataOraInvio)
                {
                    fe.StatoConsegna = "NS(Reinviata)";
                    provider.AggiornaTabellaFE(fe);
                }
            }


            // 20240527 scarica prima del ricontrollo
            CtrDocumentiScartati();

            this.ElencoMovimenti = ElencoMovimenti + "Fine scarico ricevute " + Environment.NewLine;

        }

        /// <summary>
        /// Lists documents whose delivery state starts with NS, NE or AT and opens the
        /// rejected-documents window for them. Documents already marked as sent again are left out.
        /// Nothing is shown when none match.
        /// </summary>
        internal void CtrDocumentiScartati()
        {
            // controlli invio precedenti scartati
            ObservableCollection<Tabellafe> listatabellafedsc = provider.LeggiTabellaFE(AziendaCorrente.Id, "V", "", null, null, 1, 999999999, "T", "N", null, null, null, "T", "D", "T", null);
            // For example, "NS" and "NE..." match, while "NS(Reinviata)" is excluded by the
            // Contains check.
            listatabellafedsc = new ObservableCollection<Tabellafe>(listatabellafedsc.Where(x => (x.StatoConsegna.Substring(0,2)== "NS" || x.StatoConsegna.Substring(0, 2) == "NE" || x.StatoConsegna.Substring(0, 2) == "AT") && !x.StatoConsegna.Contains("Reinviata")));
            if (listatabellafedsc != null && listatabellafedsc.Count() != 0)
            {
                // The window receives this view model and is modal, so the log line below is
                // written only after it closes.
                WPFFatturazioneElettronicaScartate finestraScartati = new WPFFatturazioneElettronicaScartate(this);
                finestraScartati.ShowDialog();
                // The count is taken from the list read before the window opened, not after any
                // changes made in it.
                this.ElencoMovimenti = ElencoMovimenti + "Esistono documenti scartati nr. :" + listatabellafedsc.Count().ToString() + Environment.NewLine;
            }
        }

    }
}
