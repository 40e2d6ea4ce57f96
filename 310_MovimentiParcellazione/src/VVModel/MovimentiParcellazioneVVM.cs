/*
 * Drives the movements screen: it loads studies, technicians, services, clients and movement
 * summaries through the provider, exposes them with the filter values for binding, and runs new,
 * save, delete, filter and exit as commands. Setting StudioCorrente triggers CaricaDati, so every
 * list follows the chosen studio: services and movements use its IdAzienda, clients use its Id.
 * MovimentoCorrente is the single record edited in WPFMovimento, which shares this object as its
 * DataContext. The commands are created only after the studio list loads, so a constructor that
 * stops early leaves them null.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Controlli.Command;
using MovimentiParcellazione.DataAccess;
using MovimentiParcellazione.Model;
using LibreriaPaghe.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace MovimentiParcellazione.VVModel
{
    public class MovimentiParcellazioneVVM: ZENRELORModel
    {
        ObservableCollection<Tabelle> tecnici;
        public ObservableCollection<Tabelle>  Tecnici {
            get { return tecnici; }
            set
            {
                tecnici = value;
                OnPropertyChanged("Tecnici");
            }
                }

        Tabelle tecnicofiltro;
        public Tabelle TecnicoFiltro
        {
            get { return tecnicofiltro; }
            set
            {
                tecnicofiltro = value;
                OnPropertyChanged("TecnicoFiltro");
            }
        }
        ObservableCollection<Cliente> clienti;
        public ObservableCollection<Cliente>  Clienti {
            get { return clienti; }
            set
            {
                clienti = value;
                OnPropertyChanged("Clienti");
            }
                }

        Cliente clientefiltro;
        public Cliente ClienteFiltro
        {
            get { return clientefiltro; }
            set
            {
                clientefiltro = value;
                OnPropertyChanged("ClienteFiltro");
            }
        }
        DateTime? dalladatafiltro;
        public DateTime? DallaDataFiltro
        {
            get { return dalladatafiltro; }
            set
            {
                dalladatafiltro = value;
                OnPropertyChanged("DallaDataFiltro");
            }
        }
        DateTime? alladatafiltro;
        public DateTime? AllaDataFiltro
        {
            get { return alladatafiltro; }
            set
            {
                alladatafiltro = value;
                OnPropertyChanged("AllaDataFiltro");
            }
        }
        MovimentiParcellazioneProvider provider;
        ObservableCollection<Studio> studi;
        public ObservableCollection<Studio>  Studi {
            get { return studi; }
            set
            {
                studi = value;
                OnPropertyChanged("Studi");
            }
                }

        Studio studiocorrente;
        public Studio StudioCorrente
        {
            get { return studiocorrente; }
            set
            {
                studiocorrente = value;
                // Only a non-null study reloads the lists, so clearing the selection keeps the
                // data already loaded.
                if (value != null) CaricaDati();
                OnPropertyChanged("StudioCorrente");
            }
        }
        Articoli serviziocorrente;
        public Articoli ServizioCorrente
        {
            get { return serviziocorrente; }
            set
            {
                serviziocorrente = value;
                OnPropertyChanged("ServizioCorrente");
            }
        }
        ObservableCollection<Articoli> servizi;
        public ObservableCollection<Articoli>  Servizi {
            get { return servizi; }
            set
            {
                servizi = value;
                OnPropertyChanged("Servizi");
            }
                }

        ObservableCollection<InfoMovimento> infomovimenti;
        public ObservableCollection<InfoMovimento>  InfoMovimenti {
            get { return infomovimenti; }
            set
            {
                infomovimenti = value;
                OnPropertyChanged("InfoMovimenti");
            }
                }

        Movimentiparcellazione movimentocorrente;
        public Movimentiparcellazione MovimentoCorrente
        {
            get { return movimentocorrente; }
            set
            {
                movimentocorrente = value;
                OnPropertyChanged("MovimentoCorrente");
            }
        }
        public DelegateCommand NuovoMovimentoCommand { get; private set; }
        public DelegateCommand AggiornaMovimentoCommand { get; private set; }
        public DelegateCommand CancellaMovimentoCommand { get; private set; }
        public DelegateCommand FiltraMovimentiCommand { get; private set; }
        public DelegateCommand EsciMovimentiCommand { get; private set; }

        ObservableCollection<Tabelle> codiciiva;
        public ObservableCollection<Tabelle>  CodiciIva {
            get { return codiciiva; }
            set
            {
                codiciiva = value;
                OnPropertyChanged("CodiciIva");
            }
                }

        /// <summary>
        /// False when no movement is selected; otherwise true only while the movement is not yet
        /// part of a parcel.
        /// </summary>
        public bool swModifica {
            get {
                if (MovimentoCorrente == null) return false;
                return MovimentoCorrente.IdParcella==null;
            }
        }
        public MovimentiParcellazioneVVM(MovimentiParcellazioneProvider provider)
        {
            this.provider = provider;

            Studi = provider.GetStudi();
            // With no study, the page is closed and construction stops before any command is
            // created.
            if (Studi == null || Studi.Count == 0)
            {
                MessageBox.Show("Nessun azienda collegata agli studi");
                InfoGlobali.ChiudiPagina("MovimentiParcellazione");
                return;
            }
            // Starts on the study linked to the company currently open in the application; this
            // assignment already runs CaricaDati.
            StudioCorrente = Studi.FirstOrDefault(x => x.Id == GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetIdStudio(InfoGlobali.IdAziendaCorrente));
            Tecnici = provider.GetTecnici();
            Servizi = provider.GetServizi(StudioCorrente.IdAzienda);
            NuovoMovimentoCommand = new DelegateCommand(o => NuovoMovimento(), o => true);
            AggiornaMovimentoCommand = new DelegateCommand(o => AggiornaMovimento(), o => CanAggiornaMovimento());
            CancellaMovimentoCommand = new DelegateCommand(o => CancellaMovimento(), o => CanCancellaMovimento());
            FiltraMovimentiCommand = new DelegateCommand(o => FiltraMovimenti(), o => true);

            EsciMovimentiCommand = new DelegateCommand(o => Esci(), o => true);
        }

        /// <summary>
        /// An Id of 0 marks a movement that has not been saved yet, so there is nothing to delete.
        /// </summary>
        public bool CanCancellaMovimento()
        {
            if (MovimentoCorrente == null) return false;
            return MovimentoCorrente.Id != 0;
        }
        public void CancellaMovimento()
        {
            // The command's enable check looks only at Id, so the parcel check is made here and
            // reported to the user.
            if (!swModifica)
            {
                MessageBox.Show("Impossibile cancellare il movimento poichè risulta già inserito in una parcella");
                return;
            }
            provider.CancellaMovimento(MovimentoCorrente.Id);
            CaricaDati();
        }
        public bool CanAggiornaMovimento()
        {
            // IsValid reflects the last query of the record's IDataErrorInfo indexer, which is
            // normally made by the bound fields.
            if (MovimentoCorrente == null) return false;
            return MovimentoCorrente.IsValid;

        }
        /// <summary>
        /// Saves the edited movement, then reloads every list so the summary shows the change.
        /// </summary>
        public void AggiornaMovimento()
        {
            provider.AggiornaMovimento(MovimentoCorrente);
            CaricaDati();
        }
        public void CaricaDati()
        {
            InfoMovimenti = provider.GetInfoMovimenti(StudioCorrente.IdAzienda);
            Clienti = provider.GetClienti(StudioCorrente.Id);
            // The client list has just been replaced, so the previous client filter is cleared.
            ClienteFiltro = null;
            Servizi = provider.GetServizi(StudioCorrente.IdAzienda);
        }
        /// <summary>
        /// Passes the date range, client and technician exactly as they are currently set, nulls
        /// included, to the provider.
        /// </summary>
        public void FiltraMovimenti()
        {
            InfoMovimenti = provider.GetInfoMovimenti(StudioCorrente.IdAzienda,DallaDataFiltro,AllaDataFiltro,ClienteFiltro,TecnicoFiltro);
        }
        /// <summary>
        /// A new movement gets the study's company, the current date and swManuale. The date
        /// already passes the required Data check, which leaves service, client and quantity to be
        /// filled in the window. The movement is saved only when the dialog returns true.
        /// </summary>
        public void NuovoMovimento()
        {
            MovimentoCorrente = new Movimentiparcellazione();
            MovimentoCorrente.IdAzienda = StudioCorrente.IdAzienda;
            MovimentoCorrente.Data = DateTime.Now;
            MovimentoCorrente.swManuale = true;
            WPFMovimento wPFMovimento = new WPFMovimento(this);
            
            bool? res=wPFMovimento.ShowDialog();
            if(res==true) provider.AggiornaMovimento(MovimentoCorrente);

        }
        public void Esci()
        {
            InfoGlobali.ChiudiPagina("MovimentiParcellazione");
        }

        /// <summary>
        /// Fetches the full record by the summary's Id and replaces MovimentoCorrente, which the
        /// movement window then edits.
        /// </summary>
        internal void CaricaMovimento(InfoMovimento info)
        {
            MovimentoCorrente = provider.GetMovimento(info.Id);
        }
    }
}
