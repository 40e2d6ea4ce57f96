/*
 * Drives acquisition for the page: it asks the user for a zip or XML files, unpacks zips into a
 * shared temporary folder, deserializes the XML and hands each document to the provider,
 * collecting every returned message in Resoconto.
 */
using AcquisizioneANF.Model;
using System.Xml.Serialization;
using System.IO;
using System.Collections.Generic;
using System.Linq;
using System;

namespace AcquisizioneANF.VVModel
{
    public class AcquisizioneANFVVModel : Libreria.ZENRELORModel
    {
        private string? resoconto;
        /// <summary>
        /// Each acquisition appends to it and the duplicate check replaces it; the setter raises
        /// change notification so a bound view refreshes.
        /// </summary>
        public string? Resoconto
        {
            get => resoconto;
            set
            {
                resoconto = value;
                OnPropertyChanged(nameof(Resoconto));
            }
        }

        public Stack<System.Windows.Controls.UserControl>? ListaUC;
        private DataAccess.AcquisizioneANFProvider provider;

        public AcquisizioneANFVVModel(DataAccess.AcquisizioneANFProvider provider)
        {
            this.provider = provider;
        }

        internal void AcquisisciDati()
        {
            var files = Libreria.Varie.SceltaFile("zip");
            if (files == null)
                return;
            // Choosing more than one zip ends the call with no message.
            if (files.Count() > 1)
                return;

            string path = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP";
            // The folder is emptied before unzipping so XML left by an earlier run is not acquired
            // again.
            Libreria.Varie.SvuotaCartella(path);
            Libreria.Zip.UnZipFiles(files[0], path, "", false);
            string[] filesanf = Directory.GetFiles(path, "*.xml");
            AcquisisciDati(filesanf);
        }

        internal void AcquisisciDati(string[]? filesanf)
        {
            if (filesanf == null)
                return;
            foreach (string fileInSecondoPercorso in filesanf)
            {
                XmlSerializer serializer = new(typeof(ConsultazioneANF));
                using StreamReader reader = new(fileInSecondoPercorso);
                // An unreadable root writes an error and stops the loop; files before it are
                // already saved and later ones are skipped.
                if (serializer.Deserialize(reader) is not ConsultazioneANF consultazioneANF)
                {
                    ScriviResoconto("ERRORE : " + fileInSecondoPercorso + " non è un file valido.");
                    break;
                }
                ScriviResoconto(provider.SaveDatiAnf(consultazioneANF));
            }
        }

        internal void ControlloDuplicati()
        {
            // Replaces the report rather than appending to it.
            Resoconto = provider.ControlloDuplicati();
        }

        void ScriviResoconto(string testo)
        {
            Resoconto += testo + Environment.NewLine;
        }

        internal void AcquisisciDatiMultipla()
        {
            var files = Libreria.Varie.SceltaFile("zip");
            if (files == null)
                return;
            if (files.Count() > 1)
                return;
            string path = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP";
            Libreria.Varie.SvuotaCartella(path);
            Libreria.Zip.UnZipFiles(files[0], path, "", false);
            var filesanf = Directory.GetFiles(path, "*.xml");
            // The multi-company zip must hold exactly one XML file, otherwise nothing happens.
            if (filesanf == null || filesanf.Count() != 1)
                return;

            ScriviResoconto(provider.SaveDatiAnfMultiplaXml(filesanf[0]));
        }
    }
}
