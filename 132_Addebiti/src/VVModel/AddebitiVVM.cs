/*
 * Manages hotel charges (Addebiti) for the recipients of one structure in a WPF view model. The
 * constructor loads structures, services, departments, payment types and VAT codes once. The user
 * then picks a room or an entity, and the view model loads that stay's charges into two lists:
 * rows whose service type is "A" go to ListaAddebitiSoggiorno, all others go to ListaAddebiti, and
 * totals are kept for both plus the tourist tax. The Selezione flag on each row drives the bulk
 * actions: code change, transfer, split, department change, voucher deletion and payment. Most
 * actions open a modal window that receives this same instance and works through its properties.
 * IncassaAddebiti turns the selected rows into a numbered cash document, paginates it and sends it
 * to a print or fiscal-printer routine before saving it through the provider.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Addebiti.DataAccess;
using Addebiti.Model;
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using LibreriaStampe.RegistratoreCassa;

namespace Addebiti.VVModel
{
    /// <summary>
    /// Raises PropertyChanged by hand in every setter, passing the property name as a literal
    /// string. Renaming a property therefore also means changing that string, or bindings on the
    /// old name stop updating.
    /// </summary>
    public class AddebitiVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Navigation stack of pages, passed to InfoPage on every page switch. It is a public field
        /// the constructor never sets, so the host must assign it. NuovoAddebito calls Peek on it
        /// directly, so it must also be non-empty by then.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private DateTime datainizio;
        private DateTime datafine;
        private UCAddebiti ucg;
        private UCAddebitiGestione usercontrol;
        private AddebitiProvider provider;
        private Strutturericettive strutturafiltro;
        private ObservableCollection<Strutturericettive> listastrutture;
        /// <summary>
        /// Last department applied in the edit page. CambioReparto compares against it so that a
        /// price the user typed is only replaced when the department really changes, and
        /// CaricaRepartiServizio restores it when the service being edited is selected again.
        /// </summary>
        private Reparti repartoprecedente;
        private Reparti repartofiltro;
        private ObservableCollection<Servizi> listaservizi;
        private ObservableCollection<Servizi> listaserviziutilizzabili;
        /// <summary>
        /// Last service whose departments were loaded in CaricaRepartiServizio. A non-zero typed
        /// value is overwritten by the list price only when the newly chosen service differs from
        /// this one.
        /// </summary>
        private Servizi servizioprecedente;
        private ObservableCollection<Reparti> listarepartifiltro;
        private ObservableCollection<Reparti> listareparti;
        /// <summary>
        /// Rows of the ADDEBITOHOTEL table. CambioAddebiti looks up the entries with Codice "A" and
        /// "C" here, and First throws if either entry is missing.
        /// </summary>
        private ObservableCollection<Tabelle> listaaddebito;
        private ObservableCollection<Addebiti.Model.Addebiti> listaaddebiti;
        private bool swfuoriproduzione;
        /// <summary>
        /// Charges whose service has htlTipoServizio "A", kept apart from ListaAddebiti. Totals,
        /// transfers, splits and payment handle both lists. Code change, department change and the
        /// voucher functions only handle ListaAddebiti.
        /// </summary>
        private ObservableCollection<Addebiti.Model.Addebiti> listaaddebitisoggiorno;
        private Addebiti.Model.Addebiti addebitocorrente;
        private bool swmodifica;
        /// <summary>
        /// Snapshot of a charge before editing, compared in AggiornaAddebito to decide whether a
        /// change log line is written. It is null for a new charge, and CancellazioneAddebito
        /// reuses it to hold the row being deleted.
        /// </summary>
        private Addebiti.Model.Addebiti addebitooriginale;
        private Destinatari destinatariocorrente;
        private ObservableCollection<Destinatari> listadestinatari;
        private ObservableCollection<Destinatari> listaospiti;
        private ObservableCollection<Destinatari> listaentita;
        /// <summary>
        /// Room number whose guests are loaded by CaricaOspiti. It is also copied onto the cash
        /// document as its room.
        /// </summary>
        private string camerafiltro;
        private Destinatari ospitefiltro;
        private Destinatari entitafiltro;
        private Tabelle addebitonuovo;
        /// <summary>
        /// Guest list, room and chosen guest that serve as the target of a transfer or split.
        /// CaricaOspitiPassaggi and CaricaEntitaPassaggi fill them.
        /// </summary>
        private ObservableCollection<Destinatari> listaospitipassaggi;
        private string camerapassaggio;
        private Destinatari ospitepassaggio;
        /// <summary>
        /// Register section used for numbering the document. IncassaAddebiti treats the value 9
        /// apart from all others: the section limit check is skipped for it, window printing is
        /// forced and the document date is never moved.
        /// </summary>
        private byte sezionale;
        private byte numerocassa;
        private ObservableCollection<Tipiincassi> listatipiincasso;
        private Tipiincassi tipoincasso;
        private string codicelotteria;
        private Parametritassasoggiorno parametritassasoggiorno;
        private decimal? tassasoggiorno;
        /// <summary>
        /// Whether the tourist tax is included in the current selection and in the amount to
        /// collect.
        /// </summary>
        private bool swtassasoggiorno;
        private ObservableCollection<Codiciiva> listacodiciiva;
        private ObservableCollection<ContiHotel> listaconti;
        private string avvertenze;
        /// <summary>
        /// Grid that shows ListaAddebitiSoggiorno. Its Visibility decides whether select-all and
        /// deselect-all also affect those rows. It is read without a null check, so the view must
        /// assign it before either method runs.
        /// </summary>
        private Controlli.Grid grigliaarrangiamenti;
        private decimal importoincasso;
        private decimal? totaleaddebiti;
        private decimal? totalearrangiamenti;
        private decimal? totalecomplessivo;
        private decimal? totaleselezione;
        private Visibility visibilitapacchetti;
        private ObservableCollection<Pacchetti> listapacchetti;
        private Pacchetti pacchettocorrente;
        /// <summary>
        /// Reason text that goes into transfer and deletion log lines. CancellaAddebito presets it
        /// before opening the deletion dialog.
        /// </summary>
        private string motivocancellazione;
        /// <summary>
        /// Service of the charge currently being edited. CaricaRepartiServizio compares the chosen
        /// service with it to tell a re-selection of the same service apart from a switch to a new
        /// one.
        /// </summary>
        private Servizi serviziomodifica;
        private bool swpdf;
        private string emailpdf;
        /// <summary>
        /// Reset to false by NuovoAddebito and ModificaAddebito. Nothing shown here reads it.
        /// </summary>
        public bool ControlloAddebito { get; set; }
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        public UCAddebiti UCG
        {
            get
            {
                return ucg;
            }
            set
            {
                ucg = value;
                OnPropertyChanged("UCG");
            }
        }
        public UCAddebitiGestione UserControl
        {
            get
            {
                return usercontrol;
            }
            set
            {
                usercontrol = value;
                OnPropertyChanged("UserControl");
            }
        }
        public Obvitix DatiGeneraliHotel { get; set; }
        /// <summary>
        /// Recipients are reloaded only when a non-null value different from the stored one is set.
        /// The field is stored and the notification raised first, so CaricaDestinatari reads the
        /// new structure. Setting null or the same instance only raises the notification.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get
            {
                return strutturafiltro;
            }
            set
            {
                bool cerca = false;
                if(value != null && value != strutturafiltro) cerca = true;
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
                if(cerca) CaricaDestinatari();
            }
        }
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return listastrutture;
            }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        public Reparti RepartoPrecedente
        {
            get
            {
                return repartoprecedente;
            }
            set
            {
                repartoprecedente = value;
                OnPropertyChanged("RepartoPrecedente");
            }
        }
        public Reparti RepartoFiltro
        {
            get
            {
                return repartofiltro;
            }
            set
            {
                repartofiltro = value;
                OnPropertyChanged("RepartoFiltro");
            }
        }
        public ObservableCollection<Servizi> ListaServizi
        {
            get
            {
                return listaservizi;
            }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }
        public ObservableCollection<Servizi> ListaServiziUtilizzabili
        {
            get
            {
                return listaserviziutilizzabili;
            }
            set
            {
                listaserviziutilizzabili = value;
                OnPropertyChanged("ListaServiziUtilizzabili");
            }
        }
        public Servizi ServizioPrecedente
        {
            get
            {
                return servizioprecedente;
            }
            set
            {
                servizioprecedente = value;
                OnPropertyChanged("ServizioPrecedente");
            }
        }
        public ObservableCollection<Reparti> ListaRepartiFiltro
        {
            get
            {
                return listarepartifiltro;
            }
            set
            {
                listarepartifiltro = value;
                OnPropertyChanged("ListaRepartiFiltro");
            }
        }
        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return listareparti;
            }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }
        public ObservableCollection<Tabelle> ListaAddebito
        {
            get
            {
                return listaaddebito;
            }
            set
            {
                listaaddebito = value;
                OnPropertyChanged("ListaAddebito");
            }
        }
        public ObservableCollection<Addebiti.Model.Addebiti> ListaAddebiti
        {
            get
            {
                return listaaddebiti;
            }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }
        public bool swFuoriProduzione
        {
            get
            {
                return swfuoriproduzione;
            }
            set
            {
                swfuoriproduzione=value;
                OnPropertyChanged("swFuoriProduzione");
            }
        }
        public ObservableCollection<Addebiti.Model.Addebiti> ListaAddebitiSoggiorno
        {
            get
            {
                return listaaddebitisoggiorno;
            }
            set
            {
                listaaddebitisoggiorno = value;
                OnPropertyChanged("ListaAddebitiSoggiorno");
            }
        }
        public Addebiti.Model.Addebiti AddebitoCorrente
        {
            get
            {
                return addebitocorrente;
            }
            set
            {
                addebitocorrente = value;
                OnPropertyChanged("AddebitoCorrente");
            }
        }
        public bool swModifica
        {
            get
            {
                return swmodifica;
            }
            set
            {
                swmodifica = value;
                OnPropertyChanged("swModifica");
            }
        }
        public Addebiti.Model.Addebiti AddebitoOriginale
        {
            get
            {
                return addebitooriginale;
            }
            set
            {
                addebitooriginale = value;
                OnPropertyChanged("AddebitoOriginale");
            }
        }
        public Destinatari DestinatarioCorrente
        {
            get
            {
                return destinatariocorrente;
            }
            set
            {
                destinatariocorrente = value;
                OnPropertyChanged("DestinatarioCorrente");
            }
        }
        public ObservableCollection<Destinatari> ListaDestinatari
        {
            get
            {
                return listadestinatari;
            }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }
        public ObservableCollection<Destinatari> ListaOspiti
        {
            get
            {
                return listaospiti;
            }
            set
            {
                listaospiti = value;
                OnPropertyChanged("ListaOspiti");
            }
        }
        public ObservableCollection<Destinatari> ListaEntita
        {
            get
            {
                return listaentita;
            }
            set
            {
                listaentita = value;
                OnPropertyChanged("ListaEntita");
            }
        }
        public string CameraFiltro
        {
            get
            {
                return camerafiltro;
            }
            set
            {
                camerafiltro = value;
                OnPropertyChanged("CameraFiltro");
            }
        }
        public Destinatari OspiteFiltro
        {
            get
            {
                return ospitefiltro;
            }
            set
            {
                ospitefiltro = value;
                OnPropertyChanged("OspiteFiltro");
            }
        }
        public Destinatari EntitaFiltro
        {
            get
            {
                return entitafiltro;
            }
            set
            {
                entitafiltro = value;
                OnPropertyChanged("EntitaFiltro");
            }
        }
        public Tabelle AddebitoNuovo
        {
            get
            {
                return addebitonuovo;
            }
            set
            {
                addebitonuovo = value;
                OnPropertyChanged("AddebitoNuovo");
            }
        }
        public ObservableCollection<Destinatari> ListaOspitiPassaggi
        {
            get
            {
                return listaospitipassaggi;
            }
            set
            {
                listaospitipassaggi = value;
                OnPropertyChanged("ListaOspitiPassaggi");
            }
        }
        public string CameraPassaggio
        {
            get
            {
                return camerapassaggio;
            }
            set
            {
                camerapassaggio = value;
                OnPropertyChanged("CameraPassaggio");
            }
        }
        public Destinatari OspitePassaggio
        {
            get
            {
                return ospitepassaggio;
            }
            set
            {
                ospitepassaggio = value;
                OnPropertyChanged("OspitePassaggio");
            }
        }
        public byte Sezionale
        {
            get
            {
                return sezionale;
            }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }
        public byte NumeroCassa
        {
            get
            {
                return numerocassa;
            }
            set
            {
                numerocassa = value;
                OnPropertyChanged("NumeroCassa");
            }
        }
        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get
            {
                return listatipiincasso;
            }
            set
            {
                listatipiincasso = value;
                OnPropertyChanged("ListaTipiIncasso");
            }
        }
        public Tipiincassi TipoIncasso
        {
            get
            {
                return tipoincasso;
            }
            set
            {
                tipoincasso = value;
                OnPropertyChanged("TipoIncasso");
            }
        }
        public string CodiceLotteria
        {
            get
            {
                return codicelotteria;
            }
            set
            {
                codicelotteria = value;
                OnPropertyChanged("CodiceLotteria");
            }
        }
        public Parametritassasoggiorno ParametriTassaSoggiorno
        {
            get
            {
                return parametritassasoggiorno;
            }
            set
            {
                parametritassasoggiorno = value;
                OnPropertyChanged("ParametriTassaSoggiorno");
            }
        }
        public decimal? TassaSoggiorno
        {
            get
            {
                return tassasoggiorno;
            }
            set
            {
                tassasoggiorno = value;
                OnPropertyChanged("TassaSoggiorno");
            }
        }
        public bool swTassaSoggiorno
        {
            get
            {
                return swtassasoggiorno;
            }
            set
            {
                swtassasoggiorno = value;
                OnPropertyChanged("swTassaSoggiorno");
                // Totals are recomputed on every set, so TotaleSelezione follows the tax check box
                // at once. CalcolaTotali sums both charge lists, so both must hold collections
                // when this setter runs.
                CalcolaTotali();
            }
        }
        public ObservableCollection<Codiciiva> ListaCodiciIva
        {
            get
            {
                return listacodiciiva;
            }
            set
            {
                listacodiciiva = value;
                OnPropertyChanged("ListaCodiciIva");
            }
        }
        public ObservableCollection<ContiHotel> ListaConti
        {
            get
            {
                return listaconti;
            }
            set
            {
                listaconti = value;
                OnPropertyChanged("ListaConti");
            }
        }
        public string Avvertenze
        {
            get
            {
                return avvertenze;
            }
            set
            {
                avvertenze = value;
                OnPropertyChanged("Avvertenze");
            }
        }
        public Controlli.Grid GrigliaArrangiamenti
        {
            get
            {
                return grigliaarrangiamenti;
            }
            set
            {
                grigliaarrangiamenti = value;
                OnPropertyChanged("GrigliaArrangiamenti");
            }
        }
        public decimal ImportoIncasso
        {
            get
            {
                return importoincasso;
            }
            set
            {
                importoincasso= value;
                OnPropertyChanged("ImportoIncasso");
            }
        }
		public decimal? TotaleAddebiti
		{
			get
			{
				return totaleaddebiti;
			}
			set
			{
				totaleaddebiti=value;
				OnPropertyChanged("TotaleAddebiti");
			}
		}
		public decimal? TotaleArrangiamenti
		{
			get
			{
				return totalearrangiamenti;
			}
			set
			{
				totalearrangiamenti=value;
				OnPropertyChanged("TotaleArrangiamenti");
			}
		}
		public decimal? TotaleComplessivo
		{
			get
			{
				return totalecomplessivo;
			}
			set
			{
				totalecomplessivo=value;
				OnPropertyChanged("TotaleComplessivo");
			}
		}
		public decimal? TotaleSelezione
		{
			get
			{
				return totaleselezione;
			}
			set
			{
				totaleselezione=value;
				OnPropertyChanged("TotaleSelezione");
			}
		}
        public Visibility VisibilitaPacchetti
        {
            get
            {
                return visibilitapacchetti;
            }
            set
            {
                visibilitapacchetti = value;
                OnPropertyChanged("VisibilitaPacchetti");
            }
        }
        public ObservableCollection<Pacchetti> ListaPacchetti
        {
            get
            {
                return listapacchetti;
            }
            set
            {
                listapacchetti = value;
                OnPropertyChanged("ListaPacchetti");
            }
        }
        public Pacchetti PacchettoCorrente
        {
            get
            {
                return pacchettocorrente;
            }
            set
            {
                pacchettocorrente = value;
                OnPropertyChanged("PacchettoCorrente");
            }
        }
        public string MotivoCancellazione
        {
            get
            {
                return motivocancellazione;
            }
            set
            {
                motivocancellazione = value;
                OnPropertyChanged("MotivoCancellazione");
            }
        }
        public Servizi ServizioModifica
        {
            get
            {
                return serviziomodifica;
            }
            set
            {
                serviziomodifica = value;
                OnPropertyChanged("ServizioModifica");
            }
        }
        /// <summary>
        /// Filled once in the constructor from LibreriaHotelProvider.
        /// </summary>
        public bool swAbilitatoModificaPrezzi { get; set; }
        public bool swPdf
        {
            get
            {
                return swpdf;
            }
            set
            {
                swpdf = value;
                OnPropertyChanged("swPdf");
            }
        }
        public string EmailPdf
        {
            get
            {
                return emailpdf;
            }
            set
            {
                emailpdf = value;
                OnPropertyChanged("EmailPdf");
            }
        }
        /// <summary>
        /// The order of these steps matters. ListaStrutture must be loaded before StrutturaFiltro
        /// is set, and that setter calls CaricaDestinatari, which needs provider and
        /// DatiGeneraliHotel already assigned. The first structure is chosen first, and
        /// ListaStrutture[0] throws if the list is empty. It is then replaced by the globally
        /// current structure when that id is non-zero and present in the list.
        /// </summary>
        public AddebitiVVM(AddebitiProvider provider)
        {
            this.provider=provider;
            ListaAddebito=GestoreTabelle.GetTabelle("ADDEBITOHOTEL",OrdineTabelle.Nessuno);
            DatiGeneraliHotel=VarieHotel.GetObviTix();
            ListaStrutture=this.provider.CaricaStrutture();
            StrutturaFiltro=ListaStrutture[0];
            if(!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x=>x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) !=null) StrutturaFiltro=ListaStrutture.First(x=>x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            ListaServizi=this.provider.CaricaServizi();
            // Departments are copied into a new collection sorted by Descrizione. ListaReparti
            // starts empty and is filled later per service by CaricaRepartiServizio.
            ListaRepartiFiltro=new ObservableCollection<Reparti>(from Reparti o in this.provider.CaricaReparti() orderby o.Descrizione select o);
            ListaReparti=new ObservableCollection<Reparti>();
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
            ListaTipiIncasso=this.provider.CaricaTipiIncasso();
            ListaCodiciIva=this.provider.CaricaCodiciIva();
            swAbilitatoModificaPrezzi=LibreriaHotelProvider.VerificaAbilitazioneModificaPrezzi();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if(PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Loads every recipient of the structure valid at the hotel work date. Entities are the
        /// recipients with an empty Camera, sorted by description. The guest list, the current
        /// recipient and the charges are cleared so that nothing from the previous structure
        /// remains.
        /// </summary>
        internal void CaricaDestinatari()
        {
            ListaDestinatari=provider.CaricaDestinatari(StrutturaFiltro,DatiGeneraliHotel.DataLavoro);
            ListaEntita=new ObservableCollection<Destinatari>(from Destinatari a in ListaDestinatari where string.IsNullOrEmpty(a.Camera) orderby a.Descrizione select a);
            ListaOspiti=null;
            DestinatarioCorrente=null;
            ListaAddebiti=null;
        }
        /// <summary>
        /// Opens the page on a given room. The provider tells which structure owns the room. If it
        /// is not the current one, the matching structure is selected and recipients are reloaded
        /// before the room filter is set and its guests are loaded.
        /// </summary>
        public void AddebitiEsterno(string camerafiltro)
        {
            int idstruttura=provider.IdentificaStruttura(camerafiltro);
            if(idstruttura != StrutturaFiltro.Id)
            {
                StrutturaFiltro=ListaStrutture.FirstOrDefault(x=>x.Id == idstruttura);
                CaricaDestinatari();
            }
            CameraFiltro=camerafiltro;
            CaricaOspiti();
        }
        /// <summary>
        /// Builds the guest list for CameraFiltro and loads its charges. If the room has a parked
        /// account, Cancel leaves everything unchanged and Yes loads the parked guests from the
        /// provider and returns early, so the blocked-charges and mixed-booking warnings are
        /// skipped. No falls through to the normal lookup in ListaDestinatari.
        /// </summary>
        internal void CaricaOspiti()
        {
            // Clears the computed tax on every recipient so values from a previously shown room
            // cannot add into the new totals.
            foreach(Destinatari a in ListaDestinatari)
            {
                a.TassaSoggiornoDovuta=null;
                a.TassaSoggiornoResidua=null;
            }
            if(provider.VerificaParcheggio(CameraFiltro))
            {
                MessageBoxResult scelta=MessageBox.Show("Conto in parcheggio?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNoCancel,MessageBoxImage.Question,MessageBoxResult.Yes);
                if(scelta == MessageBoxResult.Cancel) return;
                if(scelta == MessageBoxResult.Yes)
                {
                    ListaOspiti=provider.CaricaOspitiParcheggio(CameraFiltro,DatiGeneraliHotel.DataLavoro);
                    if(ListaOspiti.Count() !=0)
                    {
                        DestinatarioCorrente=ListaOspiti.First();
                        // With separate accounts only the first guest's charges are shown.
                        // Otherwise a placeholder recipient described "TUTTI" is put at index 0
                        // and the charges of the whole room are merged. Later code recognises the
                        // placeholder by Id 0 and falls back to ListaOspiti[1], the first real
                        // guest.
                        if(DestinatarioCorrente.swContiSeparati)
                        {
                            OspiteFiltro=destinatariocorrente;
                            CaricaAddebiti(DestinatarioCorrente);
                        }
                        else
                        {
                            OspiteFiltro=new Destinatari() { Descrizione="TUTTI"};
                            ListaOspiti.Insert(0,OspiteFiltro);
                            CaricaAddebiti(ListaOspiti);
                        }
                    }
                    return;
                }
            }
            ListaOspiti=new ObservableCollection<Destinatari>(from Destinatari a in ListaDestinatari where a.Camera == CameraFiltro select a);
            if(ListaOspiti.Count() !=0)
            {
                DestinatarioCorrente=ListaOspiti.First();
                if(DestinatarioCorrente.swContiSeparati)
                {
                    OspiteFiltro=destinatariocorrente;
                    CaricaAddebiti(DestinatarioCorrente);
                }
                else
                {
                    OspiteFiltro=new Destinatari() { Descrizione="TUTTI"};
                    ListaOspiti.Insert(0,OspiteFiltro);
                    CaricaAddebiti(ListaOspiti);
                }
                // Checked on the first real guest after the charges are already loaded. The flag
                // only triggers a notice and does not stop anything.
                if(DestinatarioCorrente.swBloccoAddebiti.GetValueOrDefault())
                    MessageBox.Show("Attenzione per questo ospite risultano bloccati gli addebiti.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Information);
                // Compares the booking of each real guest with that of the first real guest. For
                // example, bookings 10, 10 and 12 give one mismatch, so the warning appears.
                if((from Destinatari a in ListaOspiti where a.Id != 0 && a.IdPrenotazione != ListaOspiti.Where(x=>x.Id != 0).First().IdPrenotazione select a).Count() != 0) MessageBox.Show("ATTENZIONE! Ospiti in camera appartenenti a prenotazioni diverse!",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Warning);
            }
        }
        /// <summary>
        /// Merges the charges of every real guest (Id not 0) in the list. The due tourist tax is
        /// computed per guest unless the guest has swNR or manual tax, or the structure's
        /// parameters mark the tax as complimentary. Any guest with unpaid receipts sets the
        /// warning text. The merged rows are then split by service type and ordered by service date
        /// and then Id.
        /// </summary>
        internal void CaricaAddebiti(ObservableCollection<Destinatari> listadestinatari)
        {
            foreach(Destinatari a in ListaDestinatari)
            {
                a.TassaSoggiornoDovuta=null;
                a.TassaSoggiornoResidua=null;
            }
            Avvertenze=string.Empty;
            ParametriTassaSoggiorno=LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
            foreach(Destinatari a in from Destinatari a in listadestinatari where a.Id != 0 select a)
            {
                ObservableCollection<Addebiti.Model.Addebiti> listaappoggio=provider.CaricaAddebiti(a.Id);
                // Concat builds a new collection each time, so the bound list is replaced rather
                // than changed in place.
                ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>(ListaAddebiti.Concat(listaappoggio));
                DateTime datapartenza=a.DataPartenza;
                if(!a.swNR && !a.swTassaSoggiornoManuale && (!ParametriTassaSoggiorno.swTassaSoggiornoOmaggio.HasValue || ParametriTassaSoggiorno.swTassaSoggiornoOmaggio == false)) a.TassaSoggiornoDovuta=VarieHotel.CalcoloTassaSoggiorno(ParametriTassaSoggiorno,a.DataArrivo,datapartenza,a.EsenzioneTassaSoggiorno,a.DecorrenzaEsenzioneTassaSoggiorno,a.DataPrenotazione);
                if(!provider.CaricaNonPagato(a.Id).IsNullOrZero()) Avvertenze="ATTENZIONE! Corrispettivi non pagati!";
            }
            ListaAddebitiSoggiorno=new ObservableCollection<Addebiti.Model.Addebiti>(from Addebiti.Model.Addebiti o in ListaAddebiti where o.Servizio.htlTipoServizio == "A" orderby o.DataErogazione,o.Id select o);
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>(from Addebiti.Model.Addebiti o in ListaAddebiti where o.Servizio.htlTipoServizio != "A" orderby o.DataErogazione,o.Id select o);
            // Enumerable.Sum over nullable decimals skips nulls and returns 0 when none have a
            // value. For example, residuals of null, 5.00 and 3.00 give 8.00.
            TassaSoggiorno=listadestinatari.Select(x=>x.TassaSoggiornoResidua).Sum();
            CalcolaTotali();
        }
        /// <summary>
        /// Single-recipient version of the loader. The provider returns that recipient's charges,
        /// which are then split by service type exactly as in the list version. The recipient's due
        /// tax becomes TassaSoggiorno directly, and it stays null when the exemption flags skip the
        /// calculation, because the loop above cleared it.
        /// </summary>
        internal void CaricaAddebiti(Destinatari destinatario)
        {
            foreach(Destinatari a in ListaDestinatari)
            {
                a.TassaSoggiornoDovuta=null;
                a.TassaSoggiornoResidua=null;
            }
            Avvertenze=string.Empty;
            ListaAddebiti=provider.CaricaAddebiti(destinatario.Id);
            if(!provider.CaricaNonPagato(destinatario.Id).IsNullOrZero()) Avvertenze="ATTENZIONE! Corrispettivi non pagati!";
            ListaAddebitiSoggiorno=new ObservableCollection<Addebiti.Model.Addebiti>(from Addebiti.Model.Addebiti o in ListaAddebiti where o.Servizio.htlTipoServizio == "A" orderby o.DataErogazione,o.Id select o);
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>(from Addebiti.Model.Addebiti o in ListaAddebiti where o.Servizio.htlTipoServizio != "A" orderby o.DataErogazione,o.Id select o);
            ParametriTassaSoggiorno=LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);
            DateTime datapartenza=destinatario.DataPartenza;
            if(!destinatario.swNR && !destinatario.swTassaSoggiornoManuale && (!ParametriTassaSoggiorno.swTassaSoggiornoOmaggio.HasValue || ParametriTassaSoggiorno.swTassaSoggiornoOmaggio == false)) destinatario.TassaSoggiornoDovuta=VarieHotel.CalcoloTassaSoggiorno(ParametriTassaSoggiorno,destinatario.DataArrivo,datapartenza,destinatario.EsenzioneTassaSoggiorno,destinatario.DecorrenzaEsenzioneTassaSoggiorno,destinatario.DataPrenotazione);
            TassaSoggiorno=destinatario.TassaSoggiornoDovuta;
            CalcolaTotali();
        }
        /// <summary>
        /// The four totals are nulled and then recomputed. TotaleComplessivo chains the tax,
        /// ListaAddebiti and ListaAddebitiSoggiorno through AggiungiValore. TotaleSelezione uses
        /// only rows with Selezione set, and the tax joins it only while swTassaSoggiorno is on.
        /// </summary>
        internal void CalcolaTotali()
        {
            TotaleAddebiti=null; TotaleArrangiamenti=null; TotaleComplessivo=null; TotaleSelezione=null;
            TotaleAddebiti=ListaAddebiti.Sum(x=>x.Totale);
            TotaleArrangiamenti=ListaAddebitiSoggiorno.Sum(x=>x.Totale);
            TotaleComplessivo=TassaSoggiorno.AggiungiValore(TotaleAddebiti);
            TotaleComplessivo=TotaleComplessivo.AggiungiValore(TotaleArrangiamenti);
            TotaleSelezione=((decimal?)ListaAddebiti.Where(s=>s.Selezione).Sum(x=>x.Totale)).AggiungiValore(ListaAddebitiSoggiorno.Where(s=>s.Selezione).Sum(x=>x.Totale));
            if(swTassaSoggiorno) TotaleSelezione=TotaleSelezione.AggiungiValore(TassaSoggiorno);
        }
        /// <summary>
        /// Runs only when at least one row of ListaAddebiti is selected and the current recipient
        /// is in house. The target code is the opposite of the first selected row's code: "C" gives
        /// "A", and any other code gives "C". The dialog receives this instance and reads
        /// AddebitoNuovo.
        /// </summary>
        internal void CambioAddebiti()
        {
            if(ListaAddebiti.Where(x=>x.Selezione).Count() == 0) return;
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(DestinatarioCorrente.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(ListaAddebiti.Where(x=>x.Selezione).First().Addebito == "C") AddebitoNuovo=ListaAddebito.First(x=>x.Codice == "A");
            else AddebitoNuovo=ListaAddebito.First(x=>x.Codice == "C");
            WPFAddebitiAddebito win=new WPFAddebitiAddebito(this);
            win.ShowDialog();
        }
        internal void CambiaAddebiti()
        {
            // Passes the whole ListaAddebiti, selected and unselected rows alike, together with
            // the new code to the provider.
            provider.CambiaAddebiti(ListaAddebiti,AddebitoNuovo.Codice);
        }
        /// <summary>
        /// An empty or null code selects every row, otherwise only rows with that code. It only
        /// adds to the selection and never clears it. Package rows are affected only while their
        /// grid is not collapsed. The tax is switched on when it is non-zero and either the code is
        /// not "C", or the recipient pays tax neither per account nor through the group leader.
        /// </summary>
        internal void SelezionaTutto(string addebito)
        {
            foreach(Addebiti.Model.Addebiti a in ListaAddebiti)
            {
                if(string.IsNullOrEmpty(addebito) || addebito==a.Addebito) a.Selezione=true;
            }
            if(GrigliaArrangiamenti.Visibility != Visibility.Collapsed)
            {
                foreach(Addebiti.Model.Addebiti a in ListaAddebitiSoggiorno)
                {
                    if(string.IsNullOrEmpty(addebito) || addebito == a.Addebito) a.Selezione=true;
                }
            }
            if(!TassaSoggiorno.IsNullOrZero() && ((addebito == "C" && !DestinatarioCorrente.swTassaSoggiornoPerConto && !DestinatarioCorrente.swTassaSoggiornoCapogruppo) || addebito != "C")) swTassaSoggiorno=true;
            CalcolaTotali();
        }
        internal void DeselezionaTutto()
        {
            foreach(Addebiti.Model.Addebiti a in ListaAddebiti)
            {
                a.Selezione=false;
            }
            if(GrigliaArrangiamenti.Visibility != Visibility.Collapsed)
            {
                foreach(Addebiti.Model.Addebiti a in ListaAddebitiSoggiorno)
                {
                    a.Selezione=false;
                }
            }
            // Unlike the select methods, this also clears the tax flag. Its setter already
            // recomputes, and CalcolaTotali then runs again.
            swTassaSoggiorno=false;
            CalcolaTotali();
        }
        /// <summary>
        /// Continues when the dialog result has a value, true or false, and a department was left
        /// in RepartoFiltro.
        /// </summary>
        internal void SelezionaReparto()
        {
            WPFAddebitiReparto win=new WPFAddebitiReparto(this);
            if(!win.ShowDialog().HasValue) return;
            if(RepartoFiltro == null) return;
            SelezionaAddebitiReparto();
        }
        /// <summary>
        /// Adds the rows of the chosen department to any existing selection and never deselects
        /// rows. The tax flag is always cleared. The filter reads the backing field, which holds
        /// the same value as RepartoFiltro.
        /// </summary>
        internal void SelezionaAddebitiReparto()
        {
            if(RepartoFiltro != null)
            {
                foreach(Addebiti.Model.Addebiti a in ListaAddebiti.Where(x=>x.IdReparto==repartofiltro.Id))
                {
                    a.Selezione=true;
                }
            }
            swTassaSoggiorno=false;
            CalcolaTotali();
        }
        /// <summary>
        /// The target guest is cleared first so the dialog starts empty. Something must be selected
        /// in either list and the current recipient must be in house before the transfer dialog
        /// opens.
        /// </summary>
        internal void PassaggiAddebiti()
        {
            OspitePassaggio=null;
            if(ListaAddebiti.Where(x=>x.Selezione).Count() == 0 && ListaAddebitiSoggiorno.Where(x=>x.Selezione).Count() == 0) return;
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(DestinatarioCorrente.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            WPFAddebitiPassaggi win=new WPFAddebitiPassaggi(this);
            win.ShowDialog();
        }
        /// <summary>
        /// Fills the guest list of the transfer target room. Parked guests are taken as the
        /// provider returns them. The normal room lookup leaves out the current recipient so
        /// charges cannot be moved onto their own owner. The first guest found is preselected.
        /// </summary>
        internal void CaricaOspitiPassaggi()
        {
            bool caricalista=false;
            if(provider.VerificaParcheggio(CameraPassaggio))
            {
                MessageBoxResult scelta=MessageBox.Show("Conto in parcheggio?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNoCancel,MessageBoxImage.Question,MessageBoxResult.Yes);
                if(scelta == MessageBoxResult.Cancel) return;
                if(scelta == MessageBoxResult.Yes)
                {
                    ListaOspitiPassaggi=provider.CaricaOspitiParcheggio(CameraPassaggio,DatiGeneraliHotel.DataLavoro);
                    caricalista=true;
                }
            }
            if(!caricalista) ListaOspitiPassaggi=new ObservableCollection<Destinatari>(from Destinatari a in ListaDestinatari where a.Camera == CameraPassaggio && (DestinatarioCorrente == null || a.Id !=DestinatarioCorrente.Id) select a);
            if(ListaOspitiPassaggi.Count() !=0) OspitePassaggio=ListaOspitiPassaggi.First();
        }
        internal void CaricaEntitaPassaggi()
        {
            // Entities are offered as targets, without the current recipient when there is one.
            ListaOspitiPassaggi=new ObservableCollection<Destinatari>(from Destinatari a in ListaEntita where DestinatarioCorrente ==null || a.Id != DestinatarioCorrente.Id select a);
            if(ListaOspitiPassaggi.Count() !=0) OspitePassaggio=ListaOspitiPassaggi.First();
        }
        /// <summary>
        /// Needs a selection in either list but does not check whether the current recipient is in
        /// house, unlike PassaggiAddebiti.
        /// </summary>
        internal void PassaggioEntitaAddebiti()
        {
            OspitePassaggio=null;
            if(ListaAddebiti.Where(x=>x.Selezione).Count() == 0 && ListaAddebitiSoggiorno.Where(x=>x.Selezione).Count() == 0) return;
            WPFAddebitiPassaggiEntita win=new WPFAddebitiPassaggiEntita(this);
            win.ShowDialog();
        }
        /// <summary>
        /// Checks that the target is in house and shows the transfer dialog, which can set
        /// MotivoCancellazione. The provider then moves the charges. Package rows are passed only
        /// when there is a current recipient. The logs are written after the move, one per selected
        /// row whose IdPrenotazioniComponenti differs from the target's Id. Finally the lists are
        /// emptied and reloaded.
        /// </summary>
        internal void PassaAddebiti()
        {
            if(OspitePassaggio == null) return;
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(OspitePassaggio.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            WPFAddebitiTrasferimento win=new WPFAddebitiTrasferimento(this);
            win.ShowDialog();
            provider.PassaAddebiti(ListaAddebiti,OspitePassaggio.Id);
            if(DestinatarioCorrente != null) provider.PassaAddebiti(ListaAddebitiSoggiorno,OspitePassaggio.Id);
            foreach(Addebiti.Model.Addebiti a in ListaAddebiti.Where(x=>x.Selezione && x.IdPrenotazioniComponenti!=OspitePassaggio.Id))
            {
                string stringa="Trasferimento addebito nr."+a.Id;
                if(a.Destinatario != null) stringa+=" camera "+a.Destinatario.Camera;
                stringa+=" del "+a.DataAddebito.Value.ToShortDateString();
                // The amount logged is (Valore minus Sconto) times Quantita. For example, 12.00,
                // 2.00 and 3 give 30.00. The "######.00" format has no mandatory integer digit, so
                // 0.5 is written as ".50", with the current culture's decimal separator.
                stringa+=" "+a.Servizio.Descrizione+" qtà "+a.Quantita.ToString("######.00").Trim()+" per un valore di "+((a.Valore-a.Sconto)*a.Quantita).ToString("######.00").Trim();
                stringa+=" all'ospite "+OspitePassaggio.Descrizione+" camera "+OspitePassaggio.Camera;
                stringa+=" per "+MotivoCancellazione;
                Varie.RegistraLogOperazione("addebiti",stringa);
            }
            if(DestinatarioCorrente != null)
            {
                foreach(Addebiti.Model.Addebiti a in ListaAddebitiSoggiorno.Where(x=>x.Selezione && x.IdPrenotazioniComponenti !=OspitePassaggio.Id))
                {
                    string stringa="Trasferimento addebito nr."+a.Id;
                    if(a.Destinatario != null) stringa+=" camera "+a.Destinatario.Camera;
                    stringa+=" del "+a.DataAddebito.Value.ToShortDateString();
                    stringa+=" "+a.Servizio.Descrizione+" qtà "+a.Quantita.ToString("######.00").Trim()+" per un valore di "+((a.Valore-a.Sconto)*a.Quantita).ToString("######.00").Trim();
                    stringa+=" all'ospite "+OspitePassaggio.Descrizione+" camera "+OspitePassaggio.Camera;
                    stringa+=" per "+MotivoCancellazione;
                    Varie.RegistraLogOperazione("addebiti",stringa);
                }
            }
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
            ListaAddebitiSoggiorno=new ObservableCollection<Addebiti.Model.Addebiti>();
            if(DestinatarioCorrente != null)
            {
                // Separate accounts or an entity reload only the current recipient. Otherwise each
                // real guest is reloaded in turn, and each call replaces ListaAddebiti.
                // CaricaOspiti then rebuilds the guest list and charges for CameraFiltro, asking
                // again about a parked account if the room has one.
                if(DestinatarioCorrente.swContiSeparati || ListaEntita.FirstOrDefault(x=>x.Id == DestinatarioCorrente.Id) != null)
                {
                    CaricaAddebiti(DestinatarioCorrente);
                }
                else
                {
                    foreach(Destinatari a in from Destinatari a in listaospiti where a.Id != 0 select a)
                    {
                        CaricaAddebiti(a);
                    }
                }
            }
            CaricaOspiti();
        }
        /// <summary>
        /// Same flow as PassaAddebiti, with no in-house check and no dialog. Both lists are always
        /// sent to the provider. The log says "Divisione" and carries no reason.
        /// DestinatarioCorrente is dereferenced during the reload, so a current recipient is
        /// needed.
        /// </summary>
        internal void DividiAddebiti()
        {
            if(OspitePassaggio == null) return;
            provider.DividiAddebiti(ListaAddebiti,OspitePassaggio.Id);
            provider.DividiAddebiti(ListaAddebitiSoggiorno,OspitePassaggio.Id);
            foreach(Addebiti.Model.Addebiti a in ListaAddebiti.Where(x=>x.Selezione && x.IdPrenotazioniComponenti!=OspitePassaggio.Id))
            {
                string stringa="Divisione addebito nr."+a.Id;
                if(a.Destinatario != null) stringa+=" camera "+a.Destinatario.Camera;
                stringa+=" del "+a.DataAddebito.Value.ToShortDateString();
                stringa+=" "+a.Servizio.Descrizione+" qtà "+a.Quantita.ToString("######.00").Trim()+" per un valore di "+((a.Valore-a.Sconto)*a.Quantita).ToString("######.00").Trim();
                stringa+=" con l'ospite "+OspitePassaggio.Descrizione+" camera "+OspitePassaggio.Camera;
                Varie.RegistraLogOperazione("addebiti",stringa);
            }
            foreach(Addebiti.Model.Addebiti a in ListaAddebitiSoggiorno.Where(x=>x.Selezione && x.IdPrenotazioniComponenti !=OspitePassaggio.Id))
            {
                string stringa="Divisione addebito nr."+a.Id;
                if(a.Destinatario != null) stringa+=" camera "+a.Destinatario.Camera;
                stringa+=" del "+a.DataAddebito.Value.ToShortDateString();
                stringa+=" "+a.Servizio.Descrizione+" qtà "+a.Quantita.ToString("######.00").Trim()+" per un valore di "+((a.Valore-a.Sconto)*a.Quantita).ToString("######.00").Trim();
                stringa+=" con l'ospite "+OspitePassaggio.Descrizione+" camera "+OspitePassaggio.Camera;
                Varie.RegistraLogOperazione("addebiti",stringa);
            }
            ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
            ListaAddebitiSoggiorno=new ObservableCollection<Addebiti.Model.Addebiti>();
            if(DestinatarioCorrente.swContiSeparati || ListaEntita.FirstOrDefault(x=>x.Id == DestinatarioCorrente.Id) != null)
            {
                CaricaAddebiti(DestinatarioCorrente);
            }
            else
            {
                foreach(Destinatari a in from Destinatari a in listaospiti where a.Id != 0 select a)
                {
                    CaricaAddebiti(a);
                }
            }
            CaricaOspiti();
        }
        /// <summary>
        /// The checks run in order. An out-of-production entity is refused, then the recipient must
        /// be in house. With nothing selected and no tax flag, all "C" rows are selected, which can
        /// also turn the tax on. If there is still nothing, the method returns. Any selected row
        /// with a code other than "C" blocks the payment. Tax charged to the group leader needs
        /// confirmation.
        /// </summary>
        internal void IncassoAddebiti(bool swstampafinestra)
        {
            if(DestinatarioCorrente.swEscludiProduzione)
            {
                MessageBox.Show("Impossibile emettere un conto per entità fuori produzione",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(DestinatarioCorrente.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(ListaAddebiti.Where(x=>x.Selezione).Count() == 0 && !swTassaSoggiorno && ListaAddebitiSoggiorno.Where(x=>x.Selezione).Count() == 0) SelezionaTutto("C");
            if(ListaAddebiti.Where(x=>x.Selezione).Count() == 0 && !swTassaSoggiorno && ListaAddebitiSoggiorno.Where(x=>x.Selezione).Count() == 0) return;
            if(ListaAddebiti.Where(x=>x.Selezione && x.Addebito != "C").Count() != 0 || ListaAddebitiSoggiorno.Where(x=>x.Selezione && x.Addebito != "C").Count() != 0)
            {
                MessageBox.Show("Impossibile incassare alcuni addebiti selezionati con questa funzione!",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(!TassaSoggiorno.IsNullOrZero() && swTassaSoggiorno && DestinatarioCorrente.swTassaSoggiornoCapogruppo)
            {
                if(MessageBox.Show("ATTENZIONE! Incasso tassa di soggiorno al capogruppo! Confermi lo stesso?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            if(!DestinatarioCorrente.IdPrenotazione.IsNullOrZero())
            {
                // A booking lock held by this same user asks the user to close the booking first.
                // A lock held by someone else shows the lock details. Both cases stop the payment.
                StatoLock statolock=Lock.IsLocked("Prenotazioni",DestinatarioCorrente.IdPrenotazione);
                if(statolock == StatoLock.Bloccato || statolock == StatoLock.BloccatoStessoUtente)
                {
                    if(statolock == StatoLock.BloccatoStessoUtente) MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK);
                    else MessageBox.Show(Lock.InfoLock(),InfoGlobali.TitoloMessaggio,MessageBoxButton.OK);
                    return;
                }
            }
            // The amount shown in the payment window is the sum of the selected rows of both lists
            // plus the tax when flagged. For example, 40.00 plus 60.00 plus a 4.00 tax gives
            // 104.00.
            ImportoIncasso=ListaAddebiti.Where(x=>x.Selezione).Select(s=>s.Totale).Sum();
            ImportoIncasso=ImportoIncasso+ListaAddebitiSoggiorno.Where(x=>x.Selezione).Select(s=>s.Totale).Sum();
            if(swTassaSoggiorno) ImportoIncasso=ImportoIncasso+TassaSoggiorno.Value;
            WPFAddebitiIncasso win=new WPFAddebitiIncasso(this,swstampafinestra);
            win.ShowDialog();
        }
        /// <summary>
        /// The work date is refreshed from ObviTix before filtering. Offered services must belong
        /// to the structure's company and have no end date, or an end date not before the work
        /// date. The management page is pushed only when it is not already on top. The new charge
        /// is dated on the work date with quantity 1 and code "C", or "A" for a full-credit
        /// recipient.
        /// </summary>
        internal void NuovoAddebito()
        {
            if(DestinatarioCorrente == null)
            {
                MessageBox.Show("Selezionare un destinatario per l'addebito",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(DestinatarioCorrente.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            ControlloAddebito=false;
            DatiGeneraliHotel.DataLavoro=VarieHotel.GetObviTix().DataLavoro;
            AddebitoOriginale=null;
            ListaServiziUtilizzabili=new ObservableCollection<Servizi>(ListaServizi.Where(x=>x.IdAziende == StrutturaFiltro.IdAzienda && (x.DataFineUtilizzo.IsNullOrZero() || x.DataFineUtilizzo >= DatiGeneraliHotel.DataLavoro)));
            ListaPacchetti=provider.GetCaricaPacchetti(StrutturaFiltro.IdAzienda.Value);
            VisibilitaPacchetti=Visibility.Hidden;
            if(ListaPacchetti.Count() != 0) VisibilitaPacchetti=Visibility.Visible;
            if(!(ListaUC.Peek() is UCAddebitiGestione)) InfoPage.CambiaPage<UCAddebitiGestione>(ListaUC,this);
            AddebitoCorrente=new Addebiti.Model.Addebiti();
            AddebitoCorrente.DataAddebito=DatiGeneraliHotel.DataLavoro;
            AddebitoCorrente.DataErogazione=DatiGeneraliHotel.DataLavoro;
            AddebitoCorrente.Destinatario=DestinatarioCorrente;
            AddebitoCorrente.Addebito="C";
            if(destinatariocorrente.swFullCredit) AddebitoCorrente.Addebito="A";
            AddebitoCorrente.Quantita=1;
            swModifica=true;
            UserControl.cmbServizi.Focus();
        }
        /// <summary>
        /// The recipient must be in house, and charges coming from a booking need confirmation. All
        /// services are offered with no date filter, so a service already past its end date can
        /// still be shown. ServizioModifica marks the current service so that CaricaRepartiServizio
        /// keeps its department, and the Clone serves as the before-image for the log.
        /// </summary>
        internal void ModificaAddebito(Addebiti.Model.Addebiti addebito)
        {
            if(!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(DestinatarioCorrente.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            if(addebito.IdPrenotazioniAddebiti.HasValue)
            {
                if(MessageBox.Show("ATTENZIONE! Addebito inserito in prenotazione! Confermi la modifica?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            ControlloAddebito=false;
            ListaServiziUtilizzabili=new ObservableCollection<Servizi>(ListaServizi);
            InfoPage.CambiaPage<UCAddebitiGestione>(ListaUC,this);
            AddebitoCorrente=addebito;
            ServizioModifica=addebito.Servizio;
            AddebitoOriginale=addebito.Clone() as Addebiti.Model.Addebiti;
            swModifica=true;
            UserControl.cmbServizi.Focus();
        }
        /// <summary>
        /// Fields are validated in order: recipient, service, department, then a quantity other
        /// than 0. A complimentary charge needs a value, and Sconto is then set equal to it, so the
        /// net amount is zero. The row is saved and added to ListaAddebiti if it is not already
        /// there. Returns false on the first missing field and true after saving.
        /// </summary>
        internal bool AggiornaAddebito()
        {
            if(AddebitoCorrente.Destinatario == null)
            {
                MessageBox.Show("Manca destinatario servizio",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return false;
            }
            if(AddebitoCorrente.Servizio == null)
            {
                MessageBox.Show("Manca il servizio",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return false;
            }
            if(AddebitoCorrente.Reparto == null)
            {
                MessageBox.Show("Manca il reparto",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return false;
            }
            if(AddebitoCorrente.Quantita == 0)
            {
                MessageBox.Show("Manca la quantità",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return false;
            }
            if(AddebitoCorrente.swOmaggio.GetValueOrDefault())
            {
                if(AddebitoCorrente.Valore.IsNullOrZero())
                {
                    MessageBox.Show("Manca il valore dell'omaggio",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                    return false;
                }
                AddebitoCorrente.Sconto=AddebitoCorrente.Valore;
            }
            // The description is the service code, three spaces and the service description, the
            // same layout AggiungiPacchetto uses.
            if(AddebitoCorrente.Servizio != null) AddebitoCorrente.DescrizioneServizio=AddebitoCorrente.Servizio.Codice+"   "+AddebitoCorrente.Servizio.Descrizione;
            provider.AggiornaAddebito(AddebitoCorrente);
            if(ListaAddebiti.IndexOf(AddebitoCorrente) < 0) ListaAddebiti.Add(AddebitoCorrente);
            swModifica=false;
            // A log is written only for a charge that already had an Id and whose quantity, value
            // or service changed. The modal window asks for the reason that ends the log line.
            if(AddebitoOriginale != null && AddebitoOriginale.Id != 0 && (AddebitoOriginale.Quantita != AddebitoCorrente.Quantita || AddebitoOriginale.Valore != AddebitoCorrente.Valore || AddebitoOriginale.IdServizi != AddebitoCorrente.IdServizi))
            {
                WPFAddebitiModifica win=new WPFAddebitiModifica();
                win.ShowDialog();
                string stringa="Modifica addebito nr."+AddebitoOriginale.Id;
                if(AddebitoCorrente.Destinatario != null) stringa+=" camera "+AddebitoCorrente.Destinatario.Camera;
                stringa+=" del "+AddebitoOriginale.DataAddebito.Value.ToShortDateString();
                stringa+=" "+AddebitoOriginale.Servizio.Descrizione+" qtà "+AddebitoOriginale.Quantita.ToString("######.00").Trim()+" per un valore di "+((AddebitoOriginale.Valore-AddebitoOriginale.Sconto)*AddebitoOriginale.Quantita).ToString("######.00").Trim()+" del reparto "+AddebitoOriginale.Reparto.Descrizione;
                stringa+=" con "+AddebitoCorrente.Servizio.Descrizione+" qtà "+AddebitoCorrente.Quantita.ToString("######.00").Trim()+" per un valore di "+((AddebitoCorrente.Valore-AddebitoCorrente.Sconto)*AddebitoCorrente.Quantita).ToString("######.00").Trim()+" nel reparto "+AddebitoCorrente.Reparto.Descrizione;
                if(!string.IsNullOrEmpty(AddebitoOriginale.Buono)) stringa+=" buono: "+AddebitoOriginale.Buono;
                if(!string.IsNullOrEmpty(win.Motivo)) stringa+=" per "+win.Motivo;
                Varie.RegistraLogOperazione("addebiti",stringa);
            }
            AddebitoCorrente=null;
            InfoPage.CambiaPage<UCAddebiti>(ListaUC,this);
            return true;
        }
        /// <summary>
        /// The management page is shown under the dialog and the reason is preset before opening.
        /// The dialog receives the rows to delete together with this instance, and afterwards the
        /// edit state is cleared and the list page comes back.
        /// </summary>
        internal void CancellaAddebito(ObservableCollection<Addebiti.Model.Addebiti> lista)
        {
            InfoPage.CambiaPage<UCAddebitiGestione>(ListaUC,this);
            MotivoCancellazione="contestazione del cliente";
            WPFAddebitiCancellazione win=new WPFAddebitiCancellazione(this,lista);
            win.ShowDialog();
            swModifica=false;
            AddebitoCorrente=null;
            InfoPage.CambiaPage<UCAddebiti>(ListaUC,this);
        }
        /// <summary>
        /// Deletes one row through the provider. A log line is written only when the row had an Id,
        /// meaning it had been saved. The row is then removed from ListaAddebiti if it is there,
        /// and a row from ListaAddebitiSoggiorno stays in that list.
        /// </summary>
        internal void CancellazioneAddebito(Addebiti.Model.Addebiti itemdacanc)
        {
            AddebitoOriginale=itemdacanc;
            provider.CancellaAddebito(itemdacanc);
            if(itemdacanc.Id != 0)
            {
                string stringa="Cancellazione addebito nr."+AddebitoOriginale.Id;
                stringa+=" inserito da "+AddebitoOriginale.Utente;
                if(itemdacanc.Destinatario != null) stringa+=" camera "+itemdacanc.Destinatario.Camera;
                stringa+=" del "+AddebitoOriginale.DataAddebito.Value.ToShortDateString();
                stringa+=" "+AddebitoOriginale.Servizio.Descrizione+" qtà "+AddebitoOriginale.Quantita.ToString("######.00").Trim()+" per un valore di "+((AddebitoOriginale.Valore-AddebitoOriginale.Sconto)*AddebitoOriginale.Quantita).ToString("######.00").Trim()+" dal reparto "+AddebitoOriginale.Reparto.Descrizione;
                if(!string.IsNullOrEmpty(AddebitoOriginale.Buono)) stringa+=" buono: "+AddebitoOriginale.Buono;
                if(!string.IsNullOrWhiteSpace(MotivoCancellazione)) stringa+=" per "+MotivoCancellazione;
                Varie.RegistraLogOperazione("addebiti",stringa);
            }
            if(ListaAddebiti.IndexOf(itemdacanc) >= 0) ListaAddebiti.Remove(itemdacanc);
        }
        /// <summary>
        /// Rebuilds the departments allowed for the chosen service and picks one. Services of type
        /// "A" always get the first department with TipoProduzione 1. Other services list the
        /// departments linked for the recipient's structure, and an empty list leaves the charge
        /// with no department.
        /// </summary>
        internal void CaricaRepartiServizio(Servizi servizio)
        {
            if(AddebitoCorrente == null) return;
            ListaReparti=new ObservableCollection<Reparti>();
            if(servizio.htlTipoServizio == "A")
            {
                AddebitoCorrente.Reparto=ListaRepartiFiltro.First(x=>x.TipoProduzione == 1);
                ListaReparti.Add(AddebitoCorrente.Reparto);
            }
            else
            {
                foreach(Model.Servizireparti item in servizio.Reparti)
                {
                    if(item.IdStrutturaRicettiva == AddebitoCorrente.Destinatario.IdStruttura) ListaReparti.Add(ListaRepartiFiltro.First(x=>x.Id == item.IdReparto));
                }
                if(ListaReparti.Count() == 0)
                {
                    AddebitoCorrente.Reparto=null;
                }
                else if(servizio == ServizioModifica)
                {
                    // For the service being edited, a remembered previous department is restored
                    // when the charge already has a department, or when that department is in the
                    // list. Otherwise an empty department takes the first one available.
                    if(AddebitoCorrente.Reparto == null && (RepartoPrecedente == null || ListaReparti.FirstOrDefault(x=>x.Id == RepartoPrecedente.Id) == null)) AddebitoCorrente.Reparto=ListaReparti.FirstOrDefault();
                    else if(RepartoPrecedente != null) AddebitoCorrente.Reparto=RepartoPrecedente;
                }
                else
                {
                    // A newly chosen service takes its first department, and the department combo
                    // is enabled only when there is a choice. The list price is applied when the
                    // value is still 0, or when the service differs from the previous one, so
                    // re-selecting the same service keeps a typed price.
                    ServizioModifica=servizio;
                    Reparti reparto=ListaReparti[0];
                    AddebitoCorrente.Reparto=reparto;
                    if(ListaReparti.Count() > 1) UserControl.cmbReparto.IsEnabled=true;
                    else UserControl.cmbReparto.IsEnabled=false;
                    if(!AddebitoCorrente.Servizio.Reparti.First(x=>x.IdReparto == reparto.Id && x.IdStrutturaRicettiva == StrutturaFiltro.Id).Prezzo.IsNullOrZero())
                    {
                        if(AddebitoCorrente.Valore != 0)
                        {
                            if(ServizioPrecedente != servizio) ApplicaPrezzo(reparto);
                        }
                        else
                        {
                            ApplicaPrezzo(reparto);
                        }
                    }
                    ServizioPrecedente=servizio;
                }
            }
        }
        /// <summary>
        /// Price of the current service for that department in the current structure. First throws
        /// if no such pairing exists.
        /// </summary>
        void ApplicaPrezzo(Reparti reparto)
        {
            AddebitoCorrente.Valore=AddebitoCorrente.Servizio.Reparti.First(x=>x.IdReparto == reparto.Id && x.IdStrutturaRicettiva == StrutturaFiltro.Id).Prezzo.Value;
        }
        /// <summary>
        /// Only a department with a non-zero price for the service changes the value. The price is
        /// applied when the value is 0, or when the department differs from the previous one. The
        /// department is remembered in every case.
        /// </summary>
        internal void CambioReparto(Reparti reparto)
        {
            if(AddebitoCorrente == null || AddebitoCorrente.Servizio == null) return;
            Model.Servizireparti servizioreparto=AddebitoCorrente.Servizio.Reparti.FirstOrDefault(x=>x.IdReparto == reparto.Id);
            if(servizioreparto != null && !servizioreparto.Prezzo.IsNullOrZero())
            {
                if(AddebitoCorrente.Valore != 0)
                {
                    if(RepartoPrecedente != reparto) ApplicaPrezzo(reparto);
                }
                else
                {
                    ApplicaPrezzo(reparto);
                }
            }
            RepartoPrecedente=reparto;
        }
        internal void EsciPageGestione()
        {
            InfoPage.CambiaPage<UCAddebiti>(ListaUC,this);
        }
        internal void IncassaAddebiti(bool swstampafinestra)
        {
            // Sections other than 9 must not exceed ContoSezionaleMax when that limit is set. With
            // a maximum of 3, section 5 is refused, while section 9 always passes.
            if(Sezionale != 9 && DatiGeneraliHotel.ContoSezionaleMax.HasValue && Sezionale > DatiGeneraliHotel.ContoSezionaleMax)
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            // Section 9 forces window printing and asks for confirmation when the tax is included.
            // Any other section needs a print type other than "FT".
            if(Sezionale == 9)
            {
                swstampafinestra=true;
                if(!TassaSoggiorno.IsNullOrZero() && swTassaSoggiorno)
                {
                    if(MessageBox.Show("ATTENZIONE! Incasso tassa di soggiorno! Confermi?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Warning,MessageBoxResult.No) == MessageBoxResult.No) return;
                }
            }
            else
            {
                if(StrutturaFiltro.TipoStampaCorrispettivi == "FT")
                {
                    MessageBox.Show("ATTENZIONE! Manca il registratore di cassa!",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                    return;
                }
            }
            // A holder is set only when no entity is filtered. The "TUTTI" placeholder is replaced
            // by ListaOspiti[1], the first real guest.
            Destinatari intestatario=null;
            if(EntitaFiltro == null)
            {
                if(OspiteFiltro != null)
                {
                    if(OspiteFiltro.Id == 0) intestatario=ListaOspiti[1];
                    else intestatario=OspiteFiltro;
                }
            }
            // A PDF needs both an email address and a holder. Either failure clears swPdf and ends
            // the method, because the whole document is built only in the final else branch.
            if(swPdf && string.IsNullOrEmpty(EmailPdf))
            {
                MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un'indirizzo E-mail",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                swPdf=false;
            }
            else if(swPdf && intestatario == null)
            {
                MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un intestatario conto",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                swPdf=false;
            }
            else
            {
                DatiGeneraliHotel.DataLavoro=VarieHotel.GetObviTix().DataLavoro;
                Servizi dgristoservizio=provider.CaricaServiziDGRisto();
                Model.Cassa cassacorrente=new Model.Cassa();
                cassacorrente.DataDocumento=DatiGeneraliHotel.DataLavoro;
                // Outside section 9, when the current day is later than the work date, the user
                // may move the document date to the current day.
                if(Sezionale != 9 && DateTime.Now.Date > DatiGeneraliHotel.DataLavoro)
                {
                    if(MessageBox.Show("Adeguo la data del documento al "+DateTime.Now.Date.ToShortDateString()+"?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.Yes) == MessageBoxResult.Yes) cassacorrente.DataDocumento=DateTime.Now.Date;
                }
                cassacorrente.TipoDocumento="RF";
                cassacorrente.Sezionale=Sezionale;
                cassacorrente.NumeroCassa=NumeroCassa;
                cassacorrente.CodiceLotteria=CodiceLotteria;
                cassacorrente.IdStrutturaRicettiva=StrutturaFiltro.Id;
                Anagrafica anagraficaentita=null;
                // Under licence "84", an entity with an anagraphic record becomes the holder.
                if(InfoGlobali.LicenzaUso == "84")
                {
                    if(EntitaFiltro != null && EntitaFiltro.IdAnagrafica.HasValue)
                    {
                        anagraficaentita=GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EntitaFiltro.IdAnagrafica.Value);
                        intestatario=EntitaFiltro;
                    }
                }
                // Stores the structure globally, so the next AddebitiVVM constructor selects it
                // first.
                InfoGlobali.IdStrutturaRicettivaCorrente=StrutturaFiltro.Id;
                if(!string.IsNullOrEmpty(CameraFiltro)) cassacorrente.Camera=CameraFiltro;
                cassacorrente.TipoCalcolo="P";
                cassacorrente.Provenienza="O";
                cassacorrente.ListaDettaglio=new ObservableCollection<Cassadettaglio>();
                cassacorrente.TotaleComplessivo=0m;
                cassacorrente.Addebito="C";
                cassacorrente.ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
                cassacorrente.ListaIncassi=new ObservableCollection<Cassaincassi>();
                cassacorrente.Destinatario=intestatario;
                if(intestatario != null)
                {
                    cassacorrente.IdAnagraficaIntestatario=intestatario.IdAnagrafica;
                    cassacorrente.Intestatario=GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(cassacorrente.IdAnagraficaIntestatario.Value);
                }
                // Package rows come before the other rows. For each row, TotaleComplessivo adds
                // TotaleStampa, Sconto adds the difference between TotaleStampa and Totale, and
                // TotaleDocumento is recomputed. For example, TotaleStampa 50 and Totale 45 add a
                // discount of 5.
                ObservableCollection<Addebiti.Model.Addebiti> listaaddebitistampa=new ObservableCollection<Addebiti.Model.Addebiti>(from Addebiti.Model.Addebiti s in ListaAddebitiSoggiorno where s.Selezione select s);
                listaaddebitistampa=new ObservableCollection<Addebiti.Model.Addebiti>(listaaddebitistampa.Concat(from Addebiti.Model.Addebiti s in ListaAddebiti where s.Selezione select s));
                foreach(Addebiti.Model.Addebiti addebito in listaaddebitistampa)
                {
                    cassacorrente.TotaleComplessivo=cassacorrente.TotaleComplessivo+addebito.TotaleStampa;
                    decimal addebitoscontato=addebito.TotaleStampa-addebito.Totale;
                    cassacorrente.Sconto=cassacorrente.Sconto.AggiungiValore(addebitoscontato);
                    cassacorrente.TotaleDocumento=cassacorrente.TotaleComplessivo.SottraiValore(cassacorrente.Sconto);
                    cassacorrente.ListaAddebiti.Add(addebito);
                    // Detail lines are grouped by service, department and net unit value, which is
                    // Valore minus Sconto plus ScontoEvidenziato. For example, 20, 3 and 3 give
                    // 20. Complimentary rows are grouped by service, department and ImportoOmaggio
                    // equal to Valore.
                    decimal valoreunitarionettonetto=addebito.Valore-addebito.Sconto+Convert.ToDecimal(addebito.ScontoEvidenziato);
                    Cassadettaglio record;
                    if(addebito.swOmaggio == null || addebito.swOmaggio == false)
                        record=cassacorrente.ListaDettaglio.FirstOrDefault(x=>x.IdServizi == addebito.IdServizi && x.IdReparto==addebito.IdReparto && x.ValoreUnitario == valoreunitarionettonetto);
                    else
                        record=cassacorrente.ListaDettaglio.FirstOrDefault(x=>x.IdServizi == addebito.IdServizi && x.IdReparto == addebito.IdReparto && x.ImportoOmaggio == addebito.Valore);
                    // When a restaurant service exists, non-complimentary food rows coming from a
                    // point are merged into one line per point. The line has quantity 1 and a unit
                    // value equal to the running sum, so rows of 30 and 20 become one line of 50.
                    if(dgristoservizio != null && addebito.IdGestionePuntiAddebito!=null && addebito.swGruppoMerceologicoFood == true  && addebito.swOmaggio != null && addebito.swOmaggio == false)
                    {
                        record=cassacorrente.ListaDettaglio.FirstOrDefault(x=>x.IdServizi==dgristoservizio.Id && x.IdGestionePuntiAddebito==addebito.IdGestionePuntiAddebito);
                        if(record == null)
                        {
                            record=new Cassadettaglio();
                            record.Descrizione=dgristoservizio.Descrizione;
                            record.IdServizi=dgristoservizio.Id;
                            record.IdGestionePuntiAddebito=addebito.IdGestionePuntiAddebito;
                            record.IdReparto=addebito.IdReparto;
                            record.CodiceIva=VarieHotel.CodiceIvaServizio(addebito.Servizio.CodiceIva,addebito.Servizio.swCodiceIvaServiziAlberghieri,DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                            cassacorrente.ListaDettaglio.Add(record);
                            record.Quantita=1;
                            record.Valore=0m;
                        }
                        record.Valore+=addebito.TotaleStampa;
                        record.ValoreUnitario=record.Valore;
                    }
                    else
                    {
                        // For other rows the quantity accumulates. A complimentary row sets
                        // ImportoOmaggio, replacing any earlier value, while a paid row adds
                        // TotaleStampa to the line value. A variable description takes precedence
                        // over the service description.
                        if(record == null)
                        {
                            record=new Cassadettaglio();
                            record.Descrizione=addebito.Servizio.Descrizione;
                            if(!string.IsNullOrEmpty(addebito.DescrizioneVariabile)) record.Descrizione=addebito.DescrizioneVariabile;
                            record.IdServizi=addebito.IdServizi;
                            record.IdReparto=addebito.IdReparto;
                            record.ValoreUnitario=valoreunitarionettonetto;
                            record.CodiceIva=VarieHotel.CodiceIvaServizio(addebito.Servizio.CodiceIva,addebito.Servizio.swCodiceIvaServiziAlberghieri,DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                            cassacorrente.ListaDettaglio.Add(record);
                            record.Quantita=0.0m;
                            record.Valore=0.0m;
                        }
                        record.Quantita+=addebito.Quantita;
                        if(addebito.swOmaggio == true) record.ImportoOmaggio=addebito.Valore;
                        else record.Valore+=addebito.TotaleStampa;
                    }
                }
                // VAT buckets are kept per code, with paid and complimentary amounts apart. Paid
                // buckets take the line value, and complimentary buckets take ImportoOmaggio times
                // quantity, so 10 times 3 gives 30.
                foreach(Cassadettaglio record in cassacorrente.ListaDettaglio)
                {
                    if(!record.Valore.IsNullOrZero())
                    {
                        Cassaiva cassaiva=cassacorrente.ListaIva.FirstOrDefault(x=>x.CodiceIva == record.CodiceIva && x.swOmaggio==false);
                        if(cassaiva == null)
                        {
                            cassaiva=new Cassaiva();
                            cassaiva.CodiceIva=record.CodiceIva;
                            cassaiva.Codiva=ListaCodiciIva.First(x=>x.Codice == record.CodiceIva);
                            cassacorrente.ListaIva.Add(cassaiva);
                        }
                        cassaiva.Imponibile=cassaiva.Imponibile+record.Valore.Value;
                    }
                    if(!record.ImportoOmaggio.IsNullOrZero())
                    {
                        Cassaiva cassaiva=cassacorrente.ListaIva.FirstOrDefault(x=>x.CodiceIva == record.CodiceIva && x.swOmaggio==true);
                        if(cassaiva == null)
                        {
                            cassaiva=new Cassaiva();
                            cassaiva.CodiceIva=record.CodiceIva;
                            cassaiva.swOmaggio=true;
                            cassaiva.Codiva=ListaCodiciIva.First(x=>x.Codice == record.CodiceIva);
                            cassacorrente.ListaIva.Add(cassaiva);
                        }
                        cassaiva.Imponibile+=(record.ImportoOmaggio.ToDecimal()*record.Quantita.ToDecimal());
                    }
                }
                // With the flag on, a non-zero tax is added to the totals and TotaleDocumento is
                // set equal to TotaleComplessivo. The tax's VAT code bucket is created if missing
                // and receives the tax amount.
                if(swTassaSoggiorno)
                {
                    if(!TassaSoggiorno.IsNullOrZero())
                    {
                        cassacorrente.TassaSoggiorno=cassacorrente.TassaSoggiorno.AggiungiValore(TassaSoggiorno);
                        cassacorrente.TotaleComplessivo=cassacorrente.TotaleComplessivo.AggiungiValore(TassaSoggiorno);
                        cassacorrente.TotaleDocumento=cassacorrente.TotaleComplessivo;
                    }
                    Cassaiva cassaiva=cassacorrente.ListaIva.FirstOrDefault(x=>x.CodiceIva == StrutturaFiltro.CodiceIvaTassaSoggiorno);
                    if(cassaiva == null)
                    {
                        cassaiva=new Cassaiva();
                        cassaiva.CodiceIva=StrutturaFiltro.CodiceIvaTassaSoggiorno;
                        cassaiva.Codiva=ListaCodiciIva.First(x=>x.Codice == StrutturaFiltro.CodiceIvaTassaSoggiorno);
                        cassacorrente.ListaIva.Add(cassaiva);
                    }
                    cassaiva.Imponibile=cassaiva.Imponibile+cassacorrente.TassaSoggiorno.Value;
                }
                // The whole discount is taken from the bucket of the tax VAT code, or from the
                // first bucket when that one is absent.
                if(!cassacorrente.Sconto.IsNullOrZero())
                {
                    Cassaiva cassaiva=cassacorrente.ListaIva.FirstOrDefault(x=>x.CodiceIva == StrutturaFiltro.CodiceIvaTassaSoggiorno);
                    if(cassaiva == null) cassaiva=cassacorrente.ListaIva[0];
                    cassaiva.Imponibile=cassaiva.Imponibile-cassacorrente.Sconto.Value;
                }
                cassacorrente.NettoAPagare=cassacorrente.TotaleDocumento;
                // Bucket amounts are gross up to this point, and tax is extracted from them. At 10
                // percent, 110.00 divided by 1.10 and multiplied by 100 gives 10000, which is
                // rounded and divided by 100, leaving a net of 100.00 and a tax of 10.00.
                // Zero-rate buckets keep their amount and have a null tax.
                foreach(Cassaiva cassaiva in cassacorrente.ListaIva)
                {
                    cassaiva.Imposta=null;
                    if(!cassaiva.Codiva.Aliquota.IsNullOrZero())
                    {
                        decimal basedicalcolo=1+(cassaiva.Codiva.Aliquota.Value/100);
                        decimal ivacalcolata=(cassaiva.Imponibile/basedicalcolo)*100;
                        ivacalcolata=Convert.ToDecimal(FunzioniNumeriche.Arrotonda(ivacalcolata,0));
                        ivacalcolata=ivacalcolata/100;
                        cassaiva.Imposta=cassaiva.Imponibile-ivacalcolata;
                        cassaiva.Imponibile=ivacalcolata;
                    }
                }
                // The whole document total becomes a single payment of the chosen type.
                Cassaincassi singoloincasso=new Cassaincassi();
                singoloincasso.IdTipoIncasso=TipoIncasso.Id;
                singoloincasso.TipoIncasso=ListaTipiIncasso.First(z=>z.Id==TipoIncasso.Id);
                singoloincasso.Valore=cassacorrente.TotaleDocumento.Value;
                cassacorrente.ListaIncassi.Add(singoloincasso);
                // When module 65 is active, the document is unnumbered and not deferred, and a
                // payment is in cash, the cash amount goes to GestioneCassaAutomatica. A refusal
                // ends the method before any number is taken.
                if(Varie.controlloattivazionemodulo(65,DateTime.Today)==true && cassacorrente.NumeroDocumento==0 && (cassacorrente.swDifferito==null || cassacorrente.swDifferito==false) && cassacorrente.ListaIncassi.FirstOrDefault(x=>x.TipoIncasso.swContanti==true)!=null)
                {
                    decimal saldocassa=cassacorrente.ListaIncassi.FirstOrDefault(x=>x.TipoIncasso.swContanti==true).Valore;
                    if(!GestioneCassaAutomatica.EffettuaPagamento(saldocassa)) return;
                }
                bool continua=true;
                // A number is taken from the CASSA counter for the year and section, then checked.
                // "D" (duplicate) stops the payment, and "S" (a previous number is missing) asks
                // whether to go on. On a stop, ScalaNumerazione receives the number before the
                // method returns.
                int numerazioneiniziale=Varie.GetNumerazione("CASSA",StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,DatiGeneraliHotel.DataLavoro.Year,(int)cassacorrente.Sezionale,VarieHotel.TipoDocumento(cassacorrente.TipoDocumento,DatiGeneraliHotel.swNumerazioneNC),true);
                switch(LibreriaHotelProvider.ControlloNumerazione(StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,DatiGeneraliHotel.DataLavoro.Year,cassacorrente.Sezionale,cassacorrente.TipoDocumento,numerazioneiniziale,DatiGeneraliHotel.swNumerazioneNC))
                {
                    case "D":
                        MessageBox.Show("Errore nella numerazione del documento: "+cassacorrente.TipoDocumento+" "+numerazioneiniziale+" duplicato",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                        continua=false;
                        break;
                    case "S":
                        if(MessageBox.Show("Errore nella numerazione del documento: "+cassacorrente.TipoDocumento+" "+numerazioneiniziale+" manca precedente! Continuo?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Error,MessageBoxResult.No) == MessageBoxResult.No) continua=false;
                        break;
                }
                if(!continua)
                {
                    Varie.ScalaNumerazione("CASSA",StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,DatiGeneraliHotel.DataLavoro.Year,(int)cassacorrente.Sezionale,cassacorrente.TipoDocumento,numerazioneiniziale);
                    return;
                }
                cassacorrente.NumeroDocumento=numerazioneiniziale;
                ListaConti=new ObservableCollection<ContiHotel>();
                ContiHotel conto=new ContiHotel();
                string suffisso=string.Empty;
                // FormaNumeroDocumento returns the suffix through ref. IntestaDocumento then
                // builds a fresh page that copies only the header text.
                conto.IntestazioneDocumento=conto.IntestazioneDocumento+"Ricevuta fiscale nr. "+VarieHotel.FormaNumeroDocumento(StrutturaFiltro.Id,cassacorrente.NumeroDocumento,cassacorrente.Sezionale,ref suffisso)+" del "+cassacorrente.DataDocumento.ToShortDateString();
                conto.Suffisso = suffisso;
                conto=IntestaDocumento(conto);
                conto.Sezionale=(int)cassacorrente.Sezionale;
                conto.TipoCalcolo=cassacorrente.TipoCalcolo;
                conto.TipoDocumento=cassacorrente.TipoDocumento;
                conto.DataDocumento=cassacorrente.DataDocumento;
                conto.NumeroDocumento=cassacorrente.NumeroDocumento;
                int rgdet=0;
                // Each page holds ContoNumeroRighe lines, written by reflection into properties
                // named Descrizione and Importo with a two-digit index. When the counter reaches
                // the limit, the page is stored and a new one opened, so 30 lines with a limit of
                // 12 fill pages of 12, 12 and 6.
                foreach(Cassadettaglio record in cassacorrente.ListaDettaglio)
                {
                    if(rgdet == DatiGeneraliHotel.ContoNumeroRighe)
                    {
                        ListaConti.Add(conto);
                        conto=IntestaDocumento(conto);
                        rgdet=0;
                    }
                    rgdet++;
                    decimal qtadecimal=0;
                    if(record.Quantita.HasValue) qtadecimal=record.Quantita.Value;
                    decimal valoreunitariodecimal=0;
                    if(record.ValoreUnitario.HasValue) valoreunitariodecimal=record.ValoreUnitario.Value;
                    // The description is padded to 30 characters. A non-zero quantity such as 2
                    // becomes "2,00" padded left to 10, and a zero quantity gives 7 spaces. A
                    // non-zero unit value follows, padded to 12, because the document code here is
                    // always "C".
                    string nota=((string.IsNullOrEmpty(record.Descrizione)) ? record.Servizio.Descrizione : record.Descrizione).PadRight(30)+((qtadecimal != 0.0m) ? qtadecimal.ToString("###0.00").Replace('.',',').PadLeft(10) : "".PadRight(7));
                    if(cassacorrente.Addebito != "A" && valoreunitariodecimal != 0.0m) nota+=valoreunitariodecimal.ToString("#####0.00").Replace('.',',').PadLeft(12);
                    conto.GetType().GetProperty("Descrizione"+rgdet.ToString("00")).SetValue(conto,nota,null);
                    conto.GetType().GetProperty("Importo"+rgdet.ToString("00")).SetValue(conto,record.Valore,null);
                }
                // Reduces the line count to the number on the last page. With a limit of 12, 30
                // lines give 6, while exactly 24 give 12, because the loop stops once the count is
                // no longer above the limit.
                int numerorighe=cassacorrente.ListaDettaglio.Count();
                while(numerorighe>DatiGeneraliHotel.ContoNumeroRighe)
                    numerorighe-= DatiGeneraliHotel.ContoNumeroRighe.Value;
                conto.TotaleComplessivo=cassacorrente.TotaleComplessivo;
                conto.TotaleDocumento=cassacorrente.TotaleDocumento;
                conto.TassaSoggiorno=cassacorrente.TassaSoggiorno;
                conto.Sconto=cassacorrente.Sconto;
                decimal importototaleiva=0;
                decimal ivatotaleiva=0;
                int indice=0;
                // At most three VAT buckets are printed, into properties numbered 1 to 3. The rate
                // column shows the VAT code when the rate is non-zero, and the exemption article
                // otherwise.
                foreach(Cassaiva iva in cassacorrente.ListaIva)
                {
                    indice++;
                    importototaleiva+=iva.Imponibile;
                    if(iva.Imposta != null) ivatotaleiva+=iva.Imposta.Value;
                    conto.GetType().GetProperty("Imponibile"+indice.ToString("0")).SetValue(conto,iva.Imponibile,null);
                    conto.GetType().GetProperty("Imposta"+indice.ToString("0")).SetValue(conto,iva.Imposta,null);
                    if(!iva.Codiva.Aliquota.IsNullOrZero()) conto.GetType().GetProperty("Aliquota"+indice.ToString("0")).SetValue(conto,iva.Codiva.Codice,null);
                    else conto.GetType().GetProperty("Aliquota"+indice.ToString("0")).SetValue(conto,iva.Codiva.ArticoloEsenzione,null);
                    if(indice==3) break;
                }
                if(importototaleiva != 0) conto.TotaleImponibile=importototaleiva; 
                if(ivatotaleiva != 0) conto.TotaleImposta=ivatotaleiva;
                if(DatiGeneraliHotel.swContoStampaIncassi == true)
                {
                    int numerorigheincassi=cassacorrente.ListaIncassi.Count();
                    if(DatiGeneraliHotel.ContoNumeroRighe-numerorighe< numerorigheincassi)
                        numerorighe=DatiGeneraliHotel.ContoNumeroRighe.Value;
                    else
                        numerorighe=DatiGeneraliHotel.ContoNumeroRighe.Value-numerorigheincassi;
                    string stringa="Pagamenti:";
                    foreach(Cassaincassi incasso in cassacorrente.ListaIncassi)
                    {
                        // Only the first payment line carries the "Pagamenti:" label. The type is
                        // cut to 25 characters and padded to column 37, followed by the euro sign
                        // and the amount padded to 9.
                        stringa=stringa.PadRight(11);
                        if(incasso.TipoIncasso.Descrizione.Length > 25) stringa+=incasso.TipoIncasso.Descrizione.Substring(0,25);
                        else stringa+=incasso.TipoIncasso.Descrizione;
                        stringa=stringa.PadRight(37)+"€"+incasso.Valore.ToString("#####0.00").PadLeft(9);
                        AggiungiRigoDettaglio(ref conto,ref numerorighe,stringa,null);
                        stringa=string.Empty;
                    }
                }
                ListaConti.Add(conto);
                // The fiscal number comes from the SEZIONALI counter. Each extra page calls the
                // counter once more.
                cassacorrente.NumeroFiscale=Varie.GetSezionale("SEZIONALI",StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,0,(int)cassacorrente.Sezionale,"",true);
                if(ListaConti.Count() > 1)
                {
                    for(int i = 1; i < ListaConti.Count();i++ )
                    {
                        Varie.GetSezionale("SEZIONALI",StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,0,(int)cassacorrente.Sezionale,"",true);
                    }
                }
                ListaConti[0].swFinestra=swstampafinestra;
                // The default type is "RF". Outside section 9 without window printing, the
                // structure's print type is used. When that type is empty, "RF" is used for
                // work-date years before 2020 and "SC" from 2020 on.
                string tipoemissione="RF";
                if(cassacorrente.Sezionale!=9 && swstampafinestra==false)
                {
                    tipoemissione=StrutturaFiltro.TipoStampaCorrispettivi;
                    if(string.IsNullOrEmpty(tipoemissione))
                    {
                        if(DatiGeneraliHotel.DataLavoro.Year<2020)
                        {
                            tipoemissione="RF";
                        }
                        else
                        {
                            tipoemissione="SC";
                        }
                    }
                }
                RispostaRT rispostart=null;
                // "SC" and "CS" print through the customisable fiscal routine. A non-empty
                // Risposta means the print failed: the number is rolled back and the method
                // returns before saving. "SC" prints an internal copy only when
                // swContoCopiaInterna is set, while "CS" always prints it.
                switch(tipoemissione)
                {
                    case "SC":
                        cassacorrente.swPdf=swPdf;
                        ControlloPersonalizzazioni.RichiamoMetodo(this,(dynamic)cassacorrente,"Hotel.ContoHotel","StampaScontrinoRT", out rispostart);
                        if(!string.IsNullOrEmpty(rispostart.Risposta))
                        {
                            AbortisciConto(cassacorrente);
                            return;
                        }
                        AcquisisciDatiScontrino(cassacorrente,rispostart);
                        if(DatiGeneraliHotel.swContoCopiaInterna ?? false)
                            ControlloPersonalizzazioni.RichiamoMetodo(this,ListaConti,"Hotel.ContoHotel","StampaDocumentoCommerciale");
                        break;
                    case "CS":
                        cassacorrente.swPdf=swPdf;
                        ControlloPersonalizzazioni.RichiamoMetodo(this,(dynamic)cassacorrente,"Hotel.ContoHotel","StampaScontrinoRidottoRT", out rispostart);
                        if(!string.IsNullOrEmpty(rispostart.Risposta))
                        {
                            AbortisciConto(cassacorrente);
                            return;
                        }
                        AcquisisciDatiScontrino(cassacorrente,rispostart);
                        ControlloPersonalizzazioni.RichiamoMetodo(this,ListaConti,"Hotel.ContoHotel","StampaDocumentoCommerciale");
                        break;
                    default:
                        ControlloPersonalizzazioni.RichiamoMetodo(this,ListaConti,"Hotel.ContoHotel","StampaDocumento");
                        break;
                }

                // The document is saved with the guest list. For "RF" documents with a receipt
                // number, the printer data is stored and the PDF request kept, unless the printer
                // reported swPdf false, which clears the flag and the address.
                provider.AggiornaCassa(cassacorrente,ListaOspiti);
                if(cassacorrente.TipoDocumento=="RF" && rispostart!=null && !string.IsNullOrEmpty(rispostart.NrScontrino))
                {
                    DatiRT.AggiornaDatiRT("H",cassacorrente.Id,cassacorrente.DataDocumento,(int)cassacorrente.Sezionale,rispostart);
                    Libreria.Model.datirt datitesta=DatiRT.LeggiRT("H",cassacorrente.Id);
                    datitesta.swStampaPdf = swPdf;
                    datitesta.IndirizzoEmail = EmailPdf;
                    if(rispostart.swPdf==false)
                    {
                        datitesta.swStampaPdf = false;
                        datitesta.IndirizzoEmail = string.Empty;
                    }
                    DatiRT.AggiornaDatiRT(datitesta);
                }
                // Licences other than "92" and "84" close the page after payment.
                if(InfoGlobali.LicenzaUso != "92" && InfoGlobali.LicenzaUso != "84") InfoGlobali.ChiudiPagina("Addebiti");
                else
                {
                    // For a guest the lists are emptied and the focus goes back to the room box.
                    // For an entity bridator charges are reloaded, so the remaining ones show at once.
                    if(EntitaFiltro == null)
                    {
                        ListaAddebiti=new ObservableCollection<Addebiti.Model.Addebiti>();
                        ListaAddebitiSoggiorno=new ObservableCollection<Addebiti.Model.Addebiti>();
                        swTassaSoggiorno=false;
                        UCG.txtCamera.Focus();
                    }
                    else
                    {
                        DestinatarioCorrente=EntitaFiltro;
                        CaricaAddebiti(DestinatarioCorrente);
                    }
                }
            }
        }
        /// <summary>
        /// Applies only when the printer returned a receipt number. For example, receipt "125" and
        /// closure "42" give a fiscal number starting "125-42-" followed by the serial number.
        /// Convert.ToInt32 throws on non-numeric text. A rounding amount increases ScontoCassa and
        /// lowers NettoAPagare and the first payment, so 100.02 minus 0.02 gives 100.00.
        /// </summary>
        void AcquisisciDatiScontrino(Model.Cassa cassacorrente,RispostaRT rispostart)
        {
            if(!string.IsNullOrEmpty(rispostart.NrScontrino))
            {
                cassacorrente.NumeroScontrino=Convert.ToInt32(rispostart.NrScontrino);
                cassacorrente.NumeroChiusuraRegCassa=Convert.ToInt32(rispostart.NrChiusura);
                cassacorrente.MatricolaRegCassa=rispostart.Matricola;
                cassacorrente.NumeroFiscale=rispostart.NrScontrino+"-"+rispostart.NrChiusura+"-"+rispostart.Matricola;
                if(!rispostart.Arrotondamento.IsNullOrZero())
                {
                    cassacorrente.ScontoCassa=cassacorrente.ScontoCassa.AggiungiValore(rispostart.Arrotondamento);
                    cassacorrente.NettoAPagare=cassacorrente.NettoAPagare.SottraiValore(rispostart.Arrotondamento);
                    cassacorrente.ListaIncassi[0].Valore-=rispostart.Arrotondamento.ToDecimal();
                }
                foreach(LibreriaModelStampe.Model.ContiHotel conto in ListaConti) conto.Scontrino=cassacorrente.NumeroFiscale;
            }
        }
        /// <summary>
        /// Returns the reserved number to the CASSA counter and zeroes it on the document, leaving
        /// the document without a number.
        /// </summary>
        void AbortisciConto(Model.Cassa cassacorrente)
        {
            Varie.ScalaNumerazione("CASSA",StrutturaFiltro.CodiceAzienda,StrutturaFiltro.CodiceAttivita,DatiGeneraliHotel.DataLavoro.Year,(int)cassacorrente.Sezionale,cassacorrente.TipoDocumento,cassacorrente.NumeroDocumento);
            cassacorrente.NumeroDocumento=0;
        }
        /// <summary>
        /// Creates an empty page that keeps only the header text. The holder line is the entity
        /// when one is filtered. Otherwise it is the chosen guest, or ListaOspiti[1] in place of
        /// the placeholder, and the room comes from that guest.
        /// </summary>
        ContiHotel IntestaDocumento(ContiHotel contoold)
        {
            string intestcoupon=contoold.IntestazioneDocumento;
            ContiHotel conto=new ContiHotel();
            conto.IntestazioneDocumento=intestcoupon;
            if(EntitaFiltro != null)
            {
                conto.Intestazione1=EntitaFiltro.Descrizione;
            }
            else
            {
                Destinatari dest=OspiteFiltro;
                if(OspiteFiltro.Id.IsNullOrZero()) dest=ListaOspiti[1];
                conto.Intestazione1=dest.Descrizione;
                conto.Camera=dest.Camera;
            }
            conto.VisibilitaFincatura=Visibility.Hidden;
            return conto;
        }
        /// <summary>
        /// Both arguments are passed by ref so the caller keeps the new page and the reset counter.
        /// A full page is stored before writing. The amount property is written only when a value
        /// is given.
        /// </summary>
        void AggiungiRigoDettaglio(ref ContiHotel conto,ref int rgdet,string nota,decimal? valore)
        {
            if(rgdet >= DatiGeneraliHotel.ContoNumeroRighe)
            {
                ListaConti.Add(conto);
                conto=IntestaDocumento(conto);
                rgdet=0;
            }
            rgdet++;
            conto.GetType().GetProperty("Descrizione"+rgdet.ToString("00")).SetValue(conto,nota,null);
            if(valore != null) conto.GetType().GetProperty("Importo"+rgdet.ToString("00")).SetValue(conto,valore,null);
        }
        internal bool VerificaParcheggio(string camera)
        {
            return provider.VerificaParcheggio(camera);
        }
        /// <summary>
        /// The work date is refreshed before use. Each package item starts on arrival plus Giorno
        /// minus 1 days. With Periodicita set, charges repeat every Periodicita days until start
        /// plus Durata minus 1, or the day before departure. Arriving on day D with Giorno 2,
        /// Periodicita 2 and Durata 5 gives charges on D+1, D+3 and D+5.
        /// </summary>
        internal void AggiungiPacchetto()
        {
            DatiGeneraliHotel.DataLavoro=VarieHotel.GetObviTix().DataLavoro;
            WPFAddebitiPacchetti win=new WPFAddebitiPacchetti(ListaPacchetti);
            PacchettoCorrente=win.ShowDialog();
            if(PacchettoCorrente == null) return;
            foreach(Addebiti.Model.Pacchettiaddebiti itempa in PacchettoCorrente.ListaAddebiti)
            {
                bool aggiorna=true;
                DateTime datada=DestinatarioCorrente.DataArrivo.AddDays(itempa.Giorno-1);
                DateTime dataa=datada;
                int giorni=1;
                if(!itempa.Periodicita.IsNullOrZero())
                {
                    giorni=itempa.Periodicita.Value;
                    if(!itempa.Durata.IsNullOrZero()) dataa=datada.AddDays(itempa.Durata.Value-1);
                    else dataa=DestinatarioCorrente.DataPartenza.AddDays(-1);
                }
                // A range ending before the work date is skipped whole. A range ending later also
                // charges its days before the work date.
                if(dataa < DatiGeneraliHotel.DataLavoro) aggiorna=false;
                decimal valore=itempa.Valore.ToDecimal();
                // A zero item value falls back to the service price in the department found in
                // ListaReparti. Items that are still at zero are skipped.
                if(valore==0)
                {
                    Servizi servizio=ListaServizi.FirstOrDefault(x=>x.Id==itempa.IdServizio);
                    Reparti reparto=ListaReparti.FirstOrDefault(x=>x.Id==itempa.IdReparto);
                    Model.Servizireparti servizioreparto=servizio.Reparti.First(x=>x.IdReparto==reparto.Id);
                    if(!servizioreparto.Prezzo.IsNullOrZero()) valore=servizioreparto.Prezzo.Value;
                }
                if(valore==0) aggiorna=false;
                if(aggiorna)
                {
                    for(DateTime giormov=datada;giormov<=dataa;giormov=giormov.AddDays(giorni))
                    {
                        AddebitoCorrente=new Addebiti.Model.Addebiti();
                        AddebitoCorrente.Destinatario=DestinatarioCorrente;
                        AddebitoCorrente.DataAddebito=giormov;
                        AddebitoCorrente.DataErogazione=giormov;
                        AddebitoCorrente.Servizio=ListaServizi.FirstOrDefault(x=>x.Id==itempa.IdServizio);
                        AddebitoCorrente.IdReparto=itempa.IdReparto;
                        AddebitoCorrente.Quantita=itempa.Quantita;
                        AddebitoCorrente.Addebito=itempa.Addebito;
                        AddebitoCorrente.Valore=valore;
                        AddebitoCorrente.DescrizioneServizio=AddebitoCorrente.Servizio.Codice+"   "+AddebitoCorrente.Servizio.Descrizione;
                        provider.AggiornaAddebito(AddebitoCorrente);
                        ListaAddebiti.Add(AddebitoCorrente);
                    }
                }
            }
            swModifica=false;
            AddebitoCorrente=null;
            InfoPage.CambiaPage<UCAddebiti>(ListaUC,this);
        }
        /// <summary>
        /// Asks for a numeric voucher of up to 10 digits. Only ListaAddebiti rows carrying that
        /// exact voucher are passed to the deletion dialog, and nothing opens when none match.
        /// </summary>
        internal void CancellaBuono()
        {
            InputBox inputbox=new InputBox("Numero buono",TipoTexbox.Numerico,10);
            inputbox.ShowDialog();
            if(inputbox == null || string.IsNullOrWhiteSpace(inputbox.ValoreStringa)) return;
            string buono=inputbox.ValoreStringa;
            ObservableCollection<Addebiti.Model.Addebiti> listaappoggio=new ObservableCollection<Addebiti.Model.Addebiti>(ListaAddebiti.Where(x=>x.Buono==buono));
            if(listaappoggio.Count()==0) return;
            CancellaAddebito(listaappoggio);
        }
        /// <summary>
        /// Adds the ListaAddebiti rows carrying the entered voucher to the current selection.
        /// </summary>
        internal void SelezionaBuono()
        {
            InputBox inputbox=new InputBox("Numero buono",TipoTexbox.Numerico,10);
            inputbox.ShowDialog();
            if(inputbox == null || string.IsNullOrWhiteSpace(inputbox.ValoreStringa)) return;
            string buono=inputbox.ValoreStringa;
            foreach(Addebiti.Model.Addebiti addeb in ListaAddebiti.Where(x=>x.Buono==buono))
            {
                addeb.Selezione=true;
            }
        }
        /// <summary>
        /// Clears the current recipient and sets both range dates to the work date before showing
        /// the page.
        /// </summary>
        internal void FuoriProduzione()
        {
            DestinatarioCorrente=null;
            DataInizio=DatiGeneraliHotel.DataLavoro;
            DataFine=DatiGeneraliHotel.DataLavoro;
            InfoPage.VediPage<UCAddebitiFuoriProduzione>(ListaUC,this);
        }
        /// <summary>
        /// The flag is set to true before the provider call and to false after it, and each change
        /// raises PropertyChanged. Both range dates must already be set.
        /// </summary>
        internal void CaricaFuoriProduzione()
        {
            swFuoriProduzione=true;
            ListaAddebiti= provider.CaricaFuoriProduzione(StrutturaFiltro.Id,DataInizio,DataFine);
            swFuoriProduzione=false;
        }
        internal void CaricaTutti()
        {
            swFuoriProduzione=true;
            ListaAddebiti= provider.CaricaTutti(StrutturaFiltro.Id,DataInizio,DataFine);
            swFuoriProduzione=false;
        }
        /// <summary>
        /// Every selected row whose service is known must be sold in the target department. A
        /// single failure changes nothing and shows an error. Otherwise each row is updated through
        /// the provider and in memory, and a log line records the old and new department names.
        /// </summary>
        internal void  CambiaReparto()
        {
            if(ListaAddebiti.Where(x=>x.Selezione).Count()==0) return;
            WPFAddebitiReparto win=new WPFAddebitiReparto(this);
            if(!win.ShowDialog().HasValue) return;
            if(RepartoFiltro == null) return;
            bool verifica=true;
            foreach(Addebiti.Model.Addebiti item in ListaAddebiti.Where(x=>x.Selezione))
            {
                Servizi servizio=ListaServizi.FirstOrDefault(x=>x.Id==item.IdServizi);
                if(servizio!=null && servizio.Reparti.FirstOrDefault(x=>x.IdReparto==RepartoFiltro.Id)==null) verifica=false;
            }
            if(verifica==true)
            {
                foreach(Addebiti.Model.Addebiti item in ListaAddebiti.Where(x=>x.Selezione))
                {
                    string repartoold=ListaRepartiFiltro.First(x=>x.Id==item.IdReparto).Descrizione;
                    provider.CambiaReparto(item.Id,RepartoFiltro.Id);
                    item.IdReparto = RepartoFiltro.Id;
                    item.Reparto=ListaRepartiFiltro.First(x=>x.Id==item.IdReparto);
                    string stringa="Trasferimento addebito nr."+item.Id;
                    stringa+=" del "+item.DataAddebito.Value.ToShortDateString();
                    stringa+=" "+item.Servizio.Descrizione+" qtà "+item.Quantita.ToString("######.00").Trim()+" per un valore di "+((item.Valore-item.Sconto)*item.Quantita).ToString("######.00").Trim();
                    stringa+=" dal reparto "+repartoold;
                    stringa+=" al reparto "+ListaRepartiFiltro.First(x=>x.Id==RepartoFiltro.Id).Descrizione;
                    Varie.RegistraLogOperazione("addebiti",stringa);
                }
            }
            else
            {
                MessageBox.Show("Non tutti gli addebiti selezionati sono vendibili nel reparto di destinazione!",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
            }
        }
    }
}
