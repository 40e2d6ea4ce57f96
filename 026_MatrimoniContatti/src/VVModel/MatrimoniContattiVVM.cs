/*
 * Holds more state of the contacts view model. This covers the state-change dialog, the data used
 * when confirming an event, the price lookups, the filter lists and the command properties.
 * ModificaStato prepares DataModificaStato and StatoModificato, shows WPFModificaStato, and on
 * confirmation saves the state and reloads StoricoStati. DateOpzionate, SaleEvento and
 * IdSalaScelta are filled by ConfermaEvento before the date dialog, and the two price methods use
 * IdSalaScelta. VaiAEvento opens the event module on a given event id.
 */
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using MatrimoniContatti.DataAccess;
using MatrimoniContatti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using MessageBox = System.Windows.MessageBox;

namespace MatrimoniContatti.VVModel
{
    public partial class MatrimoniContattiVVM : ZENRELORModel
    {
        private DateTime? ulterioredata;

        public DateTime? UlterioreData
        {
            get { return ulterioredata; }
            set { ulterioredata = value; OnPropertyChanged("UlterioreData"); }
        }

        /// <summary>
        /// Filled by ConfermaEvento with the contact's three optional dates, in order, with null
        /// entries kept.
        /// </summary>
        private List<DateTime?> dateopzionate;

        public List<DateTime?> DateOpzionate
        {
            get { return dateopzionate; }
            set { dateopzionate = value; OnPropertyChanged("DateOpzionate"); }
        }

        /// <summary>
        /// Reset to null each time ConfermaEvento starts; its value is passed to
        /// provider.ConfermaEvento and to the price calculations.
        /// </summary>
        private int? idsalascelta;

        public int? IdSalaScelta
        {
            get { return idsalascelta; }
            set { idsalascelta = value; OnPropertyChanged("IdSalaScelta"); }
        }

        private ObservableCollection<Tabelle> saleevento;

        public ObservableCollection<Tabelle> SaleEvento
        {
            get { return saleevento; }
            set { saleevento = value; OnPropertyChanged("SaleEvento"); }
        }

        //            MODIFICA  STATO

        private Tabelle statoprecedentefiltro;

        public Tabelle StatoPrecedenteFiltro
        {
            get { return statoprecedentefiltro; }
            set { statoprecedentefiltro = value; OnPropertyChanged("StatoPrecedenteFiltro"); }
        }


        private ObservableCollection<Matrimonicontattistorico> storicostati;

        public ObservableCollection<Matrimonicontattistorico> StoricoStati
        {
            get { return storicostati; }
            set { storicostati = value; OnPropertyChanged("StoricoStati"); }
        }

        private Matrimonicontattistorico storicocorrente;

        public Matrimonicontattistorico StoricoCorrente
        {
            get { return storicocorrente; }
            set { storicocorrente = value; OnPropertyChanged("StoricoCorrente"); }
        }
        /// <summary>
        /// idEvento must have a value, because .Value throws InvalidOperationException on null.
        /// </summary>
        internal void VaiAEvento(int? idEvento)
        {
                var tpeven = MainWindow.GetTabitem("MatrimoniEventi", "EventoCorrente.Id", idEvento.Value);

            // If no "MatrimoniEventi" tab already shows this event, a new page is opened and asked
            // to run "EventoEsterno" with the id; otherwise the existing tab gets focus.
            if (tpeven == null)
            {
                object myObject = MainWindow.NuovaPagina("MatrimoniEventi", "EventoEsterno", new object[] { (int)idEvento });
            }
            else tpeven.Focus();

        }

        private DateTime datamodificastato;

        public DateTime DataModificaStato
        {
            get { return datamodificastato; }
            set { datamodificastato = value; OnPropertyChanged("DataModificaStato"); }
        }

        private string statomodificato;

        public string StatoModificato
        {
            get { return statomodificato; }
            set { statomodificato = value; OnPropertyChanged("StatoModificato"); }
        }

