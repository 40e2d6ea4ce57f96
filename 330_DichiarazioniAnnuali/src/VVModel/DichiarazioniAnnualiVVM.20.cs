/*
 * Shared state for the view-model's 770 telematic file code: the data provider, the companies and
 * selection to export, the open output writer and its name, running counters, and the record
 * buffer that the record-building methods fill before each write.
 */
using System.Collections.ObjectModel;
using System.IO;
using System.Text;
using System.Windows;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        private DichiarazioniAnnualiProvider provider;
        public Tabelle TipoRettificaCU { set; get; }
        private int annoredditi;

        public int AnnoRedditi
        {
            set
            {
                // Setting the year also replaces the provider with one built for that year, so
                // AnnoRedditi must be set before any method that calls the provider.
                annoredditi = value;
                provider = new DichiarazioniAnnualiProvider(annoredditi);
            }
            get { return annoredditi; }
        }

        public Aziende AziendaStampa { get; set; }
        public string StringaStampa { get; set; }
        public Studio StudioCorrente { set; get; }
        public Studio StudioFornitore { get; set; }

        private StreamWriter file770;
        private string nomefile;

        public ObservableCollection<Aziende> AziendeFile
        {
            get;
            set;
        }

        public Aziende AziendaFile { get; set; }
        public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }
        /// <summary>
        /// These counters are zeroed at the start of each file by CreaFile2017.
        /// </summary>
        private int totb, totd, tote, totf, totg, toth, toti, totj, totc;

    #region Gestione File Telematici

        private string cfpercipiente;
        
        private StringBuilder recorddati;


    #endregion
}
}
