using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Uniemens.Common;
using Uniemens.DataAccess;
using Uniemens.Model;
using Uniemens.XmlInvioDataAccess;
using Uniemens.ControlloXml;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Media.Animation;
using System.Windows.Controls;
using System.Windows;
using Microsoft.Win32;
using GestioneAnagrafica.AnagraficaCondivisa;
using Main;
using LibreriaPaghe.CalcoloPaghe;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
     

    private string PannelloAttivo { get; set; }
        /// <summary>
        /// The user controls are kept in last-in, first-out order, so the control on top is the one
        /// most recently pushed.
        /// </summary>
        public System.Collections.Generic.Stack<UserControl> ListaUC;
        UniemensProvider provider = new UniemensProvider();
        
        private string dettagliotempi;
        /// <summary>
        /// Every setter in this class raises PropertyChanged on each assignment, including when the
        /// value is unchanged. The string passed must match the property name exactly, or bindings
        /// will not refresh.
        /// </summary>
        public string DettaglioTempi
        {
            get
            {
                return dettagliotempi;
            }
            set
            {
                dettagliotempi = value;
                OnPropertyChanged("DettaglioTempi");
            }
        }
        private bool stackpanelboolProperty;
        public bool StackPanelBoolProperty
        {
            get
            {
                return stackpanelboolProperty;
            }
            set
            {
                stackpanelboolProperty = value;
                OnPropertyChanged("StackPanelBoolProperty");
            }
        }
       
        private bool swcontrollabile;
        /// <summary>
        /// The notification string keeps the property's lowercase first letter. Renaming the
        /// property requires updating that string too.
        /// </summary>
        public bool swControllabile
        {
            get { return swcontrollabile; }
            set
            {
                swcontrollabile = value;
                OnPropertyChanged("swControllabile");
            }
        }
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        private double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }
        private ObservableCollection<Aziende> laziende;
        public ObservableCollection<Aziende> LAziende
        {
            get
            {
                return laziende;
            }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        /// <summary>
        /// Setting this property has side effects: it raises the change notification and then
        /// reloads the dependent lists, so bridator order relative to AziendaCorrente matters.
        /// </summary>
        private Aziendeenti aziendeenticorrente;
        public Aziendeenti AziendeEntiCorrente
        {
            get
            {
                return aziendeenticorrente;
            }
            set
            {
                aziendeenticorrente = value;
                OnPropertyChanged("AziendeEntiCorrente");
                // This dereferences AziendaCorrente without a null check, so AziendaCorrente must
                // be set before this property; otherwise it throws NullReferenceException. Every
                // assignment reloads data, even one that repeats the same position. When
                // swUniemensPosAgri is set, the positions are loaded; otherwise the employees are
                // loaded with false as the argument.
                if (AziendaCorrente.swUniemensPosAgri) CaricaUniemenspaposizioni();
                else CaricaUniemensdipendenti(false);
            }
        }
        private Studio studiocorrente;
        public Studio StudioCorrente
        {
            get
            {
                return studiocorrente;
            }
            set
            {
                studiocorrente = value;
                OnPropertyChanged("StudioCorrente");
            }
        }
        private ObservableCollection<Studio> lstudio;
        public ObservableCollection<Studio> LStudio
        {
            get
            {
                return lstudio;
            }
            set
            {
                lstudio = value;
                OnPropertyChanged("LStudio");
            }
        }
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                // Every change of company reloads the office list, so StudioCorrente and LStudio
                // follow AziendaCorrente. Setting the company to the same object still triggers
                // the reload.
                CaricaStudio();
            }
        }
        private Uniemensazienda uniemensaziendacorrente;
        public Uniemensazienda UniemensAziendaCorrente
        {
            get
            {
                return uniemensaziendacorrente;
            }
            set
            {
                uniemensaziendacorrente = value;
                OnPropertyChanged("UniemensAziendaCorrente");
            }
        }
        private Uniemenscigazienda uniemenscigaziendacorrente;
        public Uniemenscigazienda UniemensCIGAziendaCorrente
        {
            get
            {
                return uniemenscigaziendacorrente;
            }
            set
            {
                uniemenscigaziendacorrente = value;
                OnPropertyChanged("UniemensCIGAziendaCorrente");
            }
        }
        private ObservableCollection<Uniemenscigazienda> luniemenscigazienda;
        public ObservableCollection<Uniemenscigazienda> LUniemensCIGAzienda
        {
            get
            {
                return luniemenscigazienda;
            }
            set
            {
                luniemenscigazienda = value;
                OnPropertyChanged("LUniemensCIGAzienda");
            }
        }
        private ObservableCollection<Tabelle> luniemenscigaziendatipo;
        public ObservableCollection<Tabelle> LUniemensCIGAziendaTipo
        {
            get
            {
                return luniemenscigaziendatipo;
            }
            set
            {
                luniemenscigaziendatipo = value;
                OnPropertyChanged("LUniemensCIGAziendaTipo");
            }
        }

        /// <summary>
        /// The debit/credit panel starts hidden. It shows only when this property is set to another
        /// Visibility value.
        /// </summary>
        private System.Windows.Visibility visibilityucuniemensdebitocredito = System.Windows.Visibility.Collapsed;
        public System.Windows.Visibility VisibilityUCUniemensDebitoCredito
        {
            get { return visibilityucuniemensdebitocredito; }
            set
            {
                visibilityucuniemensdebitocredito = value;
                OnPropertyChanged("VisibilityUCUniemensDebitoCredito");
            }
        }
        /// <summary>
        /// The title starts as an empty string rather than null, so a bound text shows nothing
        /// until a title is assigned.
        /// </summary>
        private string titoloucuniemensdebitocredito = "";
        public string TitoloUCUniemensDebitoCredito
        {
            get { return titoloucuniemensdebitocredito; }
            set
            {
                titoloucuniemensdebitocredito = value;
                OnPropertyChanged("TitoloUCUniemensDebitoCredito");
            }
        }

        private string descrizioneuniemensfiltro;
        public string DescrizioneUniemensFiltro
        {
            get
            {
                return descrizioneuniemensfiltro;
            }
            set
            {
                descrizioneuniemensfiltro = value;
                // Assigning a filter to an ICollectionView makes the view re-evaluate bridator items,
                // so the list updates on each keystroke. LUniemensDipendentiView must already be
                // created before this setter runs, or the assignment throws
                // NullReferenceException.
                LUniemensDipendentiView.Filter = ListaUniemensdipFiltroDati;
                OnPropertyChanged("DescrizioneUniemensFiltro");
            }
        }
        private Uniemensdipendenti uniemensdipendenticorrente;
        public Uniemensdipendenti UniemensDipendentiCorrente
        {
            get
            {
                return uniemensdipendenticorrente;
            }
            set
            {
                uniemensdipendenticorrente = value;
                OnPropertyChanged("UniemensDipendentiCorrente");
            }
        }
        private ObservableCollection<Uniemensdipendenti> ldipendenti;
        public ObservableCollection<Uniemensdipendenti> LDipendenti
        {
            get
            {
                return ldipendenti;
            }
            set
            {
                ldipendenti = value;
                OnPropertyChanged("LDipendenti");
            }
        }
        private ObservableCollection<Uniemensdipendenti> luniemensdipendenti;
        public ObservableCollection<Uniemensdipendenti> LUniemensDipendenti
        {
            get
            {
                return luniemensdipendenti;
            }
            set
            {
                luniemensdipendenti = value;
                OnPropertyChanged("LUniemensDipendenti");
            }
        }
        /// <summary>
        /// This is the start of the week range for the current employee. It is paired with
        /// UniemensDipendentiCorrenteSettimanaFine, and nothing here enforces that the start is not
        /// after the end.
        /// </summary>
        private int uniemensdipendenticorrentesettimanainizio;
        public int UniemensDipendentiCorrenteSettimanaInizio
        {
            get { return uniemensdipendenticorrentesettimanainizio; }
            set
            {
                uniemensdipendenticorrentesettimanainizio = value;
                OnPropertyChanged("UniemensDipendentiCorrenteSettimanaInizio");
            }
        }
        private int uniemensdipendenticorrentesettimanafine;
        public int UniemensDipendentiCorrenteSettimanaFine
        {
            get { return uniemensdipendenticorrentesettimanafine; }
            set
            {
                uniemensdipendenticorrentesettimanafine = value;
                OnPropertyChanged("UniemensDipendentiCorrenteSettimanaFine");
            }
        }
        /// <summary>
        /// This is a plain field, not a notifying property. Replacing the view object does not
        /// refresh bindings, and the filter setters above assume the view has already been
        /// assigned.
        /// </summary>
        public ICollectionView LUniemensDipendentiView;
        private ObservableCollection<Codicidm> lcodicidm;
        public ObservableCollection<Codicidm> LCodiciDM
        {
            get
            {
                return lcodicidm;
            }
            set
            {
                lcodicidm = value;
                OnPropertyChanged("LCodiciDM");
            }
        }
        private ObservableCollection<Codicidm> lcodicidmpertipo;
        public ObservableCollection<Codicidm> LCodiciDMPerTipo
        {
            get
            {
                return lcodicidmpertipo;
            }
            set
            {
                lcodicidmpertipo = value;
                OnPropertyChanged("LCodiciDMPerTipo");
            }
        }
        /// <summary>
        /// The debit/credit type is held as a short, so values outside the short range cannot be
        /// stored here.
        /// </summary>
        private short uniemensdebitocreditotipo;
        public short UniemensDebitoCreditoTipo
        {
            get
            {
                return uniemensdebitocreditotipo;
            }
            set
            {
                uniemensdebitocreditotipo = value;
                OnPropertyChanged("UniemensDebitoCreditoTipo");
            }
        }
        private Uniemenstag uniemensdebitocreditocorrente;
        public Uniemenstag UniemensDebitoCreditoCorrente
        {
            get
            {
                return uniemensdebitocreditocorrente;
            }
            set
            {
                uniemensdebitocreditocorrente = value;
                OnPropertyChanged("UniemensDebitoCreditoCorrente");
            }
        }
        private ObservableCollection<Uniemenstag> luniemensdebitocredito;
        public ObservableCollection<Uniemenstag> LUniemensDebitoCredito
        {
            get
            {
                return luniemensdebitocredito;
            }
            set
            {
                luniemensdebitocredito = value;
                OnPropertyChanged("LUniemensDebitoCredito");
            }
        }
        private uniemensdebitocreditogestiontipo uniemensdebitocreditogestione;
        public uniemensdebitocreditogestiontipo UniemensDebitoCreditoGestione
        {
            get
            {
                return uniemensdebitocreditogestione;
            }
            set
            {
                uniemensdebitocreditogestione = value;
                OnPropertyChanged("UniemensDebitoCreditoGestione");
            }
        }
        private ObservableCollection<Uniemenssettimane> luniemenssettimane;
        public ObservableCollection<Uniemenssettimane> LUniemenssettimane
        {
            get
            {
                return luniemenssettimane;
            }
            set
            {
                luniemenssettimane = value;
                OnPropertyChanged("LUniemenssettimane");
            }
        }
        /// <summary>
        /// There are six weekly event lists, numbered 1 to 6, plus a separate list for the
        /// credit-difference events. Code that handles a week must pick the matching numbered list.
        /// </summary>
        private ObservableCollection<string> leventisettimana1;
        public ObservableCollection<string> LEventiSettimana1
        {
            get
            {
                return leventisettimana1;
            }
            set
            {
                leventisettimana1 = value;
                OnPropertyChanged("LEventiSettimana1");
            }
        }
        private ObservableCollection<string> leventisettimana2;
        public ObservableCollection<string> LEventiSettimana2
        {
            get
            {
                return leventisettimana2;
            }
            set
            {
                leventisettimana2 = value;
                OnPropertyChanged("LEventiSettimana2");
            }
        }
        private ObservableCollection<string> leventisettimana3;
        public ObservableCollection<string> LEventiSettimana3
        {
            get
            {
                return leventisettimana3;
            }
            set
            {
                leventisettimana3 = value;
                OnPropertyChanged("LEventiSettimana3");
            }
        }
        private ObservableCollection<string> leventisettimana4;
        public ObservableCollection<string> LEventiSettimana4
        {
            get
            {
                return leventisettimana4;
            }
            set
            {
                leventisettimana4 = value;
                OnPropertyChanged("LEventiSettimana4");
            }
        }
        private ObservableCollection<string> leventisettimana5;
        public ObservableCollection<string> LEventiSettimana5
        {
            get
            {
                return leventisettimana5;
            }
            set
            {
                leventisettimana5 = value;
                OnPropertyChanged("LEventiSettimana5");
            }
        }
        private ObservableCollection<string> leventisettimana6;
        public ObservableCollection<string> LEventiSettimana6
        {
            get
            {
                return leventisettimana6;
            }
            set
            {
                leventisettimana6 = value;
                OnPropertyChanged("LEventiSettimana6");
            }
        }
        private ObservableCollection<string> leventisettimanadiffaccredito;
        public ObservableCollection<string> LEventiSettimanaDiffAccredito
        {
            get
            {
                return leventisettimanadiffaccredito;
            }
            set
            {
                leventisettimanadiffaccredito = value;
                OnPropertyChanged("LEventiSettimanaDiffAccredito");
            }
        }
        private ObservableCollection<Uniemensgiorno> luniemensgiorno;
        public ObservableCollection<Uniemensgiorno> LUniemensGiorno
        {
            get
            {
                return luniemensgiorno;
            }
            set
            {
                luniemensgiorno = value;
                OnPropertyChanged("LUniemensGiorno");
            }
        }
        private Uniemensgiorno uniemensdipendentegiornocorrente;
        public Uniemensgiorno UniemensDipendenteGiornoCorrente
        {
            get
            {
                return uniemensdipendentegiornocorrente;
            }
            set
            {
                uniemensdipendentegiornocorrente = value;
                OnPropertyChanged("UniemensDipendenteGiornoCorrente");
            }
        }
        private Uniemensgiornodettaglio uniemensdipendentegiornodettagliocorrente;
        public Uniemensgiornodettaglio UniemensDipendenteGiornoDettaglioCorrente
        {
            get
            {
                return uniemensdipendentegiornodettagliocorrente;
            }
            set
            {
                uniemensdipendentegiornodettagliocorrente = value;
                OnPropertyChanged("UniemensDipendenteGiornoDettaglioCorrente");
            }
        }

        private string uniemenscigannomese;
        public string UniemensCIGAnnomese
        {
            get
            {
                return uniemenscigannomese;
            }
            set
            {
                uniemenscigannomese = value;
                OnPropertyChanged("UniemensCIGAnnomese");
            }
        }

        private Uniemenscig uniemenscigcorrente;
        public Uniemenscig UniemensCIGCorrente
        {
            get
            {
                return uniemenscigcorrente;
            }
            set
            {
                uniemenscigcorrente = value;
                OnPropertyChanged("UniemensCIGCorrente");
            }
        }
        private ObservableCollection<Uniemenscig> luniemenscig;
        public ObservableCollection<Uniemenscig> LUniemensCIG
        {
            get
            {
                return luniemenscig;
            }
            set
            {
                luniemenscig = value;
                OnPropertyChanged("LUniemensCIG");
            }
        }
        /// <summary>
        /// Week numbers are held as bytes, limited to 0–255.
        /// </summary>
        private ObservableCollection<byte> luniemenscigsettimane;
        public ObservableCollection<byte> LUniemensCIGSettimane
        {
            get
            {
                return luniemenscigsettimane;
            }
            set
            {
                luniemenscigsettimane = value;
                OnPropertyChanged("LUniemensCIGSettimane");
            }
        }
        private ObservableCollection<string> luniemenscigeventi;
        public ObservableCollection<string> LUniemensCIGEventi
        {
            get
            {
                return luniemenscigeventi;
            }
            set
            {
                luniemenscigeventi = value;
                OnPropertyChanged("LUniemensCIGEventi");
            }
        }
        private ObservableCollection<string> luniemenscigtipo;
        public ObservableCollection<string> LUniemensCIGTipo
        {
            get
            {
                return luniemenscigtipo;
            }
            set
            {
                luniemenscigtipo = value;
                OnPropertyChanged("LUniemensCIGTipo");
            }
        }
        private ObservableCollection<string> luniemenscigannomese;
        public ObservableCollection<string> LUniemensCIGAnnomese
        {
            get
            {
                return luniemenscigannomese;
            }
            set
            {
                luniemenscigannomese = value;
                OnPropertyChanged("LUniemensCIGAnnomese");
            }
        }
        private ObservableCollection<Uniemenscig> luniemenscigdiffaccredito;
        public ObservableCollection<Uniemenscig> LUniemensCIGDiffAccredito
        {
            get
            {
                return luniemenscigdiffaccredito;
            }
            set
            {
                luniemenscigdiffaccredito = value;
                OnPropertyChanged("LUniemensCIGDiffAccredito");
            }
        }

        private Uniemensvariazioni uniemensvariazionicorrente;
        public Uniemensvariazioni UniemensVariazioniCorrente
        {
            get
            {
                return uniemensvariazionicorrente;
            }
            set
            {
                uniemensvariazionicorrente = value;
                OnPropertyChanged("UniemensVariazioniCorrente");
            }
        }
        private ObservableCollection<Uniemensvariazioni> luniemensvariazioni;
        public ObservableCollection<Uniemensvariazioni> LUniemensVariazioni
        {
            get
            {
                return luniemensvariazioni;
            }
            set
            {
                luniemensvariazioni = value;
                OnPropertyChanged("LUniemensVariazioni");
            }
        }
        private ObservableCollection<Tabelle> luniemensvariazionicausali;
        public ObservableCollection<Tabelle> LUniemensVariazioniCausali
        {
            get
            {
                return luniemensvariazionicausali;
            }
            set
            {
                luniemensvariazionicausali = value;
                OnPropertyChanged("LUniemensVariazioniCausali");
            }
        }
        private ObservableCollection<Uniemensmeseprec> luniemensmeseprecedente;
        public ObservableCollection<Uniemensmeseprec> LUniemensMesePrecedente
        {
            get
            {
                return luniemensmeseprecedente;
            }
            set
            {
                luniemensmeseprecedente = value;
                OnPropertyChanged("LUniemensMesePrecedente");
            }
        }
        private Uniemensmeseprec uniemensmesepreccorrente;
        public Uniemensmeseprec UniemensMesePrecCorrente
        {
            get
            {
                return uniemensmesepreccorrente;
            }
            set
            {
                uniemensmesepreccorrente = value;
                OnPropertyChanged("UniemensMesePrecCorrente");
            }
        }
        private ObservableCollection<Uniemenssettimane> luniemenssettimanemp;
        public ObservableCollection<Uniemenssettimane> LUniemenssettimaneMP
        {
            get
            {
                return luniemenssettimanemp;
            }
            set
            {
                luniemenssettimanemp = value;
                OnPropertyChanged("LUniemenssettimaneMP");
            }
        }
        /// <summary>
        /// This is the previous-month counterpart of LEventiSettimana1 to 6. The MP lists must be
        /// kept separate from the current-month ones.
        /// </summary>
        private ObservableCollection<string> leventisettimanamp1;
        public ObservableCollection<string> LEventiSettimanaMP1
        {
            get
            {
                return leventisettimanamp1;
            }
            set
            {
                leventisettimanamp1 = value;
                OnPropertyChanged("LEventiSettimanaMP1");
            }
        }
        private ObservableCollection<string> leventisettimanamp2;
        public ObservableCollection<string> LEventiSettimanaMP2
        {
            get
            {
                return leventisettimanamp2;
            }
            set
            {
                leventisettimanamp2 = value;
                OnPropertyChanged("LEventiSettimanaMP2");
            }
        }
        private ObservableCollection<string> leventisettimanamp3;
        public ObservableCollection<string> LEventiSettimanaMP3
        {
            get
            {
                return leventisettimanamp3;
            }
            set
            {
                leventisettimanamp3 = value;
                OnPropertyChanged("LEventiSettimanaMP3");
            }
        }
        private ObservableCollection<string> leventisettimanamp4;
        public ObservableCollection<string> LEventiSettimanaMP4
        {
            get
            {
                return leventisettimanamp4;
            }
            set
            {
                leventisettimanamp4 = value;
                OnPropertyChanged("LEventiSettimanaMP4");
            }
        }
        private ObservableCollection<string> leventisettimanamp5;
        public ObservableCollection<string> LEventiSettimanaMP5
        {
            get
            {
                return leventisettimanamp5;
            }
            set
            {
                leventisettimanamp5 = value;
                OnPropertyChanged("LEventiSettimanaMP5");
            }
        }
        private ObservableCollection<string> leventisettimanamp6;
        public ObservableCollection<string> LEventiSettimanaMP6
        {
            get
            {
                return leventisettimanamp6;
            }
            set
            {
                leventisettimanamp6 = value;
                OnPropertyChanged("LEventiSettimanaMP6");
            }
        }
        private ObservableCollection<string> leventisettimanadiffaccreditomp;
        public ObservableCollection<string> LEventiSettimanaDiffAccreditoMP
        {
            get
            {
                return leventisettimanadiffaccreditomp;
            }
            set
            {
                leventisettimanadiffaccreditomp = value;
                OnPropertyChanged("LEventiSettimanaDiffAccreditoMP");
            }
        }

        private string uniemensautcigcausale;
        public string UniemensAutCIGCausale
        {
            get
            {
                return uniemensautcigcausale;
            }
            set
            {
                uniemensautcigcausale = value;
                OnPropertyChanged("UniemensAutCIGCausale");
            }
        }
        private Uniemensautorizcig uniemensautorizcigcorrente;
        public Uniemensautorizcig UniemensAutorizCIGCorrente
        {
            get
            {
                return uniemensautorizcigcorrente;
            }
            set
            {
                uniemensautorizcigcorrente = value;
                OnPropertyChanged("UniemensAutorizCIGCorrente");
            }
        }
        private ObservableCollection<Uniemensautorizcig> luniemensautorizcig;
        public ObservableCollection<Uniemensautorizcig> LUniemensAutorizCIG
        {
            get
            {
                return luniemensautorizcig;
            }
            set
            {
                luniemensautorizcig = value;
                OnPropertyChanged("LUniemensAutorizCIG");
            }
        }
        private string descrizionecollaboratorifiltro;
        public string DescrizioneCollaboratoriFiltro
        {
            get
            {
                return descrizionecollaboratorifiltro;
            }
            set
            {
                descrizionecollaboratorifiltro = value;
                // Same rule as the employee filter: LUniemensCollaboratoriView must exist before
                // the filter text is set, and each assignment re-applies
                // ListaUniemensCollaboratoriFiltroDati to the whole view.
                LUniemensCollaboratoriView.Filter = ListaUniemensCollaboratoriFiltroDati;
                OnPropertyChanged("DescrizioneCollaboratoriFiltro");
            }
        }
        private Uniemenscollaboratori uniemenscollaboratoricorrente;
        public Uniemenscollaboratori UniemensCollaboratoriCorrente
        {
            get
            {
                return uniemenscollaboratoricorrente;
            }
            set
            {
                uniemenscollaboratoricorrente = value;
                OnPropertyChanged("UniemensCollaboratoriCorrente");
            }
        }
        private ObservableCollection<Uniemenscollaboratori> luniemenscollaboratori;
        public ObservableCollection<Uniemenscollaboratori> LUniemensCollaboratori
        {
            get
            {
                return luniemenscollaboratori;
            }
            set
            {
                luniemenscollaboratori = value;
                OnPropertyChanged("LUniemensCollaboratori");
            }
        }
        /// <summary>
        /// This is a plain field like LUniemensDipendentiView. DescrizioneCollaboratoriFiltro
        /// depends on it being non-null.
        /// </summary>
        public ICollectionView LUniemensCollaboratoriView;

        private Uniemensgenerazione uniemensgenerazionecorrente;
        public Uniemensgenerazione UniemensGenerazioneCorrente
        {
            get
            {
                return uniemensgenerazionecorrente;
            }
            set
            {
                uniemensgenerazionecorrente = value;
                OnPropertyChanged("UniemensGenerazioneCorrente");
            }
        }
        private ObservableCollection<UniemensgenerazioneTAG> luniemensgenerazionetag;
        public ObservableCollection<UniemensgenerazioneTAG> LUniemensgenerazioneTAG
        {
            get
            {
                return luniemensgenerazionetag;
            }
            set
            {
                luniemensgenerazionetag = value;
                OnPropertyChanged("LUniemensgenerazioneTAG");
            }
        }
        private string aziendacalcolata;
        public string AziendaCalcolata
        {
            get
            {
                return aziendacalcolata;
            }
            set
            {
                aziendacalcolata = value;
                OnPropertyChanged("AziendaCalcolata");
            }
        }
        private ObservableCollection<UniemensErrori> listauniemenserrori;
        public ObservableCollection<UniemensErrori> ListaUniemensErrori
        {
            get
            {
                return listauniemenserrori;
            }
            set
            {
                listauniemenserrori = value;
                OnPropertyChanged("ListaUniemensErrori");
            }
        }

        

        

        //===========================================================================
        //============================ UNIEMENS INVIO ===============================

        private UniemensAziendeFile uniemensaziendefilecorrente;
        public UniemensAziendeFile UniemensAziendeFileCorrente
        {
            get
            {
                return uniemensaziendefilecorrente;
            }
            set
            {
                uniemensaziendefilecorrente = value;
                OnPropertyChanged("UniemensAziendeFileCorrente");
            }
        }
        private ObservableCollection<UniemensAziendeFile> listauniemensaziendefile;
        public ObservableCollection<UniemensAziendeFile> ListaUniemensAziendeFile
        {
            get
            {
                return listauniemensaziendefile;
            }
            set
            {
                listauniemensaziendefile = value;
                OnPropertyChanged("ListaUniemensAziendeFile");
            }
        }

        
        
        //====================================================================
        //===================== UNIEMENS ENPALS ==============================

        private ObservableCollection<Uniemensenpals> luniemensenpals;
        public ObservableCollection<Uniemensenpals> LUniemensEnpals
        {
            get
            {
                return luniemensenpals;
            }
            set
            {
                luniemensenpals = value;
                OnPropertyChanged("LUniemensEnpals");
            }
        }
        private Uniemensenpals uniemensenpalscorrente;
        public Uniemensenpals UniemensEnpalsCorrente
        {
            get
            {
                return uniemensenpalscorrente;
            }
            set
            {
                uniemensenpalscorrente = value;
                OnPropertyChanged("UniemensEnpalsCorrente");
            }
        }
        /// <summary>
        /// This holds the entertainment-sector position separately from AziendeEntiCorrente.
        /// Assigning it does not trigger any reload.
        /// </summary>
        private Aziendeenti posizioneenpalscorrente;
        public Aziendeenti PosizioneEnpalsCorrente
        {
            get
            {
                return posizioneenpalscorrente;
            }
            set
            {
                posizioneenpalscorrente = value;
                OnPropertyChanged("PosizioneEnpalsCorrente");
            }
        }
        private Uniemensenpals testataenpalscorrente;
        public Uniemensenpals TestataEnpalsCorrente
        {
            get
            {
                return testataenpalscorrente;
            }
            set
            {
                testataenpalscorrente = value;
                OnPropertyChanged("TestataEnpalsCorrente");
            }
        }

        private ObservableCollection<Uniemensenpalsdettaglio> dettaglienpals;
        public ObservableCollection<Uniemensenpalsdettaglio> DettagliEnpals
        {
            get
            {
                return dettaglienpals;
            }
            set
            {
                dettaglienpals = value;
                OnPropertyChanged("DettagliEnpals");
            }
        }
        private Uniemensenpalsdettaglio dettaglioenpalscorrente;
        public Uniemensenpalsdettaglio DettaglioEnpalsCorrente
        {
            get
            {
                return dettaglioenpalscorrente;
            }
            set
            {
                dettaglioenpalscorrente = value;
                OnPropertyChanged("DettaglioEnpalsCorrente");
            }
        }
        public DelegateCommand AggiornaUniemensEnpalsCommand { get; private set; }
        public DelegateCommand CancellaUniemensEnpalsCommand { get; private set; }


        //====================================================================
        //===================== UNIEMENS CORREZIONE ===========================
        private UniemensCorrezione uniemenscorrezionecorrente;
        public UniemensCorrezione UniemensCorrezioneCorrente
        {
            get
            {
                return uniemenscorrezionecorrente;
            }
            set
            {
                uniemenscorrezionecorrente = value;
                OnPropertyChanged("UniemensCorrezioneCorrente");
            }
        }
        
        /// <summary>
        /// Raised when generation of a file completes. Handlers attached here are the only way
        /// callers learn of the completion from this class.
        /// </summary>
        public event FineCreazioneFile FineCreazioneFileEvent;
        
        string resoconto;
        public string Resoconto
        {
            get
            {
                return resoconto;
            }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        /// <summary>
        /// This starts as an empty collection rather than null, so bindings and callers can
        /// enumerate it before any table is loaded.
        /// </summary>
        private ObservableCollection<Tabelle> listatipivariazioni = new();
        public ObservableCollection<Tabelle> ListaTipiVariazioni
        {
            get
            {
                return listatipivariazioni;
            }
            set
            {
                listatipivariazioni = value;
                OnPropertyChanged("ListaTipiVariazioni");
            }
        }
        /// <summary>
        /// This starts as an empty collection for the same reason as ListaTipiVariazioni.
        /// </summary>
        private ObservableCollection<Tabelle> listaenteredattore = new();
        public ObservableCollection<Tabelle> ListaEnteRedattore
        {
            get
            {
                return listaenteredattore;
            }
            set
            {
                listaenteredattore = value;
                OnPropertyChanged("ListaEnteRedattore");
            }
        }

        

        //====================================================================
        //===================== UNIEMENS DIPENDENTI CORREZIONE ===============

        private ObservableCollection<Uniemensdipendenti> listadipendenticorrezioni;
        private Uniemensdipendenti dipendentecorrezionicorrente;
        private Uniemenssindacati uniemenssindacatocorrente;
        private ObservableCollection<Uniemenssindacati> luniemenssindacati;


        private Uniemenspaposizione uniemenspaposizionecorrente;
        private ObservableCollection<Uniemenspaposizione> luniemenspaposizioni;

        private ObservableCollection<Codicidm> lcodiciinfoaggcausalicontrib;
        private Uniemensinfoagg uniemensinfoaggcorrente;
        private ObservableCollection<Uniemensinfoagg> luniemensinfoagg;
    }
}