        private bool swmodificastato;

        public bool swModificaStato
        {
            get { return swmodificastato; }
            set { swmodificastato = value; OnPropertyChanged("swModificaStato"); }
        }


        /// <summary>
        /// Passed as-is to provider.GetContatti together with the other filter values.
        /// </summary>
        private bool swdataevento;

        public bool swDataEvento
        {
            get
            { return swdataevento; }
            set
            {
                swdataevento = value;
                OnPropertyChanged("swDataEvento");
            }
        }
        /// <summary>
        /// Returns null when provider.obvitix has no adult charge id; otherwise the price is
        /// calculated from that id and the chosen room, which may be null.
        /// </summary>
        internal decimal? GetPrezzoAdulto()
        {
            if (provider.obvitix.IdAddebitoEventoAdulto != null)
                return provider.calcolaprezzo(provider.obvitix.IdAddebitoEventoAdulto.Value, IdSalaScelta);
            return null;
        }


        internal decimal? GetPrezzoBambino()
        {
            if (provider.obvitix.IdAddebitoEventoBambino != null)
                return provider.calcolaprezzo(provider.obvitix.IdAddebitoEventoBambino.Value, IdSalaScelta);
            return null;
        }


        private string testodettagliocontatti;

        public string TestoDettaglioContatti
        {
            get { return testodettagliocontatti; }
            set { testodettagliocontatti = value; OnPropertyChanged("TestoDettaglioContatti"); }
        }

        //filtri          FILTRA CONTATTI

        private ObservableCollection<Tabelle> stati;

        public ObservableCollection<Tabelle> Stati
        {
            get { return stati; }
            set { stati = value; OnPropertyChanged("Stati"); }
        }

        private ObservableCollection<Tabelle> statifiltro;

        public ObservableCollection<Tabelle> StatiFiltro
        {
            get { return statifiltro; }
            set { statifiltro = value; OnPropertyChanged("StatiFiltro"); }
        }

        private ObservableCollection<Tabelle> tipieventi;

        public ObservableCollection<Tabelle> TipiEventi
        {
            get { return tipieventi; }
            set { tipieventi = value; OnPropertyChanged("TipiEventi"); }
        }

        private string statofiltro;

        public string StatoFiltro
        {
            get { return statofiltro; }
            set { statofiltro = value; OnPropertyChanged("StatoFiltro"); }
        }

        private Tabelle tipoeventofiltro;

        public Tabelle TipoEventoFiltro
        {
            get { return tipoeventofiltro; }
            set { tipoeventofiltro = value; OnPropertyChanged("TipoEventoFiltro"); }
        }

        private string referentefiltro;

        public string ReferenteFiltro
        {
            get { return referentefiltro; }
            set { referentefiltro = value; OnPropertyChanged("ReferenteFiltro"); }
        }


        /// <summary>
        /// Created in the constructor, each with a can-execute check that reads ContattoCorrente.
        /// </summary>
        public DelegateCommand AggiornaContattoCommand { get; private set; }
        public DelegateCommand CancellaContattoCommand { get; private set; }
        public DelegateCommand ConfermaEventoCommand { get; private set; }
        //             METODI

        internal void ModificaStato()
        {
            DataModificaStato = DateTime.Now;
            // The backing field is set directly, so no change notification is raised. It starts as
            // the contact's current state, which is what gets saved if the dialog leaves it
            // unchanged.
            statomodificato = ContattoCorrente.Stato;
            
            
            var wpf = new WPFModificaStato(this);
            wpf.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // Nothing is saved unless the dialog returns true; after saving, the history is
            // reloaded so the new row appears.
            if (wpf.ShowDialog())
            {
                provider.AggiornaStatoContatto(ContattoCorrente, DataModificaStato, StatoModificato);
                StoricoStati = provider.GetStoriciStato(ContattoCorrente.Id);
            }
        }
    }
}
