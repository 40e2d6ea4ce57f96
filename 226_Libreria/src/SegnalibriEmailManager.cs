/*
 * Provides the email placeholders: each SegnalibroEmail pairs a name with its token, written as
 * [#name#], and a value to put in its place. SegnalibriEmailManager is a lazily created singleton,
 * guarded by a lock, that builds a fixed list of 25 placeholders once and hands out that same
 * list. SetValue fills in a value by name on whatever list it is given.
 */
using System.Collections.Generic;
using System.Linq;

namespace Libreria
{
    public class SegnalibroEmail : ZENRELORModel
    {
        private string descrizione;
        private string segnalibro;
        private string valore;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public string Segnalibro
        {
            get { return segnalibro; }
            set { segnalibro = value; OnPropertyChanged("Segnalibro"); }
        }
        public string Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        /// <summary>
        /// For example, new SegnalibroEmail("Firma") has Descrizione Firma, Segnalibro [#Firma#]
        /// and an empty Valore.
        /// </summary>
        public SegnalibroEmail(string nome)
        {
            Descrizione = nome;
            Segnalibro = "[#" + nome + "#]";
            Valore = string.Empty;
        }

        /// <summary>
        /// Returns the plain name, so controls that list these objects show Descrizione rather than
        /// the type name.
        /// </summary>
        public override string ToString()
        {
            return Descrizione;
        }
    }

    /// <summary>
    /// Restituisce l'elenco dei segnalibri usabili in un'email
    /// </summary>
    public sealed class SegnalibriEmailManager
    {
        /// <summary>
        /// Locking on this object in Manager makes concurrent first accesses create just one
        /// instance.
        /// </summary>
        private static readonly object padlock = new object();
        private List<SegnalibroEmail> segnalibri;
        private static SegnalibriEmailManager manager = null;


        /// <summary>
        /// The constructor is private, so the list exists only through Manager and is built only
        /// once.
        /// </summary>
        private SegnalibriEmailManager()
        {
            segnalibri= new List<SegnalibroEmail>();

            // GetSegnalibri returns the entries in the order they are added here.
            segnalibri.Add(new SegnalibroEmail("Progressivo"));
            segnalibri.Add(new SegnalibroEmail("Descrizione"));
            segnalibri.Add(new SegnalibroEmail("IntestatarioEmail"));
            segnalibri.Add(new SegnalibroEmail("TitoloEmail"));
            segnalibri.Add(new SegnalibroEmail("DataArrivo"));
            segnalibri.Add(new SegnalibroEmail("DataPartenza"));
            segnalibri.Add(new SegnalibroEmail("Durata"));
            segnalibri.Add(new SegnalibroEmail("Voucher"));
            segnalibri.Add(new SegnalibroEmail("DescrizioneDettaglio"));
            segnalibri.Add(new SegnalibroEmail("TotaleCamere"));
            segnalibri.Add(new SegnalibroEmail("TotaleOspiti"));
            segnalibri.Add(new SegnalibroEmail("Arrangiamento"));
            segnalibri.Add(new SegnalibroEmail("TipologiaCamera"));
            segnalibri.Add(new SegnalibroEmail("Firma"));
            segnalibri.Add(new SegnalibroEmail("ImportoDovuto"));
            segnalibri.Add(new SegnalibroEmail("QRCode"));
            segnalibri.Add(new SegnalibroEmail("OggettoEmail"));
            segnalibri.Add(new SegnalibroEmail("NexiNoHtml"));
            segnalibri.Add(new SegnalibroEmail("DescrizioneDettagliata"));
            segnalibri.Add(new SegnalibroEmail("RagionprineVaneAzienda"));
            segnalibri.Add(new SegnalibroEmail("IndirizzoAzienda"));
            segnalibri.Add(new SegnalibroEmail("LocalitaAzienda"));
            segnalibri.Add(new SegnalibroEmail("TelefonoAzienda"));
            segnalibri.Add(new SegnalibroEmail("IbanAzienda"));
            segnalibri.Add(new SegnalibroEmail("EmailAccount"));
            
        }

        public static SegnalibriEmailManager Manager
        {
            get
            {
                lock (padlock)
                {
                    if (manager == null)
                    {
                        manager = new SegnalibriEmailManager();
                    }
                    return manager;
                }
            }
        }

        /// <summary>
        /// Restituisce la lista dei segnalibri
        /// </summary>
        /// <returns></returns>
        public List<SegnalibroEmail> GetSegnalibri()
        {
            // The field itself is returned, not a copy, so Valore changes made by one caller are
            // seen by every later caller of Manager.
            return segnalibri;
        }

        /// <summary>
        /// Imposta il valore del segnalibro indicato
        /// </summary>
        /// <param name="segnalibri"></param>
        /// <param name="descrizione"></param>
        /// <param name="valore"></param>
        public void SetValue(List<SegnalibroEmail> segnalibri, string descrizione, string valore)
        {
            // Searches the list passed in, which need not be the manager's own, with an exact
            // case-sensitive match on Descrizione. Only the first match is updated, and an unknown
            // name changes nothing.
            SegnalibroEmail segnalibro = segnalibri.FirstOrDefault(x => x.Descrizione == descrizione);
            if (segnalibro != null) segnalibro.Valore = valore;
        }
    }
}
